' Builds the Downloads tab and the file manager list of the main form. Download entries live in
' the Downloads.Download array. Each entry owns its own icon, two labels, progress bar and three
' buttons on pnlDownloads, and each button's Tag holds the entry's array index so that one shared
' click handler per button kind can find its entry. An entry is added in one of two ways: starting
' a new download, which also creates a matching DownloadWorkers slot, or reloading the saved
' downloads file. Downloads_RefreshList then lays out and shows the controls of every entry not
' flagged Removed. Manager_FileListRefresh separately fills lvFiles from the .spbox files in the
' recent folder.
Option Explicit On

Imports System.IO.Path
Imports System.IO.File
Imports GarroNia.GeneralModule

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Downloads"
    ''' <summary>
    ''' Lays out every download entry as one row of a vertical list. Entries flagged Removed are
    ''' skipped without disposing their controls, and the rows after them move up to close the gap.
    ''' It only positions and toggles controls that Downloads_AddDownload already created, so it
    ''' must run after any entry is added, removed or changes its Downloading state.
    ''' </summary>
    Sub Downloads_RefreshList()
        Dim intIconSize As Integer = 32
        Dim intImageMargin As Integer = 5
        Dim intRemovedItems As Integer = 0
        Dim i As Integer
        Dim intBeginAt As Integer = 0

        ' When the array is Nothing the upper bound becomes -2, so the loop body never runs and
        ' only the empty message is updated.
        For i = intBeginAt To If(Downloads.Download Is Nothing, -1, Downloads.Download.Length) - 1

            With Downloads
                If .Download(i).Removed Then
                    intRemovedItems += 1
                Else

                    'Set things up.
                    .Download(i).Controls.Icon.Size _
                    = New Size(intIconSize, intIconSize)
                    ' The row index is i minus the removed entries seen so far, and each row is
                    ' margin plus icon height (37 pixels) tall. For example, entry 3 with one
                    ' removed entry before it sits in row 2 at y = 5 + 2 * 37 = 79.
                    .Download(i).Controls.Icon.Location _
                    = New Point(intImageMargin, _
                                intImageMargin + (i - intRemovedItems) _
                                                 * (intImageMargin +
                    .Download(i).Controls.Icon.Size.Height))
                    ' Choose is 1-based, so the download type is shifted by one: type 0 shows
                    ' image 1 and type 1 shows image 0 of imglstDownloads32.
                    .Download(i).Controls.Icon.BackgroundImage = _
                    imglstDownloads32.Images( _
                    CInt(Choose( _
                    .Download(i).intDownloadType + 1, _
                    1, 0)))
                    .Download(i).Controls.Icon.BackgroundImageLayout = _
                    ImageLayout.Center
                    .Download(i).Controls.Icon.Visible = True
                    .Download(i).Controls.lblTitle.AutoSize = False
                    .Download(i).Controls.lblTitle.Size _
                    = New Size(400, 15)
                    ' The title starts one margin to the right of the icon, at x = 32 + 2 * 5 =
                    ' 42, and shares the icon's top edge.
                    .Download(i).Controls.lblTitle.Location =
                    New Point(.Download(i).Controls.Icon.Size.Width _
                              + (2 * intImageMargin), .Download(i).Controls.Icon.Location.Y)
                    .Download(i).Controls.lblTitle.Visible = True
                    .Download(i).Controls.lblDesc.AutoSize = False
                    .Download(i).Controls.lblDesc.Size = _
                    New Size(400, 15)
                    ' The description sits 2 pixels under the title. The progress bar below takes
                    ' exactly the same spot, and the Downloading flag shows one or the other,
                    ' never both.
                    .Download(i).Controls.lblDesc.Location = _
                    New Point(.Download(i).Controls.lblTitle.Location.X, _
                    .Download(i).Controls.lblTitle.Location.Y + .Download(i).Controls.lblTitle.Size.Height + 2)
                    .Download(i).Controls.lblDesc.Visible = _
                    Not .Download(i).Downloading

                    .Download(i).Controls.pbProgress.Size = _
                    New Size(400, 15)
                    .Download(i).Controls.pbProgress.Location = _
                    New Point(.Download(i).Controls.lblDesc.Location.X, _
                    .Download(i).Controls.lblDesc.Location.Y)
                    .Download(i).Controls.pbProgress.Value = .Download(i).Progress
                    .Download(i).Controls.pbProgress.Visible = _
                    .Download(i).Downloading
                    .Download(i).Controls.btnOpen.Size = _
                    New Size(75, 32)
                    ' The buttons start to the right of the 400-pixel title: Open at x = 3 * 5 +
                    ' 32 + 400 = 447, Save at 447 + 75 + 5 = 527, Remove at 607. They are all
                    ' aligned with the title's top.
                    .Download(i).Controls.btnOpen.Location = _
                    New Point(3 * intImageMargin _
                    + .Download(i).Controls.Icon.Size.Width _
                    + .Download(i).Controls.lblTitle.Size.Width, _
                    .Download(i).Controls.lblTitle.Location.Y)
                    .Download(i).Controls.btnOpen.Visible = _
                    Not .Download(i).Downloading
                    .Download(i).Controls.btnSave.Size = _
                    New Size(75, 32)
                    .Download(i).Controls.btnSave.Location = _
                    New Point(.Download(i).Controls.btnOpen.Location.X _
                    + .Download(i).Controls.btnOpen.Size.Width _
                    + intImageMargin, .Download(i).Controls.btnOpen.Location.Y)
                    ' Save is hidden while the entry is downloading and always hidden for type 1
                    ' entries, whose Open button is labelled Run.
                    .Download(i).Controls.btnSave.Visible = _
                    Not .Download(i).Downloading _
                    And Not (.Download(i).intDownloadType = 1)

                    .Download(i).Controls.btnRemove.Size = _
                    New Size(75, 32)
                    .Download(i).Controls.btnRemove.Location = _
                    New Point(.Download(i).Controls.btnSave.Location.X _
                    + .Download(i).Controls.btnSave.Size.Width _
                    + intImageMargin, .Download(i).Controls.btnSave.Location.Y)
                    .Download(i).Controls.btnRemove.Visible = True

                End If

            End With

        Next

        ' The message shows when there are no entries or when every entry is flagged Removed.
        With lblNoDownloadsAvailableMessage
            ' Entries flagged Removed do not count as present.
            .Visible = (Downloads.Download Is Nothing OrElse Downloads.Download.Length = intRemovedItems)
        End With

    End Sub
