Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------
    'Anfang:        Untersuchungszeitraum:

    'Drehen
    Private Sub tsbtnNavTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnNavTurn.Click
        ' The toolbar buttons call the menu handlers, so both paths behave the same.
        mnuTurnAround_Click(sender, e)
    End Sub

    'Zurück
    Private Sub tsbtnNavLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnNavLast.Click
        ' Same as the menu entry.
        mnuPrevious_Click(sender, e)
    End Sub

    'Neue Karte
    Private Sub tsbtnAddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddCard.Click
        ' Same as the menu entry.
        mnuNewCard_Click(sender, e)
    End Sub

    'tcFileTabs_Click
    Private Sub tcFileTabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcFileTabs.Click

        'Dateiinhalt Speichern
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)

        'Tab-Index für den aktuellen Karteikartensatz vom Editor einlesen
        Editor.CurFileIndex = tcFileTabs.SelectedIndex

        'Dateiinhalt anzeigen 
        Editor_ViewCard(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)

        'Karteikartenliste aktualisieren
        Editor_tscmbCards_Refresh()

    End Sub

    'tcFileTabs_DoubleClick
    Private Sub tcFileTabs_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcFileTabs.DoubleClick

        ' Renaming a card set is only possible in full edit mode.
        If AppInfo.Mode = AppModes.Editor Then
            'Editormodus Längere Texte
            Call Editor_SetFileName(tcFileTabs.SelectedIndex)
        End If

    End Sub

    'Editor_SetFileName
    Sub Editor_SetFileName(ByVal intFileIndex As Integer)
        'External References: -

        Dim strResult As String
        Dim strCurFileName As String = Editor.Files(intFileIndex).TargetFileName

        Editor_SearchWindow_Close()

        'Abbruch-Fähige Eingabebox anzeigen
        strResult = InputBox(My.Resources.MessageStrings.frmMain_FileTitle_Request, "", Editor.Files(intFileIndex).TargetFileName)
        ' InputBox returns an empty string both on Cancel and on an empty entry, so a file name is
        ' never set to empty.
        If strResult = "" Then
            Exit Sub
        End If

        'Namen verändern
        Editor.Files(intFileIndex).TargetFileName = strResult

        'Änderungen seit letzter Speicherung festhalten
        Editor.Files(Editor.CurFileIndex).ChangedSinceLastSaving = True

        ' Rebuilding the tabs can change the selection, so the current file's tab is selected
        ' again afterwards.
        Editor_TabsRefresh()

        'Datei-Tab aktivieren
        tcFileTabs.SelectedIndex = Editor.CurFileIndex

    End Sub


    'tsbtnAddPicture_Click
    Private Sub tsbtnAddPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddPicture.Click

        'tsbtnAddPicture  :AddPicture: Fügt der aktuellen Karte ein Bild hinzu;
        'IN: --
        'OUT:      --

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        'Datenstrukturen als Kurznamen definieren
        intFileIndex = Editor.CurFileIndex
        ' Card and side are read before saving so that the save and the picture refer to the card
        ' that is currently shown.
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        'Inhalte Speichern
        Editor_SaveCardSide(intCardIndex, intCardSide)

        'Wenn noch nicht aktiviert, Registerkarte "Bilder" aktivieren
        tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.IMAGES

        'Bildliste-Array erweitern
        Call Editor_AddPicture(Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide)

    End Sub

    '*******************************************************************************************
    '*
    '*  NAME        :  Editor_AddPicture
    '*
    '*  FUNCTION    :  Fügt einen Bild der aktuellen Karteikarte hinzu
    '*
    '*  PARAMETERS  :  Im: CardIndex = Index des aktuellen Karteikartensatzes
    '*                 Im: CardSide = Kartenseite: 0=Vorderseite, 1=Rückseite
    '*                 In: Schon existierende Datei, die dem Programm angeboten ist (z.B. Drag&Drop)
    '*
    '*******************************************************************************************

    ''' <summary>
    ''' Fügt der aktuellen Karteikarte ein Bild hinzu.
    ''' </summary>
    ''' <param name="intCardIndex">Index der Zielkarteikarte</param>
    ''' <param name="CardSide">Kartenseite: 0=Vorderseite, 1=Rückseite</param>
    ''' <param name="strSourceFileName">
    ''' Quelldatei. Wird keine angegeben, öffnet die Funktion einen Auswahldialog.
    ''' </param>
    ''' <remarks>
    ''' Das Bild kann der Vorder- oder Rückseite hinzugefügt werden. Die Bilder werden bilde Seiten aneinander gehangen, wobei die Vorderseite die oberen Elemente der Bilderliste übernimmt.
    ''' </remarks>
    Public Sub Editor_AddPicture(ByVal intCardIndex As Integer, ByVal CardSide As Integer, Optional ByVal strSourceFileName As String = "")

        'Editor_AddPicture  :AddPicture: Fügt der aktuellen Karte ein Bild hinzu;
        'IN: Zielkarteikartenindex;
        '    Zielkartenseite;
        '    Optional Die Quelldatei. Wird keine angegeben, öffnet die Funktion einen Auswahldialog
        'OUT:      --
        'EXTERNAL REFERENCES:
        '   FileDialogSettings
        '       .Cancelled
        '       .Path
        'REMARKS:
        '   Da die Bilderliste der Vorderseite und die der Rückseite in ein Array gepackt werden, muss diese Funktion wissen, welche Bilder von welcher Seite stammen. Es werden auch nur Dateinamen gespeichert, keine vollständigen Dateipfade. Daher benötigt die Funktion auch die Information, in welchen Dateiordner das Bild geladen bzw. kopiert werden soll.

        Dim intTargetCurFileImageListIndex As Integer
        ' The file index is kept for the free-edition count below.
        Dim CurFileIndex As Integer = Editor.CurFileIndex

        ' Static: this is set once, then keeps its value across calls on this form.
        Static strLastImageDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyPictures

        Dim strTargetFileName As String
        Dim intCardImageListLen As Integer
        Dim blnCancelled As Boolean = False
        Dim blnCopied As Boolean = False

        Editor_SearchWindow_Close()

        'Bildschirmtastatur während des Dialogs ausblenden
        If My.Forms.frmScreenKeyboard.Visible Then
            ' Position and transparency are saved before Close because that instance is discarded.
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = My.Forms.frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = My.Forms.frmScreenKeyboard.chkTransparency.Checked
            My.Forms.frmScreenKeyboard.Close()
        Else
            ' This keeps the restore step at the end from opening a keyboard that was not shown.
            Editor.ScreenKeyboard.IsVisible = False
        End If

        'Einschränkung der freien Edition: Anzahl der Bilder pro Karte
        If AppInfo.Edition = 0 And Not AppInfo.TrialRunning.Running Then
            ' A list counts as empty when it is Nothing or its first entry has an empty File,
            ' since an emptied list can keep one blank slot. Otherwise front and back lengths are
            ' added together: 3 front plus 2 back gives 5, which already reaches the limit.
            If Editor.Files(CurFileIndex).Cards(intCardIndex).FrontImageList Is Nothing OrElse Editor.Files(CurFileIndex).Cards(intCardIndex).FrontImageList(0).File = "" Then
                If Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList Is Nothing OrElse Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList(0).File = "" Then
                    intCardImageListLen = 0
                Else
                    intCardImageListLen = Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList.Length
                End If
            ElseIf Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList Is Nothing OrElse Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList(0).File = "" Then
                intCardImageListLen = Editor.Files(CurFileIndex).Cards(intCardIndex).FrontImageList.Length
            Else
                intCardImageListLen = Editor.Files(CurFileIndex).Cards(intCardIndex).BackImageList.Length + Editor.Files(CurFileIndex).Cards(intCardIndex).FrontImageList.Length
            End If

            ' At five or more pictures the limitation dialog is shown. The trial state is read
            ' again afterwards, so adding goes on only if a trial is running once the dialog
            ' closes.
            If intCardImageListLen >= 5 Then
                My.Forms.frmFreeEditionLimitations.ShowDialog()
                If Not AppInfo.TrialRunning.Running Then
                    blnCancelled = True
                End If
            End If
        End If

        'Ermittle den Quelldateinamen
        If Not blnCancelled Then
            ' A passed file name that does not exist is not an error here. It falls through to the
            ' selection dialog, just like an empty name.
            If Not (strSourceFileName = String.Empty) And My.Computer.FileSystem.FileExists(strSourceFileName) Then
                'Quelldatei übergeben und vorhanden
            Else
                'Keinen Dateinamen übergeben oder Datei existiert nicht
                'Open-File Dialog vorbereiten
                If Not My.Computer.FileSystem.DirectoryExists(strLastImageDirectory) Then
                    ' This falls back to My Documents when the remembered folder no longer exists.
                    strLastImageDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If

                'Open-Dialog vorbereiten
                With OpenFileDialog
                    ' The filter uses the "description|patterns" form, with one entry for all four
                    ' picture types.
                    .Filter = LocString.FilesImages(AppInfo.LocalLang) & " (*.gif;*.jpg;*.jpeg;*.png)|*.gif;*.jpg;*.jpeg;*.png"
                    ' The dialog rejects names of files that do not exist, so the copy below
                    ' receives an existing source.
                    .CheckFileExists = True
                    ' This is cleared so the previous selection is not offered again.
                    .FileName = ""

                    'Verzeichnis vorgeben
                    If My.Computer.FileSystem.DirectoryExists(FileDialogSettings(DialogID.ImageFiles).Path) Then
                        ' The folder from the last successful selection is used if it still
                        ' exists, otherwise the Desktop.
                        .InitialDirectory = FileDialogSettings(DialogID.ImageFiles).Path
                    Else
                        .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                    End If

                    'Open-Dialog aufrufen
                    If .ShowDialog And DialogResult.OK Then
                        'Erfolgreicher Open-Dialog
                        'Quelldatei übernehmen
                        strSourceFileName = .FileName

                        'Dateipfad global merken
                        FileDialogSettings(DialogID.ImageFiles).Path = My.Computer.FileSystem.GetParentPath(.FileName)

                        'Bewertung der Cancelled-Eigenschaft
                        FileDialogSettings(DialogID.ImageFiles).Cancelled = False
                    Else
                        'Cancel vom Dialog
                        'Quelldatei zurücksetzen
                        strSourceFileName = ""

                        'Bewertung der Cancelled-Eigenschaft
                        FileDialogSettings(DialogID.ImageFiles).Cancelled = True

                        'Abbruch bei Cancel
                        blnCancelled = True
                    End If

                End With
            End If
        End If

        If Not blnCancelled Then
            'Ermittle den Zieldateinamen
            strTargetFileName = ""
            ' Only sides 0 and 1 produce a target name.
            Select Case CardSide
                'Vorderseite
                Case 0
                    'Ermittle Größe der Ziel-Karteikarte
                    If Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList Is Nothing Then
                        '1. Fall: Die Karte existiert noch nicht
                        'Array erweitern
                        ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(0)

                        'Ziel-Array auf dem ersten Element hinzufügen
                        intTargetCurFileImageListIndex = 0
                    ElseIf Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(0).File = "" Then
                        '2. Fall: Die Karte trägt keinen Eintrag.
                        'Ziel-Array auf dem ersten Element hinzufügen
                        intTargetCurFileImageListIndex = 0
                    Else
                        '3. Fall: Die Karte trägt Einträge.
                        'Eine Position hinter das letzte Element verschieben
                        intTargetCurFileImageListIndex = Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList.Length
                        'Array erweitern
                        ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(intTargetCurFileImageListIndex)
                    End If

                    'Bestimmen der Dateinamen
                    strTargetFileName = Editor.Files(Editor.CurFileIndex).FileBasePath & Hex(Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).TempFilePrefix).ToString & "_imagefront_" & intTargetCurFileImageListIndex

                    'Einen Dateinamen in die Struktur übertragen
                    Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(intTargetCurFileImageListIndex).File = strTargetFileName
                    ' Only the bare source name is kept, for display. File holds the
                    ' working-folder path the picture is copied to.
                    Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(intTargetCurFileImageListIndex).Name = My.Computer.FileSystem.GetName(strSourceFileName)

                'Rückseite
                Case 1
                    'Ermittle Größe der Ziel-Karteikarte
                    If Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList Is Nothing Then
                        '1. Fall: Die Karte existiert noch nicht
                        'Array erweitern
                        ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(0)

                        'Ziel-Array auf dem ersten Element hinzufügen
                        intTargetCurFileImageListIndex = 0
                    ElseIf Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(0).File = "" Then
                        '2. Fall: Die Karte trägt keinen Eintrag.
                        'Ziel-Array auf dem ersten Element hinzufügen
                        intTargetCurFileImageListIndex = 0
                    Else
                        '3. Fall: Die Karte trägt Einträge.
                        'Eine Position hinter das letzte Element verschieben
                        intTargetCurFileImageListIndex = Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList.Length
                        'Array erweitern
                        ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(intTargetCurFileImageListIndex)
                    End If

                    'Bestimmen der Dateinamen
                    strTargetFileName = Editor.Files(Editor.CurFileIndex).FileBasePath & Hex(Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).TempFilePrefix).ToString & "_imageback_" & intTargetCurFileImageListIndex

                    'Einen Dateinamen in die Struktur übertragen
                    Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(intTargetCurFileImageListIndex).File = strTargetFileName
                    ' Only the bare source name is kept, for display. File holds the
                    ' working-folder path the picture is copied to.
                    Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(intTargetCurFileImageListIndex).Name = My.Computer.FileSystem.GetName(strSourceFileName)
            End Select

            'Kopieren
            Try
                'Überschreiben erlauben
                If My.Computer.FileSystem.FileExists(strTargetFileName) Then My.Computer.FileSystem.DeleteFile(strTargetFileName)

                'Kopieren
                My.Computer.FileSystem.CopyFile(strSourceFileName, strTargetFileName)
                blnCopied = True

                'Bildliste Anzeigen
                Call Editor_ViewCard_LoadPictures(Editor.CurFileIndex, intCardIndex, CardSide, intTargetCurFileImageListIndex)

                'Bilder-Liste anzeigen
                With tbcCardTabs
                    ' The pictures page is selected only if it is not already active.
                    If Not .SelectedIndex = CardPropertiesTabIndex.IMAGES Then .SelectedIndex = CardPropertiesTabIndex.IMAGES
                End With
            Catch ex As Exception
                'Listeneintrag entfernen, wenn die Datei nicht kopiert wurde
                If Not blnCopied Then
                    Select Case CardSide
                        Case 0
                            If intTargetCurFileImageListIndex = 0 Then
                                Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(0).File = ""
                                Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(0).Name = ""
                            Else
                                ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).FrontImageList(intTargetCurFileImageListIndex - 1)
                            End If
                        Case 1
                            If intTargetCurFileImageListIndex = 0 Then
                                Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(0).File = ""
                                Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(0).Name = ""
                            Else
                                ReDim Preserve Editor.Files(Editor.CurFileIndex).Cards(intCardIndex).BackImageList(intTargetCurFileImageListIndex - 1)
                            End If
                    End Select
                End If

                ' Failures from deleting, copying or loading the preview all end here. The source
                ' and target names are passed along with error 1009.
                ErrorHandler(1009, Err.Number, Err.Description, True, LocString.Error1009(AppInfo.LocalLang), _
                        "strSourceFileName = " & strSourceFileName, _
                        "strTargetFileName = " & strTargetFileName)
            End Try


            'Bilder sind soeben angefügt worden
            If blnCopied Then Call Editor_CardFile_ChangesMade(Editor.CurFileIndex)
        End If

        'Bildschirmtastatur wieder einblenden
        If Editor.ScreenKeyboard.IsVisible Then
            ' The keyboard form was closed above, and My.Forms hands back a fresh instance. So its
            ' position and transparency are restored from the values saved before the dialog.
            My.Forms.frmScreenKeyboard.Show()
            My.Forms.frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            My.Forms.frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
        End If
    End Sub


    'Mausklick in das Bild
    Private Sub picPicture_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A double-click adds the picture to the card and side currently shown.
        Dim intFileIndex As Integer = Editor.CurFileIndex 'Kartei
        Dim intCardIndex As Integer = Editor.Files(intFileIndex).CardIndex 'Karte
        Dim CardSide As Integer = Editor.Files(intFileIndex).CardSide 'Seite

        'Bild hinzufügen
        Editor_AddPicture(intCardIndex, CardSide)

    End Sub

    'tsbtnSave_Click
    Private Sub tsbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSave.Click
        ' Same as the menu entry.
        mnuSave_Click(sender, e)
    End Sub

    'Ende:          Untersuchungszeitraum:
    '-------------------------------------------------------------------------------------------


End Class
