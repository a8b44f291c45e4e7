''' <summary>
''' Shows a startup splash screen, fills a shared English/German string table and then hands control
''' to the main form on a timed sequence. The constructor saves the user's original UI culture once
''' and switches the thread to English. The Load handler uses that saved culture to choose
''' AppInfo.LocalLang and fill LocString, loads license and trial state, fills the labels and starts
''' the timer. The Tick handler uses the timer's Interval as its step marker: 1000 shows the main
''' form disabled, 1500 runs frmMain.App_Start and enables it, and 2000 closes the splash. LocString
''' arrays are indexed by LocalLang, so App_SetLocalStrings must run before anything reads them.
''' </summary>
Public Class frmSplash

  'basic elements of splash screen
  'apply basic program info to splash screen

  Private Shared OriginalUICulture As System.Globalization.CultureInfo

  ''' <summary>
  ''' Order matters here: the string table and LocalLang are set first because lblLicensee indexes
  ''' LocString.LicensedTo by AppInfo.LocalLang, and the license and trial calls come before any
  ''' AppInfo.TrialRunning or AppInfo.Licensee value is read below. Enabling the timer only arms the
  ''' startup sequence; the label updates that follow still finish in this handler.
  ''' </summary>
  Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    App_SetLocalStrings()

    'set initial license settings
    License_Load()
    ' Runs after License_Load, so the trial step works on whatever the license load has just put
    ' in place, and both run before the trial and licensee fields are read further down.
    Trial_SetSettings(False)
    'start timer
    Timer.Enabled = True

    ' When no trial is running, lblProfessional keeps whatever text it already had and only its
    ' visibility is decided below.
    If AppInfo.TrialRunning.Running = True Then
      ' The template's %count0% becomes the days left and %count1% the starts left, and the result
      ' is indented by five spaces; for example, 12 days and 3 starts put "12" and "3" where the
      ' two placeholders stood. Replace is case-sensitive, so a template without these exact
      ' tokens passes through unchanged. The template comes from My.Resources, which looks up the
      ' thread's UI culture unless its Culture property is set, and that UI culture was switched
      ' to English in New.
      lblProfessional.Text = Space(5) & My.Resources.MessageStrings.Trial_PeriodTimeLeft.Replace("%count0%", CType(AppInfo.TrialRunning.DaysRemaining, String)).Replace("%count1%", CType(AppInfo.TrialRunning.StartsRemaining, String))
    End If

    ' Or is not short-circuited, so both sides are always evaluated. The label shows for edition 1
    ' or during a trial: edition 0 with a trial running shows the trial text, and edition 1
    ' without a trial shows the label's existing text.
    lblProfessional.Visible = (AppInfo.Edition = 1) Or _
        AppInfo.TrialRunning.Running
    ' ProductVersion comes from the assembly's version attributes; the "Version " prefix is fixed
    ' English and is not taken from the string table.
    lblVersion.Text = "Version " & Application.ProductVersion

    ' LocalLang is 0 or 1 at this point, matching the two slots of LicensedTo. IIf evaluates both
    ' branches and returns an Object, which & turns back into text. In VB a Nothing string
    ' compares equal to "", so a missing licensee also shows the fixed English fallback.
    lblLicensee.Text = LocString.LicensedTo(AppInfo.LocalLang) & Space(1) & _
            IIf(AppInfo.Licensee.Licensee = "", "Unregistered Free Version", AppInfo.Licensee.Licensee)
    ' This status text is fixed English and is not taken from the string table.
    lblStatus.Text = "Loading Application..."
  End Sub

  ''' <summary>
  ''' Fills every LocString entry in both languages and picks the index used to read them. It
  ''' depends on OriginalUICulture, which only the constructor sets; if it were still Nothing,
  ''' reading EnglishName would throw a NullReferenceException. Each ReDim without Preserve replaces
  ''' the array, so a second call rebuilds the table from scratch instead of appending to it.
  ''' </summary>
  Sub App_SetLocalStrings()
    ' The captured culture is used because the thread's current UI culture was already forced to
    ' English in New and would always give "english". For example, de-AT has the EnglishName
    ' "German (Austria)", which lowercases to text containing "german" and gives index 1; every
    ' other culture gives index 0.
    Dim CurrentLanguage As String = LCase(OriginalUICulture.EnglishName)
    If CurrentLanguage.Contains("german") Then
      AppInfo.LocalLang = 1
    Else
      AppInfo.LocalLang = 0
    End If

    ' ReDim x(1) makes two slots, 0 and 1, so slot 0 holds English and slot 1 German, the same
    ' values LocalLang can take. Every one-dimensional entry below follows this layout.
    ReDim LocString.Error1001(1)
    LocString.Error1001(0) = "Cannot create temporary directory."
    LocString.Error1001(1) = "Kann temporäres Verzeichnis nicht erstellen."

    ReDim LocString.Error1004(1)
    LocString.Error1004(0) = "Cannot delete existing target file."
    LocString.Error1004(1) = "Kann existierende Zieldatei nicht löschen."

    ReDim LocString.Error1005(1)
    LocString.Error1005(0) = "Cannot write target file."
    LocString.Error1005(1) = "Kann Zieldateien nicht schreiben."

    ReDim LocString.Error1009(1)
    LocString.Error1009(0) = "Cannot copy image file to target directory."
    LocString.Error1009(1) = "Kann Bilddatei nicht ins Zielverzeichnis kopieren."

    ReDim LocString.Error1010(1)
    LocString.Error1010(0) = "Cannot load image file."
    LocString.Error1010(1) = "Kann Bilddatei nicht laden."

    ReDim LocString.Error1011(1)
    LocString.Error1011(0) = "Cannot delete existing target file. Saving process canceled."
    LocString.Error1011(1) = "Kann vorhandene Zieldatei nicht löschen. Speichervorgang abgebrochen."

    ReDim LocString.Error1012(1)
    LocString.Error1012(0) = "Cannot delete existing target file. Saving process canceled."
    LocString.Error1012(1) = "Kann existierende Zieldatei nicht löschen. Speichervorgang abgebrochen."

    ReDim LocString.Error1013(1)
    LocString.Error1013(0) = "Canno delete image file."
    LocString.Error1013(1) = "Kann Bilddatei nicht löschen."

    ReDim LocString.Error1006(1)
    LocString.Error1006(0) = "Cannot load BodyRTFFile."
    LocString.Error1006(1) = "Kann BodyRTFFile nicht laden."

    ReDim LocString.Error1017(1)
    ' %index is a placeholder left in the text; nothing in this method fills it in.
    LocString.Error1017(0) = "Card #%index not available."
    LocString.Error1017(1) = "Karte #%index nicht verfügbar."

    ReDim LocString.Error1018(1)
    LocString.Error1018(0) = "Cannot open file. This file might not be a BelvaZa 2.0 file."
    LocString.Error1018(1) = "Kann Datei nicht öffnen. Eventuell handelt es sich nicht um eine BelvaZa 2.0 Datei."

    ReDim LocString.Error1019(1)
    LocString.Error1019(0) = "Cannot create user directories. Please select a directory that allows write and read access."
    LocString.Error1019(1) = "Kann Benutzerverzeichnisse nicht erstellen. Bitte wählen Sie ein Verzeichnis aus, " & _
        "auf das Sie Lese- und Schreibzugriff haben."

    ReDim LocString.Error1020(1)
    LocString.Error1020(0) = "Highest possible index (long) reached."
    LocString.Error1020(1) = "Index-Maximalwert (long) erreicht."

    ReDim LocString.Error1021(1)
    LocString.Error1021(0) = "Highest possible index (int) reached."
    LocString.Error1021(1) = "Index-Maximalwert (int) erreicht."

    ReDim LocString.Error1022(1)
    LocString.Error1022(0) = "Cannot copy audio file to target directory."
    LocString.Error1022(1) = "Kann Audiodatei nicht ins Zielverzeichnis kopieren."

    ReDim LocString.Error1023(1)
    LocString.Error1023(0) = "Unable to play audio file."
    LocString.Error1023(1) = "Kann Audiodatei nicht wiedergeben."

    ReDim LocString.Error1024(1)
    LocString.Error1024(0) = "Unable to delete existing target file."
    LocString.Error1024(1) = "Kann vorhandene Zieldatei nicht löschen."

    ReDim LocString.Error1025(1)
    LocString.Error1025(0) = "Unable to write audio file."
    LocString.Error1025(1) = "Kann Audiodatei nicht schreiben."

    ReDim LocString.Error1026(1)
    LocString.Error1026(0) = "Unable to delete existing task file. Tasks cannot be saved."
    LocString.Error1026(1) = "Kann vorhandene Aufgabendatei nicht löschen. Aufgaben können nicht gespeichert werden."

    ReDim LocString.Error1027(1)
    LocString.Error1027(0) = "Unable to write task file. Tasks cannot be saved."
    LocString.Error1027(1) = "Kann Aufgabendatei nicht erstellen. Aufgaben können nicht gespeichert werden."

    ReDim LocString.Error1028(1)
    LocString.Error1028(0) = "Unable to read tasks file. Tasks list was reset."
    LocString.Error1028(1) = "Kann Aufgabendatei nicht lesen. Aufgabenliste wurde zurückgesetzt."

    ReDim LocString.Error1029(1)
    LocString.Error1029(0) = "Unable to create download directory."
    LocString.Error1029(1) = "Kann Download-Verzeichnis nicht erstellen."

    ReDim LocString.Error1030(1)
    LocString.Error1030(0) = "Unable to delete download file."
    LocString.Error1030(1) = "Kann Download-Datei nicht löschen."

    ReDim LocString.ErrorUnsupportedFileFormat(1)
    LocString.ErrorUnsupportedFileFormat(0) = "Unsupported file format version."
    LocString.ErrorUnsupportedFileFormat(1) = "Dateiversion ist ungültig. Datei kann nicht geladen werden."

    ReDim LocString.ErrorInvalidSourceEntries(1)
    LocString.ErrorInvalidSourceEntries(0) = "At least one reference entry is invalid. The entries must not contain any of the following characters: ;"
    LocString.ErrorInvalidSourceEntries(1) = "Mindestens ein Referenzeintrag ist ungültig. Die Einträge dürfen folgende Zeichen nicht enthalten: ;"


    ReDim LocString.MsgEditorSaveChanges(1)
    ' Each doubled quote inside a VB string literal produces one literal quote character, so %file
    ' appears in quotes in the shown message.
    LocString.MsgEditorSaveChanges(0) = "The file ""%file"" has been changed. Do you want to save the changes?"
    LocString.MsgEditorSaveChanges(1) = "Die Datei ""%file"" wurde geändert. Wollen Sie die Änderungen speichern?"


    ReDim LocString.lblCardFront(1)
    LocString.lblCardFront(0) = "Card #%index front"
    LocString.lblCardFront(1) = "Karte #%index Vorderseite"

    ReDim LocString.lblCardBack(1)
    LocString.lblCardBack(0) = "Card #%index back"
    LocString.lblCardBack(1) = "Karte #%index Rückseite"

    ReDim LocString.CardsTotal(1)
    LocString.CardsTotal(0) = "cards in total."
    LocString.CardsTotal(1) = "Karteikarten insgesamt."

    ReDim LocString.EditorLoadingFile(1)
    LocString.EditorLoadingFile(0) = "Loading file..."
    LocString.EditorLoadingFile(1) = "Lade Datei..."

    ReDim LocString.EditorSaveCard(1)
    LocString.EditorSaveCard(0) = "Saving card..."
    LocString.EditorSaveCard(1) = "Karteikarte speichern..."

    ' This table is two-dimensional with the folder first and the language second, so an entry is
    ' read as EditorFolderLabel(folder, LocalLang) with folder 0 to 9. For example, (5, 1) holds
    ' the German label of the sixth folder. That is the reverse of reading a language row.
    ReDim LocString.EditorFolderLabel(9, 1)
    LocString.EditorFolderLabel(0, 0) = "01 new and unfamiliar"
    LocString.EditorFolderLabel(0, 1) = "01 neu und ungeübt"
    LocString.EditorFolderLabel(1, 0) = "02 studied once"
    LocString.EditorFolderLabel(1, 1) = "02 einmal gelernt"
    LocString.EditorFolderLabel(2, 0) = "03 studied and revised"
    LocString.EditorFolderLabel(2, 1) = "03 gelernt und wiederholt"
    LocString.EditorFolderLabel(3, 0) = "04 revised twice"
    LocString.EditorFolderLabel(3, 1) = "04 zweimal wiederholt"
    LocString.EditorFolderLabel(4, 0) = "05 revised three times"
    LocString.EditorFolderLabel(4, 1) = "05 dreimal wiederholt"
    LocString.EditorFolderLabel(5, 0) = "06 memorized"
    LocString.EditorFolderLabel(5, 1) = "06 auswendig gewusst"
    LocString.EditorFolderLabel(6, 0) = "07 memorized permanently"
    LocString.EditorFolderLabel(6, 1) = "07 langfristig behalten"
    LocString.EditorFolderLabel(7, 0) = "08 first long-term revision"
    LocString.EditorFolderLabel(7, 1) = "08 erste Langzeitwiederholung"
    LocString.EditorFolderLabel(8, 0) = "09 second long-term revision"
    LocString.EditorFolderLabel(8, 1) = "09 zweite Langzeitwiederholung"
    LocString.EditorFolderLabel(9, 0) = "10 archive"
    LocString.EditorFolderLabel(9, 1) = "10 Archiv"

    ReDim LocString.EditorEnterKeyword(1)
    LocString.EditorEnterKeyword(0) = "Enter keyword..."
    LocString.EditorEnterKeyword(1) = "Suchbegriff eingeben..."

    ReDim LocString.EditorConfirmImageRemoval(1)
    LocString.EditorConfirmImageRemoval(0) = "Do you really want to delete the selected image?"
    LocString.EditorConfirmImageRemoval(1) = "Wollen Sie das ausgewählte Bild wirklich löschen?"

    ReDim LocString.EditorRequestAudioRemoval(1)
    LocString.EditorRequestAudioRemoval(0) = "Do you really want to delete the selected audio file?"
    LocString.EditorRequestAudioRemoval(1) = "Wollen Sie die ausgewählte Audiodatei wirklich löschen?"

    ReDim LocString.EditorRequestOverwriteFile(1)
    ' vbCrLf inserts a line break, so the statement and the question show on separate lines.
    LocString.EditorRequestOverwriteFile(0) = "A file with this name already exists." & vbCrLf & "Do you want to overwrite the file?"
    LocString.EditorRequestOverwriteFile(1) = "Eine Datei mit gleichem Namen existiert bereits." & vbCrLf & "Soll die Datei überschrieben werden?"

    ReDim LocString.EditorSavingFile(1)
    LocString.EditorSavingFile(0) = "Saving file (creating file construct)..."
    LocString.EditorSavingFile(1) = "Datei wird gespeichert (erstelle Dateikonstrukt)..."

    ReDim LocString.EditorSavingFile2(1)
    LocString.EditorSavingFile2(0) = "Saving file..."
    LocString.EditorSavingFile2(1) = "Datei wird gespeichert..."

    ReDim LocString.EditorSavingFailedReadOnly(1)
    ' %filepath is a placeholder for the affected path and is not replaced in this method.
    LocString.EditorSavingFailedReadOnly(0) = "Cannot save to file %filepath. File is read-only."
    LocString.EditorSavingFailedReadOnly(1) = "Kann Datei %filepath nicht speichern. Datei ist schreibgeschützt."

    ReDim LocString.EditorRequestCardRemoval(1)
    LocString.EditorRequestCardRemoval(0) = "Do you really want to delete card #%index?"
    LocString.EditorRequestCardRemoval(1) = "Wollen Sie die Karteikarte #%index wirklich löschen?"

    ReDim LocString.EditorNoSupportedFormat(1)
    LocString.EditorNoSupportedFormat(0) = "No supported BelvaZa 2.0 format."
    LocString.EditorNoSupportedFormat(1) = "Datei ist kein gültiges BelvaZa 2.0 Format."

    ReDim LocString.EditorAutoSaveIn(1)
    LocString.EditorAutoSaveIn(0) = "AutoSave in"
    LocString.EditorAutoSaveIn(1) = "Autom. Speichern in "

    ReDim LocString.EditorRequestNewFileName(1)
    LocString.EditorRequestNewFileName(0) = "Please enter the new file name:"
    LocString.EditorRequestNewFileName(1) = "Bitte geben Sie den neuen Dateinamen ein:"

    ReDim LocString.EditorInvalidFileName(1)
    LocString.EditorInvalidFileName(0) = "The file name you provided is invalid. Please enter a new file name."
    LocString.EditorInvalidFileName(1) = "Der von Ihnen eingegebene Dateiname ist ungültig. Bitte geben Sie einen gültigen Dateinamen ein."

    ReDim LocString.EditorInvalidFileNameOrComment(1)
    LocString.EditorInvalidFileNameOrComment(0) = "The file name or comment provided is invalid. Do not use one of the following characters: =, ?"
    LocString.EditorInvalidFileNameOrComment(1) = "Der Dateiname oder der Kommentar ist ungültig. Bitte vermeiden Sie die folgenden Zeichen: =, ?"

    ReDim LocString.EditorRecording(1)
    LocString.EditorRecording(0) = "Recording..."
    LocString.EditorRecording(1) = "Aufnahme..."

    ReDim LocString.EditorDelLastCard(1)
    LocString.EditorDelLastCard(0) = "Deleting the last card closes the file. Do you want to continue?"
    LocString.EditorDelLastCard(1) = "Das Löschen der letzten Karteikarte in der aktuellen Datei schließt Letztere. Wollen Sie fortfahren?"

    ReDim LocString.EditorDeletingCard(1)
    LocString.EditorDeletingCard(0) = "Deleting card..."
    LocString.EditorDeletingCard(1) = "Lösche Karteikarte..."

    ReDim LocString.EditorOpenFlashCardsFile(1)
    LocString.EditorOpenFlashCardsFile(0) = "FlashCards File..."
    LocString.EditorOpenFlashCardsFile(1) = "&Lernkartei..."

    ReDim LocString.EditorRequestColCaption(1)
    LocString.EditorRequestColCaption(0) = "Please enter a column caption:"
    LocString.EditorRequestColCaption(1) = "Bitte geben Sie eine Spaltenüberschrift ein:"

    ReDim LocString.EditorDecreasingColCount(1)
    LocString.EditorDecreasingColCount(0) = "Decreasing the column size results in a loss of data. Do you want to continue?"
    LocString.EditorDecreasingColCount(1) = "Das Entfernen von Spalten kann zu Datenverlust führen. Wollen Sie fortfahren?"

    ReDim LocString.EditorOpeningFailedFileIsReadOnly(1)
    LocString.EditorOpeningFailedFileIsReadOnly(0) = "Cannot open file %filepath." & vbCrLf & _
        "File is read-only. Remove the read-only attribute and try again."
    LocString.EditorOpeningFailedFileIsReadOnly(1) = "Kann Datei %filepath nicht öffnen." & vbCrLf & _
        "Die Datei ist schreibgeschützt. Entfernen Sie den Schreibschutz und versuchen Sie es dann erneut."

    ReDim LocString.TasksSpecifyFile(1)
    LocString.TasksSpecifyFile(0) = "Please specify a valid BelvaZa 2.0 file name."
    LocString.TasksSpecifyFile(1) = "Bitte geben Sie einen gültigen BelvaZa 2.0 Dateinamen an."

    ReDim LocString.TasksFileNotFound(1)
    LocString.TasksFileNotFound(0) = "The specified file %file was not found."
    LocString.TasksFileNotFound(1) = "Der angegebene Dateiname %file wurde nicht gefunden."

    ReDim LocString.DownloadsCannotMoveDownload(1)
    LocString.DownloadsCannotMoveDownload(0) = "Unable to copy source file to destination."
    LocString.DownloadsCannotMoveDownload(1) = "Kann Quelldatei nicht verschieben."

    ReDim LocString.FilesImages(1)
    LocString.FilesImages(0) = "image files"
    LocString.FilesImages(1) = "Bilddateien"

    ReDim LocString.FilesAudio(1)
    LocString.FilesAudio(0) = "audio files"
    LocString.FilesAudio(1) = "Audio Dateien"

    ReDim LocString.FilesBelvaZa(1)
    LocString.FilesBelvaZa(0) = "BelvaZa files"
    LocString.FilesBelvaZa(1) = "BelvaZa Dateien"

    ReDim LocString.LicensedTo(1)
    LocString.LicensedTo(0) = "Licensee:"
    LocString.LicensedTo(1) = "Lizenznehmer:"

    ReDim LocString.Finish(1)
    LocString.Finish(0) = "Finish"
    LocString.Finish(1) = "Fertig"

    ReDim LocString.NextStep(1)
    LocString.NextStep(0) = "Next"
    LocString.NextStep(1) = "Weiter"

    ReDim LocString.AppSavingProgramSettings(1)
    LocString.AppSavingProgramSettings(0) = "Saving Program Settings..."
    LocString.AppSavingProgramSettings(1) = "Speichere Programmeinstellungen..."

    ReDim LocString.AppSavingTasks(1)
    LocString.AppSavingTasks(0) = "Saving Tasks..."
    LocString.AppSavingTasks(1) = "Speichere Aufgaben..."

    ReDim LocString.ManagerFilesInTotal(1)
    LocString.ManagerFilesInTotal(0) = "files in total."
    LocString.ManagerFilesInTotal(1) = "Dateien insgesamt."

    ReDim LocString.ManagerGatheringFileInfo(1)
    LocString.ManagerGatheringFileInfo(0) = "Gathering file information..."
    LocString.ManagerGatheringFileInfo(1) = "Dateiinformationen zusammenstellen..."

    ReDim LocString.ManagerCannotCopyFileExists(1)
    LocString.ManagerCannotCopyFileExists(0) = "Cannot copy file %filepath." & vbCrLf & _
      "A file with the same name already exist."
    LocString.ManagerCannotCopyFileExists(1) = "Kann Datei %filepath nicht kopieren." & vbCrLf & _
      "Eine Datei mit dem selben Namen existiert bereits."

    ReDim LocString.ManagerCannotMoveFileExists(1)
    LocString.ManagerCannotMoveFileExists(0) = "Cannot move file %filepath." & vbCrLf & _
      "A file with the same name already exists."
    LocString.ManagerCannotMoveFileExists(1) = "Kann Datei %filepath nicht verschieben." & vbCrLf & _
      "Eine Datei mit dem selben Namen existiert bereits."

    ReDim LocString.ManagerCannotCopyFile(1)
    LocString.ManagerCannotCopyFile(0) = "Cannot copy file %filepath."
    LocString.ManagerCannotCopyFile(1) = "Kann Datei %filepath nicht kopieren."

    ReDim LocString.ManagerCannotMoveFile(1)
    LocString.ManagerCannotMoveFile(0) = "Cannot move file %filepath."
    LocString.ManagerCannotMoveFile(1) = "Kann Datei %filepath nicht verschieben."

    ReDim LocString.ManagerCannotDeleteFileReadOnly(1)
    LocString.ManagerCannotDeleteFileReadOnly(0) = "The file %filepath cannot be deleted because it is read-only."
    LocString.ManagerCannotDeleteFileReadOnly(1) = "Die Datei %filepath kann nicht gelöscht werden, da sie schreibgeschützt ist."

    ReDim LocString.ManagerCannotDeleteFile(1)
    LocString.ManagerCannotDeleteFile(0) = "Cannot delete file %filepath."
    LocString.ManagerCannotDeleteFile(1) = "Kann Datei %filepath nicht löschen."

    ReDim LocString.ManagerEnterNewFileName(1)
    LocString.ManagerEnterNewFileName(0) = "Please enter the new file name:"
    LocString.ManagerEnterNewFileName(1) = "Bitte geben Sie den neuen Dateinamen ein:"

    ReDim LocString.ManagerFileNameInvalid(1)
    ' The doubled quote in the list yields a single literal quote character among the forbidden
    ' characters shown.
    LocString.ManagerFileNameInvalid(0) = "Please specify a valid file name. File names must not contains any of the following characters: ? : < > / \ * "" |"
    LocString.ManagerFileNameInvalid(1) = "Bitte geben Sie einen gültigen Dateinamen ein. Dateinamen dürfen folgende Zeichen nicht enthalten: ? : < > / \ * "" |"

    ReDim LocString.ManagerCannotRenameFileExists(1)
    LocString.ManagerCannotRenameFileExists(0) = "Cannot rename file. A file with the same name already exists."
    LocString.ManagerCannotRenameFileExists(1) = "Kann Datei nicht umbenennen. Eine Datei mit demselben Namen existiert bereits."

    ReDim LocString.ManagerCannotRenameFile(1)
    LocString.ManagerCannotRenameFile(0) = "Cannot rename file."
    LocString.ManagerCannotRenameFile(1) = "Kann Dateinamen nicht umbenennen."

    ReDim LocString.ManagerCannotCopyFolder(1)
    LocString.ManagerCannotCopyFolder(0) = "Cannot copy folder."
    LocString.ManagerCannotCopyFolder(1) = "Kann Verzeichnis nicht kopieren."

    ReDim LocString.ManagerCannotDeleteFolder(1)
    LocString.ManagerCannotDeleteFolder(0) = "Cannot delete directory."
    LocString.ManagerCannotDeleteFolder(1) = "Kann Verzeichnis nicht löschen."

    ReDim LocString.ManagerFolderNameInvalid(1)
    LocString.ManagerFolderNameInvalid(0) = "Please specify a valid folder name. Folder names must not contains any of the following characters: ? : < > / \ * "" |"
    LocString.ManagerFolderNameInvalid(1) = "Bitte geben Sie einen gültigen Verzeichnisnamen ein. Verzeichnisnamen dürfen folgende Zeichen nicht enthalten: ? : < > / \ * "" |"

    ReDim LocString.ManagerCannotCreateFolder(1)
    LocString.ManagerCannotCreateFolder(0) = "Cannot create folder."
    LocString.ManagerCannotCreateFolder(1) = "Kann Verzeichnis nicht erstellen."

    ReDim LocString.ManagerEnterNewFolderName(1)
    LocString.ManagerEnterNewFolderName(0) = "Please specify the new folder name:"
    LocString.ManagerEnterNewFolderName(1) = "Bitte geben Sie den neuen Verzeichnisnamen ein:"

    ReDim LocString.ManagerCannotRenameFolder(1)
    LocString.ManagerCannotRenameFolder(0) = "Cannot rename folder."
    LocString.ManagerCannotRenameFolder(1) = "Kann Verzeichnis nicht umbenennen."

    ReDim LocString.ManagerCannotCopyFolderTargetPartOfSourceDir(1)
    LocString.ManagerCannotCopyFolderTargetPartOfSourceDir(0) = "Cannot copy folder: The target directory is a subdirectory of the source directory."
    LocString.ManagerCannotCopyFolderTargetPartOfSourceDir(1) = "Kann Verzeichnis nicht kopieren: Das Zielverzeichnis ist ein Unterverzeichnis des Quellverzeichnisses."

    ReDim LocString.ManagerCannotMoveFolderTargetPartOfSourceDir(1)
    LocString.ManagerCannotMoveFolderTargetPartOfSourceDir(0) = "Cannot move folder: The target directory is a subdirectory of the source directory."
    LocString.ManagerCannotMoveFolderTargetPartOfSourceDir(1) = "Kann Verzeichnis nicht verschieben: Das Zielverzeichnis ist ein Unterverzeichnis des Quellverzeichnisses."

    ReDim LocString.ManagerCannotMoveFolder(1)
    LocString.ManagerCannotMoveFolder(0) = "Cannot move folder."
    LocString.ManagerCannotMoveFolder(1) = "Kann Verzeichnis nicht verschieben."

    ReDim LocString.ErrHandlerQuitRequest(1)
    LocString.ErrHandlerQuitRequest(0) = "Do you really want to quit?"
    LocString.ErrHandlerQuitRequest(1) = "Wollen Sie das Programm wirklich beenden?"

    ReDim LocString.HelpCannotLoadFile(1)
    LocString.HelpCannotLoadFile(0) = "Cannot load local help file. Do you want to load the online help instead (internet connection required)?"
    LocString.HelpCannotLoadFile(1) = "Kann lokale Hilfedatei nicht laden. Wollen Sie stattdessen die Online-Hilfe anzeigen (Internetverbindung vorausgesetzt)?"

  End Sub

  ''' <summary>
  ''' Interval serves both as the tick delay and as the step marker, so each branch sets the
  ''' interval for the next step. Starting from 1000, the first tick shows the main form and sets
  ''' 1500, the tick 1.5 seconds later runs App_Start and sets 2000, and the tick 2 seconds after
  ''' that closes the splash. Only the 1000 branch leads on to the other steps; an interval that
  ''' matches no case leaves every tick without effect.
  ''' </summary>
  Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles Timer.Tick
    Select Case Timer.Interval
      Case 2000
        Me.Close()
      Case 1000
        ' frmMain is used through the VB default form instance. It is shown but kept disabled, so
        ' the user cannot work in it until App_Start has run on the next step.
        frmMain.Show()
        frmMain.Enabled = False
        Timer.Interval = 1500
      Case 1500
        ' Setting 2000 before calling App_Start means any tick arriving after this point takes the
        ' close branch, so App_Start is not started a second time from this handler.
        Timer.Interval = 2000
        frmMain.App_Start()
        frmMain.Enabled = True
    End Select
  End Sub

  ''' <summary>
  ''' The original UI culture is captured only while the shared field is still Nothing, so a later
  ''' instance cannot overwrite it with the English culture this constructor sets. The thread is
  ''' switched to neutral English before InitializeComponent, so culture-dependent resource lookups
  ''' on this thread from here on resolve to English, while the saved culture still selects the
  ''' string table language in App_SetLocalStrings.
  ''' </summary>
  Public Sub New()

    ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
    If OriginalUICulture Is Nothing Then OriginalUICulture = System.Threading.Thread.CurrentThread.CurrentUICulture
    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

  End Sub

  Private Sub tmrOpacity_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

End Class
