' Shared definitions and helpers for the whole program: enums for modes and focusable controls,
' the structures that hold application state, public instances of them, and utility routines. The
' public variables (AppInfo, Editor, Manager, Tasks, Downloads and others) are shared mutable
' state that any module can read and write. License_Load fills AppInfo.Licensee and
' AppInfo.Edition from encrypted registry values, and Trial_SetSettings reads AppInfo.Edition, so
' the license has to be loaded before the trial state. Failures that should not interrupt the user
' are collected as text in SilentErrorsMsg through Error_SilentAdd, while ErrorHandler shows a
' blocking dialog. The other helpers validate file names, probe a user directory, compare folders,
' and gzip or gunzip files through temporary files.
Imports System.IO.Compression
Imports Microsoft.Win32

Module GeneralModule

    ''' <summary>
    ''' ANSI entry point of the Windows MCI command-string function. The function writes its reply
    ''' into lpstrReturnString, so that string must already hold at least uReturnLength characters.
    ''' </summary>
    Declare Function mciSendString Lib "winmm.dll" _
        Alias "mciSendStringA" ( _
        ByVal lpstrCommand As String, _
        ByVal lpstrReturnString As String, _
        ByVal uReturnLength As Int32, _
        ByVal hwndCallback As Int32 _
        ) As Int32


    ''' <summary>
    ''' AppInfo.Edition stores these values as a plain Integer. License_Load sets Free first and
    ''' raises it to Pro only after a passing license check, and Trial_SetSettings skips trial
    ''' counting for Pro.
    ''' </summary>
    Enum AppEditions
        Free
        Pro
    End Enum
    ''' <summary>
    ''' Welcome to OnlineArchive take the values 0 to 5. None and Quit are pinned to 9 and 10, so a
    ''' mode added after OnlineArchive leaves those two values unchanged.
    ''' </summary>
    Enum AppModes
        Welcome
        Tasks
        Manager
        Editor
        Study
        OnlineArchive
        None = 9
        Quit = 10
    End Enum
    Enum EditorControls
        rtfBoxContent
        txtBoxTitle
    End Enum
    ''' <summary>
    ''' Each name joins a form and one of its controls. The controls count up from 0, and None is
    ''' pinned to 99 so it stays apart from them.
    ''' </summary>
    Enum EditorScreenKeyboardControls
        frmMainrtfBoxContent
        frmMaintxtBoxTitle
        frmMainTable
        frmAudioEdittxtName
        frmAudioEdittxtComment
        frmTableEdittxtName
        frmSourcestxtRefKey
        frmSourcestxtAuthor
        frmSourcestxtTitle
        frmSourcestxtEdition
        frmSourcestxtPublisher
        frmSourcestxtPageAddress
        frmFilePropertiestxtFileTitle
        frmFilePropertiestxtAuthor
        frmFilePropertiestxtDescription
        frmTagstxtNewTag
        frmCategoriestxtNewCat
        frmSearchtxtboxKeyword
        None = 99
    End Enum
    Enum ManagerControls
        TreeView
        ListView
        DownloadsTab
    End Enum
    Enum BrowserScriptDownloadTypes
        FlashCardsFile
        AppPackage
    End Enum
    'Global variables and structures
    Public Structure AppInfoStruct
        Dim Mode As Integer
        Dim Edition As Integer
        Dim TrialRunning As TrialStruct
        Dim Licensee As LicenseeStruct
        Dim Paths As PathsStruct
        Dim Versions As Versions
        Dim URLs As URLsStruct
        Dim LocalLang As Integer
        Dim Title As String
        Dim FirstConfiguration As Integer
        Dim CanceledClosing As Boolean
        Dim IsInIDE As Boolean
        Dim StartUpdateSetupPackage As String
        Dim CheckedForUpdates As Boolean
    End Structure
    ''' <summary>
    ''' Trial_SetSettings fills these fields. DaysUsed holds each distinct calendar day the trial
    ''' has counted, AppStarts counts program starts, and both Remaining fields are clamped so they
    ''' never go below zero.
    ''' </summary>
    Public Structure TrialStruct
        Dim Running As Boolean
        Dim Expired As Boolean
        Dim DaysUsed() As Date
        Dim DaysRemaining As Integer
        Dim StartsRemaining As Integer
        Dim AppStarts As Integer
    End Structure
    Public Structure LicenseeStruct
        Dim Licensee As String
        Dim LicenseKey As String
    End Structure
    Public Structure PathsStruct
        Dim PathTemp As String
        Dim UserBaseDir As String
        Dim UserBaseDirType As Integer
        Dim DownloadDir As String
        Dim TemplateDir As String
        Dim CharMapDir As String
        Dim DownloadsFile As String
        Dim ForceUserBaseDir As Boolean
        Dim HelpLocalHome As String
    End Structure
    Public Structure Versions
        Dim AppVersion As Integer
        Dim FileVersion As Integer
        Dim TaskFileVersion As Integer
    End Structure
    Public Structure URLsStruct
        Dim HomeBelvaZa As String
        Dim Home As String
        Dim OnlineArchiveHome As String
        Dim HelpOnlineHome As String
        Dim NewsHome As String
        Dim Purchase As String
        Dim MailSupport As String
    End Structure
    Public Structure SettingsStruct
        Dim RecentFilesEditor() As String
        Dim RecentFilesStudy() As String
        Dim RecentFilesAll() As String
        Dim RevisionPolicy() As Integer
    End Structure
    Public Structure RecordingStruct
        Dim IsRecording As Boolean
        Dim strTempFilePath As String 'A file path
        Dim DefaultMaxLen As Integer 'Seconds
        Dim SecondsLeft As Integer 'Seconds
        Dim intFileIndex As Integer 'Just contains File Array Index
        Dim intCardIndex As Integer 'Just contains Card Array Index
        Dim intCardSide As Integer 'Just contains Card Side Array Index
    End Structure
    Public Structure WelcomeStruct
        Dim WebBrowserOffline As Boolean
    End Structure
    Public Structure TasksStruct
        Dim Task() As TaskStruct
        Dim FilePath As String
        Dim FirstLoad As Boolean
        Dim ListIsRefreshing As Boolean
        Dim ListGrouping As Integer
    End Structure
    Public Structure TaskStruct
        Dim TaskDate As Date
        Dim RecType As String
        Dim RecOption() As String
        Dim RecEnd() As String
        Dim RecCount As Integer
        Dim FilePath As String
        Dim ToDo As String
        Dim Folder As Integer
        Dim Progress As Integer
        Dim DaysToGo As Integer
    End Structure
    Public Structure ManagerStruct
        Dim Initialized As Boolean
        Dim RecentFolder As String
        Dim LastNodeSelected As System.Windows.Forms.TreeNode
        Dim RecentNodeSelected As System.Windows.Forms.TreeNode
        Dim LastControlSelected As Integer
        Dim StatControls As ManagerStatControls
        Dim LastFileCopy() As String
        Dim LastFileCut() As String
        Dim LastFolderCopy As String
        Dim LastFolderCut As String
    End Structure
    Public Structure ManagerStatControls
        Dim lblStatFolder() As System.Windows.Forms.Label
        Dim lblStatCards() As System.Windows.Forms.Label
        Dim lblStatDueCards() As System.Windows.Forms.Label
        Dim picStatColCount() As System.Windows.Forms.PictureBox
        Dim picStatColDue() As System.Windows.Forms.PictureBox
        Dim lblLegendFolder As System.Windows.Forms.Label
        Dim lblLegendCards As System.Windows.Forms.Label
        Dim lblLegendDueCards As System.Windows.Forms.Label
    End Structure
    Public Structure EditorStruct
        Dim Recording As RecordingStruct
        Dim Mode As Integer
        Dim Files() As FileStruct
        Dim CurFileIndex As Integer
        Dim SearchKeyword As String
        Dim IsLoadingCard As Boolean
        Dim IsLoadingThumbnails As Boolean
        Dim IsUpdatingFormatToolbars As Boolean
        Dim IsLoadingTable As Boolean
        Dim IsLoadingTagsToList As Boolean
        Dim AudioPlayed As Boolean
        Dim FileInitialized As Boolean
        Dim LastControl As Integer
        Dim ScreenKeyboard As ScreenKeyboard
    End Structure
    Public Structure ScreenKeyboard
        Dim IsVisible As Boolean
        Dim Location As System.Drawing.Point
        Dim IsTransparent As Boolean
        Dim Focus As Integer 'Index of the focused Editor control
    End Structure
    Public Structure FileStruct
        Dim Folders() As FolderStruct
        Dim FolderIndex As Integer         'Index of the folder in the file Folders() array
        Dim UseRTFCompression As Boolean
        Dim Cards() As CardsStruct
        Dim TagsAll() As TagsAllStruct
        Dim ReferencesAll() As String
        Dim CardIndex As Integer
        Dim FolderCardIndex As Integer
        Dim CardSide As Integer
        Dim Categories() As String
        Dim FileBasePath As String
        Dim TargetFilePath As String
        Dim TargetFileName As String
        Dim Description As String
        Dim Author As String
        Dim Initialized As Boolean
        Dim ChangedSinceLastSaving As Boolean
        Dim AutoSaveSeconds As Integer
        Dim TempFilePrefixCount As Long
        Dim RecentPicPreviewIndex As Integer
        Dim DateCreated As Date
        Dim DateLastStudied As Date
        Dim DateLastEdited As Date
    End Structure
    Public Structure FolderStruct
        Dim CardPointer() As Integer
    End Structure
    Public Structure CardsStruct
        Dim FolderDroppingDate As Date
        Dim BodyFrontRTFFile As String
        Dim BodyBackRTFFile As String
        Dim Title As String
        Dim FrontImageList() As ImageListStruct
        Dim BackImageList() As ImageListStruct
        Dim FrontAudioList() As AudioListStruct
        Dim BackAudioList() As AudioListStruct
        Dim FrontTableList() As TableListStruct
        Dim BackTableList() As TableListStruct
        Dim ReferencesFront() As String
        Dim ReferencesBack() As String
        Dim Category As String
        Dim FolderNo As Integer
        Dim FirstItemToShowFront As Integer
        Dim FirstItemToShowBack As Integer
        Dim Tags() As String
        Dim TempFilePrefix As Long
        Dim LastEditedTableItemIndexFront As Integer
        Dim LastEditedTableItemIndexBack As Integer
        Dim IsDueToday As Boolean
    End Structure
    Public Structure ImageListStruct
        Dim File As String
        Dim Name As String
    End Structure
    Public Structure AudioListStruct
        Dim File As String
        Dim Name As String
        Dim Comment As String
        Dim AudioType As Integer
    End Structure
    Public Structure TableListStruct
        Dim Name As String
        Dim TempFilePath As String
        Dim FontSize As Integer
        Dim ColCount As Integer
        Dim Cols() As ColPropsStruct
        Dim CellContent(,) As String
        Dim HighlightColHeaders As Boolean
        Dim HighlightRowHeaders As Boolean
    End Structure
    Public Structure ColPropsStruct
        Dim Width As String
    End Structure
    Public Structure CardFileInfoStruct
        Dim FileName As String
        Dim FileTitle As String
        Dim Description As String
        Dim CardsCount As Integer
        Dim CardsInFolder() As Integer
        Dim DueCardsInFolder() As Integer
        Dim DueCardsCount As Integer
        Dim Author As String
        Dim DateCreated As Date
        Dim DateLastStudied As Date
        Dim DateLastEdited As Date
    End Structure
    Public Structure TagsAllStruct
        Dim Name As String
        Dim Count As Integer
    End Structure
    Public Structure RangeStruct
        Dim Format As String
        Dim CardPointer() As Integer
    End Structure
    Public Structure SquareStruct
        Dim Left As Integer
        Dim Top As Integer
        Dim Height As Integer
        Dim Width As Integer
    End Structure
    Public Structure TempFileList
        Dim size As Integer
        Dim TargetFileName As String
        Dim RTFCompress As Boolean
    End Structure
    Public Structure CharMapsStruct
        Dim Code() As CharMapCodeStruct
        Dim strMapName As String
    End Structure
    Public Structure CharMapCodeStruct
        Dim intUTFCode As Integer
        Dim strKeyCombi As String
        Dim btnButton As System.Windows.Forms.Button
    End Structure
    Public Structure FileDialogSettingsStruct
        Dim Path As String
        Dim Cancelled As Boolean
    End Structure
    Public Structure OnlineArchiveStruct
        Dim FirstStart As Boolean
    End Structure
    'Local Language
    Structure LocStringStruct

        Dim Error1001() As String
        Dim Error1004() As String
        Dim Error1005() As String
        Dim Error1009() As String
        Dim Error1010() As String
        Dim Error1011() As String
        Dim Error1012() As String
        Dim Error1013() As String

        Dim Error1006() As String
        Dim Error1017() As String
        Dim Error1018() As String
        Dim Error1019() As String
        Dim Error1020() As String
        Dim Error1021() As String
        Dim Error1022() As String
        Dim Error1023() As String
        Dim Error1024() As String
        Dim Error1025() As String
        Dim Error1026() As String
        Dim Error1027() As String
        Dim Error1028() As String
        Dim Error1029() As String
        Dim Error1030() As String
        Dim ErrorUnsupportedFileFormat() As String
        Dim ErrorInvalidSourceEntries() As String
        Dim MsgEditorSaveChanges() As String
        Dim lblCardFront() As String
        Dim lblCardBack() As String
        Dim CardsTotal() As String
        Dim EditorSaveCard() As String
        Dim EditorLoadingFile() As String
        Dim EditorFolderLabel(,) As String
        Dim EditorNoName() As String
        Dim EditorEnterKeyword() As String
        Dim EditorConfirmImageRemoval() As String
        Dim EditorRequestOverwriteFile() As String
        Dim EditorSavingFile() As String
        Dim EditorSavingFile2() As String
        Dim EditorNoSupportedFormat() As String
        Dim EditorAutoSaveIn() As String
        Dim EditorDelLastCard() As String
        Dim EditorDeletingCard() As String
        Dim EditorRequestCardRemoval() As String
        Dim EditorRequestAudioRemoval() As String
        Dim EditorRequestNewFileName() As String
        Dim EditorInvalidFileName() As String
        Dim EditorInvalidFileNameOrComment() As String
        Dim EditorRecording() As String
        Dim EditorOpenFlashCardsFile() As String
        Dim EditorRequestColCaption() As String
        Dim EditorDecreasingColCount() As String
        Dim EditorSavingFailedReadOnly() As String
        Dim EditorOpeningFailedFileIsReadOnly() As String
        Dim TasksSpecifyFile() As String
        Dim TasksFileNotFound() As String
        Dim DownloadsCannotMoveDownload() As String
        Dim ManagerFilesInTotal() As String
        Dim ManagerGatheringFileInfo() As String
        Dim ManagerCannotCopyFileExists() As String
        Dim ManagerCannotMoveFileExists() As String
        Dim ManagerCannotCopyFile() As String
        Dim ManagerCannotMoveFile() As String
        Dim ManagerEnterNewFileName() As String
        Dim ManagerFileNameInvalid() As String
        Dim ManagerCannotRenameFileExists() As String
        Dim ManagerCannotRenameFile() As String
        Dim ManagerCannotDeleteFileReadOnly() As String
        Dim ManagerCannotDeleteFile() As String
        Dim ManagerCannotCopyFolder() As String
        Dim ManagerCannotDeleteFolder() As String
        Dim ManagerFolderNameInvalid() As String
        Dim ManagerCannotCreateFolder() As String
        Dim ManagerEnterNewFolderName() As String
        Dim ManagerCannotRenameFolder() As String
        Dim ManagerCannotCopyFolderTargetPartOfSourceDir() As String
        Dim ManagerCannotMoveFolderTargetPartOfSourceDir() As String
        Dim ManagerCannotMoveFolder() As String
        Dim HelpCannotLoadFile() As String
        Dim ErrHandlerQuitRequest() As String
        'Files
        Dim FilesImages() As String
        Dim FilesAudio() As String
        Dim FilesBelvaZa() As String
        Dim LicensedTo() As String
        Dim Finish() As String
        Dim NextStep() As String
        Dim AppSavingProgramSettings() As String
        Dim AppSavingTasks() As String
    End Structure
    'GUI
    Structure GUITextStruct
        Dim KeywordHere As String
    End Structure
    Structure DownloadsStruct
        Dim Download() As DownloadStruct
    End Structure
    Structure DownloadStruct
        Dim Controls As DownloadControlsStruct
        Dim LocalFilePath As String
        Dim WebURL As String
        Dim SuggestedFileName As String
        Dim FileDesc As String
        Dim Progress As Integer
        Dim Downloading As Boolean
        Dim Removed As Boolean
        Dim intDownloadType As Integer
    End Structure
    Structure DownloadControlsStruct
        Dim Icon As System.Windows.Forms.PictureBox
        Dim lblTitle As System.Windows.Forms.Label
        Dim lblDesc As System.Windows.Forms.Label
        Dim btnOpen As System.Windows.Forms.Button
        Dim btnRemove As System.Windows.Forms.Button
        Dim btnSave As System.Windows.Forms.Button
        Dim pbProgress As System.Windows.Forms.ProgressBar
    End Structure
    Public Structure GettingStartedFilesStruct
        Dim TargetFolderName As String
        Dim SourceFilePath As String
        Dim TargetFilePath As String
    End Structure

    'Global variables and structures end here

    'Global constants
    Public Const UserDirName As String = "BelvaZa 2.0"
    ''' <summary>
    ''' UserDir_Test creates the templates and downloads folders below a user directory.
    ''' AppDirCharMaps is only declared here.
    ''' </summary>
    Public Const AppDirTemplates As String = "templates"
    Public Const AppDirDownloads As String = "downloads"
    Public Const AppDirCharMaps As String = "charmaps"
    ''' <summary>
    ''' Trial limits. The trial expires once more than 21 distinct days or more than 50 starts have
    ''' been counted, so the 21st day and the 50th start still run.
    ''' </summary>
    Public Const TrialDaysMax As Integer = 21
    Public Const TrialAppStartsMax As Integer = 50
    'Global constants end here

    'Global variables
    Public SilentErrorsMsg As String = ""
    Public CharMaps() As CharMapsStruct
    Public FileDialogSettings() As FileDialogSettingsStruct
    Public Welcome As WelcomeStruct
    Public Tasks As TasksStruct
    Public Manager As ManagerStruct
    Public Editor As EditorStruct
    Public OnlineArchive As OnlineArchiveStruct
    Public Settings As SettingsStruct
    Public GUIText As GUITextStruct
    Public LocString As LocStringStruct
    Public AppInfo As AppInfoStruct
    Public Recording As RecordingStruct
    Public FolderPickerColorInactive As System.Drawing.Color
    Public FolderPickerColorActive As System.Drawing.Color
    Public FolderPicker1ColorInactive As System.Drawing.Color
    Public Downloads As DownloadsStruct
    Public DownloadWorkers() As DownloadClass
    Public DateNever As Date
    'Global variables end here


    Public Sub ErrorHandler(ByVal ProcID As Integer, ByVal ErrorNo As Integer, ByVal ErrorDesc As String, ByVal ProgContinue As Boolean, ByVal ParamArray AdditionalInfo() As String)

        Dim strError As String
        Dim intCount As Integer

        ' Builds the dialog text: labelled lines for procedure ID, error number and description,
        ' then a header, then one line per AdditionalInfo item. With no extra items, only the
        ' header follows.
        strError = "Prozedur ID: " & ProcID.ToString & vbNewLine & "Fehler Nr.: " & ErrorNo.ToString & vbNewLine & "Fehlerbeschr.: " & ErrorDesc & vbNewLine & vbNewLine & "----- Zusaetzliche Informationen -----" & vbNewLine
        For intCount = 0 To AdditionalInfo.Length - 1
            strError = strError & AdditionalInfo(intCount) & vbNewLine
        Next

        ' The dialog is modal, so the caller waits here until it closes. cmdOK is enabled only
        ' when ProgContinue is True, which removes the OK button when the program is not meant to
        ' continue.
        With frmErrorHandler
            .txtboxErrorInfo.Text = strError
            .cmdOK.Enabled = ProgContinue
            Call .ShowDialog()
        End With

    End Sub

    ''' <summary>
    ''' Returns False for a name that is empty, only spaces, contains a path separator or "..", or
    ''' contains any of the characters " : &lt; &gt; * ? |. True is set first so it stands when no
    ''' check fails. Example: "notes 1.txt" passes, while "a..b" and "C:x" fail.
    ''' </summary>
    Public Function FileName_IsValid(ByVal strFileName As String) As Boolean

        FileName_IsValid = True

        ' Trim removes only spaces, so a name made only of tabs counts as having characters.
        If Len(Trim(strFileName)) = 0 Then 'Check that file name actually contains characters
            Return False
        End If
        If strFileName.Contains("/") Then
            Return False
        End If
        If strFileName.Contains("\") Then
            Return False
        End If
        ' ".." is rejected anywhere in the name, so names like "a..b" fail too, not only
        ' parent-folder references.
        If strFileName.Contains("..") Then
            Return False
        End If
        If strFileName.Contains("""") Then
            Return False
        End If
        If strFileName.Contains(":") Then
            Return False
        End If
        If strFileName.Contains("<") Then
            Return False
        End If
        If strFileName.Contains(">") Then
            Return False
        End If
        If strFileName.Contains("*") Then
            Return False
        End If
        If strFileName.Contains("?") Then
            Return False
        End If
        If strFileName.Contains("|") Then
            Return False
        End If

    End Function
    ''' <summary>
    ''' Builds "file" followed by year, month, day, hour, minute, second and millisecond. Each part
    ''' is written without zero padding or separators, so the length of the name varies with the
    ''' time.
    ''' </summary>
    Public Function FileName_GetRandomName() As String

        Dim strTmp As String

        strTmp = Date.Now.Year.ToString() & Date.Now.Month.ToString() & Date.Now.Day.ToString() & Date.Now.Hour.ToString() & Date.Now.Minute.ToString() & Date.Now.Second.ToString() & Date.Now.Millisecond.ToString()

        Return "file" & strTmp

    End Function
    ''' <summary>
    ''' Checks that strUserDir can serve as a user base directory. It creates the folder if needed,
    ''' clears a read-only flag, proves write access with a probe file, then creates the templates
    ''' and downloads subfolders. Any step that throws inside a Try returns False, and True means
    ''' every step passed.
    ''' </summary>
    Public Function UserDir_Test(ByVal strUserDir As String) As Boolean

        Dim ex As Exception
        Dim strAccessTextFile As String
        Dim strTemplateDir As String
        Dim strDownloadsDir As String

        If My.Computer.FileSystem.DirectoryExists(strUserDir) = False Then
            Try
                Call My.Computer.FileSystem.CreateDirectory(strUserDir)
            Catch ex
                Return False
            End Try
        End If
        ' SetAttributes with Directory alone replaces all attributes, so hidden, system and other
        ' flags are cleared along with ReadOnly.
        If (IO.File.GetAttributes(strUserDir) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            IO.File.SetAttributes(strUserDir, IO.FileAttributes.Directory)
        End If

        ' Write probe: appends to access.txt and then deletes it. If either step fails, the folder
        ' is treated as unusable. An access.txt that already existed is removed as well.
        strAccessTextFile = strUserDir & "\access.txt"
        Try
            Call My.Computer.FileSystem.WriteAllText(strAccessTextFile, "access", True)
            Call My.Computer.FileSystem.DeleteFile(strAccessTextFile)
        Catch ex
            Return False
        End Try

        ' The subfolders are created only after the write probe succeeds, so a folder that cannot
        ' be written returns False before any subfolder exists.
        strTemplateDir = strUserDir & "\" & AppDirTemplates
        If My.Computer.FileSystem.DirectoryExists(strTemplateDir) = False Then
            Try
                Call My.Computer.FileSystem.CreateDirectory(strTemplateDir)
            Catch ex
                Return False
            End Try
        End If

        strDownloadsDir = strUserDir & "\" & AppDirDownloads
        If My.Computer.FileSystem.DirectoryExists(strDownloadsDir) = False Then
            Try
                Call My.Computer.FileSystem.CreateDirectory(strDownloadsDir)
            Catch ex
                Return False
            End Try
        End If

        Return True

    End Function
    ''' <summary>
    ''' Reads IsReadOnly through FileInfo, which reports only the ReadOnly attribute of the file,
    ''' not share locks or folder permissions.
    ''' </summary>
    Public Function File_IsReadOnly(ByVal strFilePath As String) As Boolean

        Dim oInfo As New IO.FileInfo(strFilePath)

        Return oInfo.IsReadOnly

    End Function
    ''' <summary>
    ''' Compares paths in full form, case ignored: "C:\Data\" matches "c:\data", and
    ''' "C:\Data\..\Data" matches "C:\Data" (Mono's CombinePath leaves ".." in the path).
    ''' </summary>
    Public Function Folders_AreIdentical(ByVal strFolderPathOne As String, ByVal strFolderPathTwo As String) As Boolean

        ' Appending "\" before GetFullPath gives both paths a trailing separator, which the next
        ' steps strip. Input with or without a trailing "\" therefore ends in the same form, and a
        ' root such as "D:" becomes "d:".
        strFolderPathOne = LCase(IO.Path.GetFullPath(strFolderPathOne & "\")) 'Just in case
        strFolderPathTwo = LCase(IO.Path.GetFullPath(strFolderPathTwo & "\")) 'Just in case
        If strFolderPathOne.EndsWith("\") Then
            strFolderPathOne = strFolderPathOne.Substring(0, Len(strFolderPathOne) - 1)
        End If
        If strFolderPathTwo.EndsWith("\") Then
            strFolderPathTwo = strFolderPathTwo.Substring(0, Len(strFolderPathTwo) - 1)
        End If

        ' After lowercasing, this is a plain string comparison, so different routes to the same
        ' folder, such as a mapped drive and a UNC path, do not match.
        Return strFolderPathOne = strFolderPathTwo

    End Function
    ''' <summary>
    ''' Checks a licensee name against a key. The name is split at its last space and all spaces are
    ''' dropped from both parts. The character codes of the lowercased first part plus the last
    ''' part, as typed, are summed. That sum is scaled and offset into a decimal check string. The
    ''' key passes when its first five characters match the first five digits and its characters 11
    ''' to 15 match the next five.
    ''' </summary>
    Public Function Register_LicenseCheck(ByVal Licensee As String, ByVal LicenseKey As String) As Boolean

        Dim intIndex As Integer
        Dim strFirstName As String
        Dim strLastName As String
        Dim strCheckFormula As String
        Dim lngCheckValue As Long
        Dim i As Integer
        Dim strCheckValue As String

        intIndex = Licensee.LastIndexOf(Space(1))
        ' A name with no space fails, so a single word can never be licensed.
        If intIndex = -1 Then Return False

        ' Example: "Jonathan Q Smith" splits at the space before "Smith", giving the first part
        ' "JonathanQ" and the last part "Smith".
        strFirstName = Trim$(Licensee.Substring(0, intIndex)).Replace(Space(1), String.Empty)
        strLastName = Trim$(Licensee.Substring(intIndex)).Replace(Space(1), String.Empty)
        ' The first part needs at least six characters once its spaces are removed. The last part
        ' has no minimum.
        If Len(strFirstName) < 6 Then Return False

        ' Only the first part is lowercased, so the check value depends on the case of the last
        ' name.
        strCheckFormula = strFirstName.ToLower & strLastName
        lngCheckValue = 0
        For i = 0 To strCheckFormula.Length - 1
            lngCheckValue += Asc(strCheckFormula.Substring(i, 1))
        Next

        lngCheckValue *= 1793
        ' The offset alone has ten digits, so for any non-negative sum strCheckValue has ten
        ' characters or more, as the Substring(5, 5) below requires.
        lngCheckValue += 3876235273

        strCheckValue = lngCheckValue.ToString()

        ' Characters 6 to 10 of the key are not compared, and anything after the 15th character is
        ' ignored.
        If Len(LicenseKey) < 15 Then Return False
        If LicenseKey.Substring(0, 5) = strCheckValue.Substring(0, 5) AndAlso LicenseKey.Substring(10, 5) = strCheckValue.Substring(5, 5) Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Reads the encrypted licensee and key from the machine-wide registry branch, or from the
    ''' per-user settings if that fails. AppInfo.Edition becomes Pro only if Register_LicenseCheck
    ''' accepts them. Otherwise the edition stays Free and both licensee fields are cleared.
    ''' </summary>
    Public Sub License_Load()

        Dim strSetting1 As String
        Dim strSetting2 As String
        Dim ex As Exception
        Dim intCount As Integer

        intCount = 0
        strSetting1 = ""
        strSetting2 = ""
        ' The loop runs at most twice. Case 0 tries LocalMachine and leaves through Exit Do on
        ' success. An exception there is logged silently, the loop switches to case 1 and repeats,
        ' and case 1 reads the per-user values with empty defaults.
        Do
            Select Case intCount
                Case 0
                    Try
                        Dim regSoftwareKeys, regProjectKeys, regAppKeys As RegistryKey
                        ' Only a missing key or a failed access reaches the Catch. A key that
                        ' exists but lacks these values leaves the settings as Nothing and skips
                        ' the per-user fallback.
                        regSoftwareKeys = My.Computer.Registry.LocalMachine.OpenSubKey("Software", False)
                        regProjectKeys = regSoftwareKeys.OpenSubKey("Melville", False)
                        regAppKeys = regProjectKeys.OpenSubKey("Bartleby", False)
                        strSetting1 = regAppKeys.GetValue("Scrivener")
                        strSetting2 = regAppKeys.GetValue("PreferNotTo")
                    Catch ex
                        Call Error_SilentAdd("Could not retrieve license information from system registry (LocalMachine)", 2, Err.Number, Err.Description)
                        intCount = 1 'Treat as if the LocalMachine keys did not exist; try reading from Local User
                        Continue Do
                    End Try
                Case Is = 1
                    strSetting1 = GetSetting("Melville", "Bartleby", "Scrivener", "")
                    strSetting2 = GetSetting("Melville", "Bartleby", "PreferNotTo", "")
            End Select
            Exit Do
        Loop

        'Write license information to AppInfo structure
        AppInfo.Edition = AppEditions.Free
        ' License_Save uses the same key number, so the two must change together or stored values
        ' become unreadable.
        AppInfo.Licensee.Licensee = SimpleCrypt.Decrypt(strSetting1, 836957235)
        AppInfo.Licensee.LicenseKey = SimpleCrypt.Decrypt(strSetting2, 836957235)
        If Register_LicenseCheck(AppInfo.Licensee.Licensee, AppInfo.Licensee.LicenseKey) = True Then
            'License check passed
            AppInfo.Edition = AppEditions.Pro
            ' A valid license stops the trial. Trial_SetSettings also returns early for the Pro
            ' edition without counting a start.
            AppInfo.TrialRunning.Running = False
        Else
            'License check failed
            AppInfo.Licensee.Licensee = ""
            AppInfo.Licensee.LicenseKey = ""
        End If

    End Sub
    ''' <summary>
    ''' Always writes the encrypted licensee and key to the per-user settings first, then tries the
    ''' machine-wide branch with write access. If that second write throws, the failure is only
    ''' logged. License_Load falls back to the per-user copy only when the machine-wide key is
    ''' absent or unreadable.
    ''' </summary>
    Public Sub License_Save()

        Dim strSetting1 As String
        Dim strSetting2 As String

        strSetting1 = SimpleCrypt.Encrypt(AppInfo.Licensee.Licensee, 836957235)
        strSetting2 = SimpleCrypt.Encrypt(AppInfo.Licensee.LicenseKey, 836957235)

        Call SaveSetting("Melville", "Bartleby", "Scrivener", strSetting1)
        Call SaveSetting("Melville", "Bartleby", "PreferNotTo", strSetting2)
        Try
            Dim regSoftwareKeys, regProjectKeys, regAppKeys As RegistryKey
            regSoftwareKeys = My.Computer.Registry.LocalMachine.OpenSubKey("Software", True)
            regProjectKeys = regSoftwareKeys.CreateSubKey("Melville")
            regAppKeys = regProjectKeys.CreateSubKey("Bartleby")
            regAppKeys.SetValue("Scrivener", strSetting1)
            regAppKeys.SetValue("PreferNotTo", strSetting2)
        Catch ex As Exception
            Call Error_SilentAdd("Could not save license information to system registry (LocalMachine)", 1, Err.Number, Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Appends one line with the message, the process ID, an error number and ErrDesc to
    ''' SilentErrorsMsg. Nothing is shown to the user here.
    ''' </summary>
    Public Sub Error_SilentAdd(ByVal strErrMessage As String, ByVal intProcessID As Integer, ByVal ErrNumber As Integer, ByVal ErrDesc As String)

        SilentErrorsMsg = SilentErrorsMsg & strErrMessage & "; Process ID: " & intProcessID & ", Error #" & Err.Number & ": " & ErrDesc & vbNewLine

    End Sub
    ''' <summary>
    ''' Gunzips a file into a new temporary file and returns its path. The source file is left in
    ''' place, and the temporary file is not deleted here, so the caller decides how long it lives.
    ''' </summary>
    Public Function File_GetDecompressedFilePath(ByVal strCompressedFilePath As String) As String

        Dim bytBuffer(4096) As Byte
        Dim intCount As Integer
        Dim strTempFilePath As String

        ' A source of three bytes or fewer, including an empty one, is not read. An empty
        ' temporary file is returned instead.
        If My.Computer.FileSystem.GetFileInfo(strCompressedFilePath).Length <= 3 Then
            File_GetDecompressedFilePath = My.Computer.FileSystem.GetTempFileName() 'No decompression needed, because the source file is empty
            Exit Function
        End If

        ' Using closes the streams on every path, the target first.
        Using objFileStream As New IO.FileStream(strCompressedFilePath, IO.FileMode.Open, IO.FileAccess.Read), _
              objDecompressingStream As New GZipStream(objFileStream, CompressionMode.Decompress, False)
            strTempFilePath = My.Computer.FileSystem.GetTempFileName()
            Using objTargetFileStream As New IO.FileStream(strTempFilePath, IO.FileMode.Create, IO.FileAccess.Write)

                ' Copies in 4096-byte chunks until Read returns 0 at the end of the decompressed
                ' data.
                Do
                    intCount = objDecompressingStream.Read(bytBuffer, 0, 4096)
                    If intCount = 0 Then Exit Do
                    objTargetFileStream.Write(bytBuffer, 0, intCount)
                Loop
            End Using
        End Using
        File_GetDecompressedFilePath = strTempFilePath

    End Function
    ''' <summary>
    ''' Gzips the source file into strTargetFilePath. FileMode.Create replaces any file already
    ''' there, and the source is only read.
    ''' </summary>
    Public Sub File_GetCompressedFilePath(ByVal strDecompressedFilePath As String, ByVal strTargetFilePath As String)

        Dim bytBuffer(4096) As Byte
        Dim intCount As Integer

        ' GZipStream writes its last block and the gzip trailer only when it is closed, so it must
        ' be closed before the target stream. Using closes in reverse order, the compressing stream
        ' first, and on every path. With leaveOpen False it also closes the target.
        Using objFileStream As New IO.FileStream(strDecompressedFilePath, IO.FileMode.Open, IO.FileAccess.Read), _
              objTargetFileStream As New IO.FileStream(strTargetFilePath, IO.FileMode.Create, IO.FileAccess.Write), _
              objCompressingStream As New GZipStream(objTargetFileStream, CompressionMode.Compress, False)

            ' The same chunked copy as in File_GetDecompressedFilePath, here in the compressing
            ' direction.
            Do
                intCount = objFileStream.Read(bytBuffer, 0, 4096)
                If intCount = 0 Then Exit Do
                objCompressingStream.Write(bytBuffer, 0, intCount)
            Loop
        End Using

    End Sub

    ''' <summary>
    ''' False, at each start: loads the kept trial state and counts this start and, once, this day.
    ''' True, when the user starts the trial: starts it if none was ever started. An expired trial
    ''' stays expired. The state is kept encrypted in the per-user settings.
    ''' </summary>
    Public Sub Trial_SetSettings(ByVal bolStartTrial As Boolean)

        Dim strRecord() As String
        Dim bolStarted As Boolean

        ' Record: started flag | program starts | used days (yyyyMMdd, comma separated)
        strRecord = SimpleCrypt.Decrypt(GetSetting("Melville", "Bartleby", "Loomis", ""), 836957235).Split("|"c)
        bolStarted = strRecord.Length = 3 AndAlso strRecord(0) = "1"
        With AppInfo.TrialRunning
            .AppStarts = 0
            .DaysUsed = New Date() {}
            If bolStarted Then
                ' Val reads the leading number of the starts field, so text that is not a number
                ' gives 0 starts.
                .AppStarts = CInt(Val(strRecord(1)))
                .DaysUsed = (From strDay In strRecord(2).Split(","c) Where strDay <> "" _
                             Select Date.ParseExact(strDay, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)).ToArray()
            End If

            ' A request to start the trial when one is already started returns before counting, so
            ' it adds neither a start nor a day.
            If bolStartTrial Then
                If bolStarted Then Return
                bolStarted = True
            ElseIf AppInfo.Edition = AppEditions.Pro Then
                .Running = False
                Return
            ElseIf Not bolStarted Then
                .Running = False
                .Expired = False
                .DaysRemaining = TrialDaysMax
                .StartsRemaining = TrialAppStartsMax
                Return
            End If

            ' The start that begins the trial counts as its first start.
            .AppStarts += 1
            ' Today and the parsed days are both at midnight, so IndexOf finds a day that was
            ' already counted. ReDim Preserve with the old length as the upper bound grows the
            ' array by one, for example from 3 entries to 4.
            If Array.IndexOf(.DaysUsed, Today) = -1 Then
                ReDim Preserve .DaysUsed(.DaysUsed.Length)
                .DaysUsed(.DaysUsed.Length - 1) = Today
            End If
            ' Example: with 21 days counted, DaysRemaining is 0 but Expired stays False, because
            ' 21 is not above 21. A 22nd day makes it True. Starts behave the same way at 50 and
            ' 51.
            .DaysRemaining = Math.Max(0, TrialDaysMax - .DaysUsed.Length)
            .StartsRemaining = Math.Max(0, TrialAppStartsMax - .AppStarts)
            ' The counts only grow and are saved on every call, so once Expired is True it stays
            ' True on later calls.
            .Expired = .DaysUsed.Length > TrialDaysMax Or .AppStarts > TrialAppStartsMax
            .Running = Not .Expired

            ' The record is rewritten in full, with "1" as the started flag, on every counting
            ' call, including the call that starts the trial.
            SaveSetting("Melville", "Bartleby", "Loomis", SimpleCrypt.Encrypt("1|" & .AppStarts & "|" & _
                String.Join(",", (From datDay In .DaysUsed Select datDay.ToString("yyyyMMdd")).ToArray()), 836957235))
        End With

    End Sub

End Module