#End Region

#Region "Manage Files"
    ''' <summary>
    ''' Refills lvFiles with one row per .spbox file found directly in Manager.RecentFolder. Files
    ''' listed in Manager.LastFileCut are left out, and the row columns are name, card count, due
    ''' count, created, author, last edited, last studied and average folder.
    ''' </summary>
    Sub Manager_FileListRefresh()
        Dim j, i, k As Integer
        Dim dblAverage As Double
        Dim IconFileInfo As CardFileInfoStruct
        Dim ListItm As ListViewItem
        Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim blnResult As Boolean
        blnResult = False


        ' A missing folder leaves the list empty and skips the status bar and detail updates
        ' below.
        If Not My.Computer.FileSystem.DirectoryExists( _
        Manager.RecentFolder) Then
            'Folder has been deleted OR is formatted improperly.
            lvFiles.Items.Clear()
            Exit Sub
        End If

        files = My.Computer.FileSystem.GetFiles(Manager.RecentFolder,
        FileIO.SearchOption.SearchTopLevelOnly, "*.spbox")
        App_StatusSet(True, LocString.ManagerGatheringFileInfo(
        AppInfo.LocalLang))
        With lvFiles

            .Items.Clear()

            ' blnResult is reset for each file. It only becomes True when the path exactly matches
            ' a LastFileCut entry. The comparison is case-sensitive, so a match needs the same
            ' spelling and casing.
            For j = 0 To files.Count - 1
                blnResult = False
                If Not Manager.LastFileCut Is Nothing Then
                    If Manager.LastFileCut.Length > 0 Then
                        For k = 0 To Manager.LastFileCut.Length - 1
                            If files.Item(j) = Manager.LastFileCut(k) Then
                                blnResult = True
                                Exit For
                            End If
                        Next
                    End If
                End If

                If Not blnResult Then

                    'Get the FileInfo...
                    IconFileInfo = App_GetFileInfo(files.Item(j))
                    'Compute the average.
                    dblAverage = 0
                    ' The average is the card-weighted mean of the folder numbers 1 to 10. For
                    ' example, 3 cards in folder 1 and 1 card in folder 3 give (3 * 1 + 1 * 3) / 4
                    ' = 1.5.
                    For i = 0 To 9
                        dblAverage += IconFileInfo.CardsInFolder(i) * (i + 1) 'Cards in folder # * corresponding number
                    Next
                    ' The division is in Double, and the result is rounded to two decimals for
                    ' display.
                    dblAverage /= IconFileInfo.CardsCount
                    dblAverage = Math.Round(dblAverage, 2)

                    ListItm = .Items.Add(IconFileInfo.FileName)
                    ListItm.SubItems.Add(IconFileInfo.CardsCount)
                    ListItm.SubItems.Add(IconFileInfo.DueCardsCount)
                    ' DateNever marks a missing date. The created column shows "unknown" for it,
                    ' while the edited and studied columns show "never".
                    ListItm.SubItems.Add(IIf(
                    IconFileInfo.DateCreated = DateNever, "unknown",
                    IconFileInfo.DateCreated.ToShortDateString()))
                    ListItm.SubItems.Add(IconFileInfo.Author)
                    ListItm.SubItems.Add(IIf(IconFileInfo.DateLastEdited = DateNever,
                    "never", IconFileInfo.DateLastEdited.ToShortDateString()))
                    ListItm.SubItems.Add(IIf(
                    IconFileInfo.DateLastStudied = DateNever, "never",
                    IconFileInfo.DateLastStudied.ToShortDateString()))
                    ListItm.SubItems.Add(dblAverage.ToString)
                    ListItm.ImageIndex = 8
                Else
                    'This card was recently cut. Don't add it to the
                    'files view until it is formally cut.
                    blnResult = False
                End If

            Next

        End With

        ' The status total uses files.Count, so it includes any files skipped above as recently
        ' cut.
        Manager_LoadSelectedFileDetails(True)
        App_StatusSet(False, files.Count.ToString & Space(1) &
        LocString.ManagerFilesInTotal(AppInfo.LocalLang))

    End Sub

    ''' <summary>
    ''' Switches to manager mode first, then selects the Downloads tab inside it.
    ''' </summary>
    Private Sub Manager_GotoDownloads()
        App_ModeChange(AppModes.Manager, False)
        tbcManageFiles.SelectedIndex = TbcManageFilesTabs.Downloads
    End Sub

    ''' <summary>
    ''' Re-creates an entry for a file that is already on disk, with Downloading False and Progress
    ''' 100. No DownloadWorkers slot is added, no duplicate-URL check is made, and the list is not
    ''' refreshed; the caller refreshes once after adding all entries.
    ''' </summary>
    Private Sub Downloads_AddDownload(
    ByVal strWebURL As String,
    ByVal strSuggestedFileName As String,
    ByVal strLocalFilePath As String,
    ByVal strFileDesc As String,
    ByVal intDownloadType As Integer)

        ' The new entry goes at index m, the current length, so ReDim Preserve grows the array by
        ' exactly one and keeps the existing entries.
        Dim m As Integer = _
        If(Downloads.Download Is Nothing OrElse Downloads.Download.Length = 0, 0, _
        Downloads.Download.Length)

        'Adds a file that has been downloaded in previous sessions.

        ReDim Preserve Downloads.Download(0 To m)

        With Downloads.Download(m)
            .Downloading = False
            .Progress = 100 'It's downloaded... it's 100% done. Even if
            'it's not, it is now, else the GUI will not be created.
            .FileDesc = strFileDesc
            .intDownloadType = intDownloadType
            .LocalFilePath = strLocalFilePath
            .SuggestedFileName = strSuggestedFileName
            .WebURL = strWebURL
            .Removed = False

            'Create the GUI controls for them.
            .Controls.Icon = New PictureBox
            .Controls.Icon.Parent = pnlDownloads
            .Controls.lblTitle = New Label
            .Controls.lblTitle.Text = strSuggestedFileName
            .Controls.lblTitle.Parent = pnlDownloads
            .Controls.lblDesc = New Label
            .Controls.lblDesc.Text = strFileDesc
            .Controls.lblDesc.Parent = pnlDownloads
            .Controls.btnOpen = New Button
            .Controls.btnOpen.Parent = pnlDownloads
            ' Only types 0 and 1 get a caption and image for the Open button. Any other value
            ' leaves the button blank.
            Select Case intDownloadType
                Case 0
                    .Controls.btnOpen.Text = "Open"
                    .Controls.btnOpen.Image = imglstDownloads.Images(3)
                Case 1
                    .Controls.btnOpen.Text = "Run"
                    .Controls.btnOpen.Image = imglstDownloads.Images(5)
            End Select

            .Controls.btnOpen.TextImageRelation =
            TextImageRelation.ImageBeforeText
            ' The click handlers read this Tag back as the array index, so m must stay this
            ' entry's position in Downloads.Download.
            .Controls.btnOpen.Tag = m
            AddHandler .Controls.btnOpen.Click, AddressOf _
            btnDownloadsOpen_Click

            .Controls.btnSave = New Button
            .Controls.btnSave.Parent = pnlDownloads
            .Controls.btnSave.Text = "Save"
            .Controls.btnSave.Image = imglstDownloads.Images(1)
            .Controls.btnSave.TextImageRelation =
            TextImageRelation.ImageBeforeText
            .Controls.btnSave.Tag = m
            AddHandler .Controls.btnSave.Click, AddressOf _
            btnDownloadsSave_Click

            .Controls.btnRemove = New Button
            .Controls.btnRemove.Parent = pnlDownloads
            .Controls.btnRemove.Text = "Remove"
            .Controls.btnRemove.Image = imglstDownloads.Images(2)
            .Controls.btnRemove.TextImageRelation =
            TextImageRelation.ImageBeforeText
            .Controls.btnRemove.Tag = m
            AddHandler .Controls.btnRemove.Click, AddressOf _
            btnDownloadsRemove_Click

            .Controls.pbProgress = New ProgressBar
            .Controls.pbProgress.Maximum = 100
            .Controls.pbProgress.Minimum = 0
            .Controls.pbProgress.Value = 100
            .Controls.pbProgress.Parent = pnlDownloads
        End With

    End Sub
    ''' <summary>
    ''' Starts a new download, unless a non-removed entry already has the same URL. The URL
    ''' comparison ignores case. On a duplicate, the user is told and taken to the Downloads tab,
    ''' and nothing is added. Entries flagged Removed do not block re-downloading the same URL.
    ''' </summary>
    Private Sub Downloads_AddDownload( _
    ByVal strURL As String, ByVal strFileTitle As String, _
    ByVal intDownloadType As Integer)
        'Downloads_AddDownload resizes the Downloads array by 1 and looks for
        'the length of the array. It then creates a new downloader task
        'for that index, and misc controls into that index's array.

        Dim m As Integer
        Dim i As Integer
        If Downloads.Download Is Nothing Then
            m = 0
        Else
            m = IIf(Downloads.Download.Length = 0, 0, Downloads.Download.Length)
            For i = 0 To Downloads.Download.Length - 1
                If Downloads.Download(i).WebURL.ToLower = strURL.ToLower _
                And Not Downloads.Download(i).Removed Then
                    MsgBox(My.Resources.MessageStrings. _
                    frmMain_Downloads_DownloadAlreadyExists, _
                    MsgBoxStyle.Information)
                    Manager_GotoDownloads()
                    Exit Sub
                End If
            Next
        End If


        'Resize the Downloads array and the downloader task array.

        ReDim Preserve Downloads.Download(0 To m)
        ' DownloadWorkers is grown in step with Downloads.Download, so worker m always belongs to
        ' entry m.
        ReDim Preserve DownloadWorkers(0 To m)

        'Set all the properties.
        With Downloads.Download(m)
            .WebURL = strURL
            .Downloading = True
            .intDownloadType = intDownloadType
            .SuggestedFileName = strFileTitle
            .Removed = False
            ' The target file gets a random name in the download directory. Updates get a setup
            ' prefix and .exe; card files get a download prefix and .spbox. Other types leave
            ' LocalFilePath unset.
            Select Case intDownloadType
                Case 1 'Downloading updates
                    .LocalFilePath = _
                        My.Computer.FileSystem.CombinePath( _
                        AppInfo.Paths.DownloadDir, _
                        "setup" & FileName_GetRandomName() & _
                        ".exe")
                Case 0 'Downloading spbox file
                    .LocalFilePath = _
                    My.Computer.FileSystem.CombinePath( _
                    AppInfo.Paths.DownloadDir, _
                    "download" & _
                    FileName_GetRandomName() & _
                    ".spbox")
            End Select

            .Progress = 0

            'Create the GUI controls for them.
            .Controls.Icon = New PictureBox
            .Controls.Icon.Parent = pnlDownloads
            .Controls.lblTitle = New Label
            .Controls.lblTitle.Text = strFileTitle
            .Controls.lblTitle.Parent = pnlDownloads
            .Controls.lblDesc = New Label
            ' This text stays hidden while Downloading is True, because the refresh shows the
            ' progress bar in its place.
            .Controls.lblDesc.Text = "File downloaded."
            .Controls.lblDesc.Parent = pnlDownloads
            .Controls.btnOpen = New Button
            .Controls.btnOpen.Parent = pnlDownloads
            Select Case intDownloadType
                Case 0
                    .Controls.btnOpen.Text = "Open"
                    .Controls.btnOpen.Image = imglstDownloads.Images(3)
                Case 1
                    .Controls.btnOpen.Text = "Run"
                    .Controls.btnOpen.Image = imglstDownloads.Images(5)
            End Select

            .Controls.btnOpen.TextImageRelation =
            TextImageRelation.ImageBeforeText
            .Controls.btnOpen.Tag = m
            AddHandler .Controls.btnOpen.Click, AddressOf _
            btnDownloadsOpen_Click
            .Controls.btnSave = New Button
            .Controls.btnSave.Parent = pnlDownloads
            .Controls.btnSave.Text = "Save"
            .Controls.btnSave.Image = imglstDownloads.Images(1)
            .Controls.btnSave.TextImageRelation =
            TextImageRelation.ImageBeforeText
            .Controls.btnSave.Tag = m
            AddHandler .Controls.btnSave.Click, AddressOf _
            btnDownloadsSave_Click
            .Controls.btnRemove = New Button
            .Controls.btnRemove.Parent = pnlDownloads
            ' During a download, the Remove button is captioned Cancel but goes to the same
            ' btnDownloadsRemove_Click handler.
            .Controls.btnRemove.Text = "Cancel"
            .Controls.btnRemove.Image = imglstDownloads.Images(2)
            .Controls.btnRemove.TextImageRelation =
            TextImageRelation.ImageBeforeText
            .Controls.btnRemove.Tag = m
            AddHandler .Controls.btnRemove.Click, AddressOf _
            btnDownloadsRemove_Click
            .Controls.pbProgress = New ProgressBar
            .Controls.pbProgress.Maximum = 100
            .Controls.pbProgress.Minimum = 0
            .Controls.pbProgress.Value = 0
            .Controls.pbProgress.Parent = pnlDownloads
        End With


        ' The list is refreshed before the worker starts, so the new row's controls are already
        ' placed when progress begins.
        Downloads_RefreshList()

        DownloadWorkers(m) = New DownloadClass

        'Set the task's downloading index to m
        DownloadWorkers(m).intDownloadIndex = m

        'It's set. Start the darn thing!
        DownloadWorkers(m).Downloads_Start(strURL)

    End Sub

    ''' <summary>
    ''' Each button handler turns sender back into a Button and reads its Tag as the download index
    ''' set by Downloads_AddDownload.
    ''' </summary>
    Private Sub btnDownloadsSave_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs)
        Dim intIndex As Integer = -1
        Dim cmdSave As New Button
        cmdSave = sender
        intIndex = CInt(cmdSave.Tag)
        Downloads_SaveDownload(intIndex, "")

    End Sub

    Private Sub btnDownloadsOpen_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs)
        Dim intIndex As Integer = -1
        Dim cmd As New Button
        cmd = sender
        intIndex = CInt(cmd.Tag)
        Downloads_DownloadOpen(intIndex)

    End Sub

    ''' <summary>
    ''' Acts on the entry's download type. Type 1 asks to quit and run the installer, type 0 opens
    ''' the card file in the editor, and any other type does nothing.
    ''' </summary>
    Private Sub Downloads_DownloadOpen(ByVal intDownloadIndex As Integer)
        'Opens downloaded content based on it's specified download type.
        Dim s As String

        Select Case Downloads.Download(intDownloadIndex).intDownloadType
            'Installers
            Case 1
                If MsgBox(My.Resources.MessageStrings. _
                frmMain_General_QuitAndRunSetupRequest, MsgBoxStyle.OkCancel _
                Or MsgBoxStyle.Question) = MsgBoxResult.Ok Then

                    ' The setup path is stored on AppInfo before the exit call, so it is already
                    ' set when the program shuts down.
                    AppInfo.StartUpdateSetupPackage = Downloads. _
                    Download(intDownloadIndex).LocalFilePath
                    mnuExit_Click(Nothing, Nothing)
                End If
                'It quits, meaning the installer will execute upon quitting.
            Case 0
                'SPBOX
                s = CStr(Downloads.Download(intDownloadIndex). _
                LocalFilePath)
                ' This assumes that Editor_SelectAndOpenFile leaves Editor.CurFileIndex pointing
                ' at the file it just opened, because the next two steps change that file.
                App_ModeChange(AppModes.Editor, False)
                Editor_SelectAndOpenFile(s)
                ' Clearing TargetFilePath makes the next save ask for a new location instead of
                ' writing over the downloaded file.
                Editor.Files(Editor.CurFileIndex).TargetFilePath = ""
                'Drop the save path. If it's a file created from scratch,
                'set it to a new file.
                Editor_CardFile_ChangesMade(Editor.CurFileIndex)
            Case Else
                Exit Sub
        End Select

    End Sub
    Private Sub btnDownloadsRemove_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs)
        Dim intIndex As Integer = -1
        Dim cmd As New Button
        cmd = sender
        intIndex = CInt(cmd.Tag)
        Downloads_RemoveDownload(intIndex)
        ' The refresh runs after removal so the remaining rows move up to fill the freed row.
        Downloads_RefreshList()
    End Sub
    ''' <summary>
    ''' Reloads saved downloads from AppInfo.Paths.DownloadsFile with a line-by-line state machine.
    ''' State 0 expects the opening belvaza_downloads tag, state 1 expects a file tag or the closing
    ''' tag, and state 2 reads key=value lines until the closing file tag. A missing file exits
    ''' quietly. Any unexpected line jumps to err_BadFile, and entries already added before that
    ''' line stay in the array.
    ''' </summary>
    Sub Downloads_DownloadsFile_Open()
        Dim strCollectiveData, strLines() As String
        Dim i, intState As Integer
        Dim intDownloadType As Integer
        Dim strWebURL, strLocalFile, strLocalFileFull, strTitle As String
        intState = 0
        Dim intBeginAtLine As Integer = -1
        'Ensure that Line is -1 so that relative line numbers are triggered. 

        If Not My.Computer.FileSystem.FileExists( _
        AppInfo.Paths.DownloadsFile) Then Exit Sub
        Try
            strCollectiveData = _
            My.Computer.FileSystem.ReadAllText( _
            AppInfo.Paths.DownloadsFile)
        Catch ex As Exception
            ' A read failure is reported as error 1061, with the runtime error number and
            ' description. Nothing is added in that case.
            ErrorHandler(1061, Err.Number, Err.Description, True, _
            My.Resources.MessageStrings. _
            frmMain_Error_CannotLoadDownloadsFile, _
            "AppInfo.Paths.DownloadsFile = " & _
            AppInfo.Paths.DownloadsFile)
            Exit Sub
        End Try

        ' Lines are split on LF only, so each tag line must match the expected text exactly, with
        ' nothing after it.
        strLines = strCollectiveData.Split(CChar(vbLf))

        For i = 0 To strLines.Length - 1

            Select Case intState

                Case 0 'Flag not triggered. Look for the
                    '<belvaza_downloads> tag.
                    If strLines(i) = "<belvaza_downloads>" Then
                        intState = 1
                    Else
                        GoTo err_BadFile
                    End If


                Case 1 'Flag triggered. Look for a <file> tag
                    If strLines(i) = "<file>" Then
                        'Place a file's initializations.
                        strWebURL = ""
                        strLocalFile = ""
                        strTitle = ""
                        ' Per-file values are reset at each opening file tag, so a property
                        ' missing from one block does not inherit the previous block's value.
                        ' downloadtype defaults to 0.
                        intDownloadType = 0
                        intState = 2 'Indy. time.
                    ElseIf strLines(i) = "</belvaza_downloads>" Then
                        'End of file.
                        Exit For
                    Else
                        GoTo err_BadFile
                    End If

                Case 2 'Look for File properties.
                    If strLines(i).StartsWith("weburl=") Then
                        strWebURL = _
                        strLines(i).Replace("weburl=", "")
                    ElseIf strLines(i) _
                    .StartsWith("localfile=") Then
                        strLocalFile = _
                        strLines(i).Replace("localfile=", "")
                        ' The stored local file name is resolved against the download directory.
                        ' The entry is added only after the closing file tag is reached.
                        strLocalFileFull = _
                        My.Computer.FileSystem.CombinePath(AppInfo.Paths. _
                                                           DownloadDir,
                                                           strLocalFile)

                    ElseIf strLines(i) _
                    .StartsWith("filename=") Then
                        strTitle = _
                        strLines(i).Replace("filename=", "")

                    ElseIf strLines(i) _
                    .StartsWith("downloadtype=") Then
                        intDownloadType = CInt(strLines( _
                                               i).Replace("downloadtype=", ""))
                        'Practically the same way we read
                        'the web files index data file,
                        'less the <ext file properties.

                    ElseIf strLines(i) _
                    .StartsWith("</file>") Then
                        'Quit, we're at the end of a file.
                        If My.Computer.FileSystem.FileExists(strLocalFileFull) _
                        Then
                            ' An entry whose local file no longer exists is dropped silently, and
                            ' parsing goes on with the next block.
                            Downloads_AddDownload(strWebURL, strTitle,
                                                  strLocalFileFull,
                                                  "", intDownloadType)

                        End If
                        ' After each block, state 1 accepts another file block or the closing
                        ' belvaza_downloads tag.
                        intState = 1
                    Else
                        GoTo err_BadFile
                    End If
                Case 3
            End Select

        Next
        ' The list is refreshed once after all entries are added. It also runs if the file ends
        ' without the closing tag.
        Downloads_RefreshList()
        Exit Sub

err_BadFile:

        ' Format errors are reported as error 1062 and skip the refresh, so entries added before
        ' the bad line are not laid out here.
        ErrorHandler(1062, 0, "", True, _
        My.Resources.MessageStrings. _
        frmMain_Error_CannotLoadDownloadsFile, _
        "AppInfo.Paths.DownloadsFile = " & _
        AppInfo.Paths.DownloadsFile)
        Exit Sub
    End Sub

#End Region
End Class
