' Handles the main form's recent-file menus, the saving and loading of settings, switching between
' modes, and the status and setup routines for the study, editor and card-manager views. The click
' handlers find the clicked item in the mnuOpen or tsbtnOpen drop-down and pass its Tag to
' Editor_SelectAndOpenFile. The Add routines keep each Settings recent-file array newest-first and
' capped at twenty entries. App_Settings_Save joins those arrays with "?" and App_Settings_Load
' splits them back. App_ModeChange controls switching: it saves and closes the editor when leaving
' mode 3 or 4, hides every panel, shows the target panel, and then stores AppInfo.Mode and
' refreshes the toolbar.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' When the current mode is 0, 1 or 2, switches to study mode (4) first, then opens the file
    ''' named by the clicked item's Tag. Tag "open" shows the file chooser and Tag "separator" does
    ''' nothing. If the sender is not in either drop-down, strFileName stays empty and only the
    ''' FileExists branch is reached.
    ''' </summary>
    Public Sub Study_RecentFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strFileName As String = ""

        Select Case AppInfo.Mode
            Case 0, 1, 2
                App_ModeChange(4)
        End Select

        For intLoop = 0 To mnuOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(mnuOpen.DropDown.Items(intLoop)) Then
                strFileName = mnuOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        ' Items are compared by reference, so at most one of the two loops can match the sender.
        For intLoop = 0 To tsbtnOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(tsbtnOpen.DropDown.Items(intLoop)) Then
                strFileName = tsbtnOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        Select Case strFileName

            Case "open"
                Editor_SelectAndOpenFile("")

            Case "separator"

            Case Else
                If My.Computer.FileSystem.FileExists(strFileName) Then
                    Editor_SelectAndOpenFile(strFileName)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Does the same as Study_RecentFiles_Click, except that modes 0 to 2 switch to editor mode
    ''' (3).
    ''' </summary>
    Public Sub Editor_RecentFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strFileName As String = ""

        Select Case AppInfo.Mode
            Case 0, 1, 2
                App_ModeChange(3)
        End Select

        For intLoop = 0 To mnuOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(mnuOpen.DropDown.Items(intLoop)) Then
                strFileName = mnuOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        For intLoop = 0 To tsbtnOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(tsbtnOpen.DropDown.Items(intLoop)) Then
                strFileName = tsbtnOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        Select Case strFileName

            Case "open"
                Editor_SelectAndOpenFile("")
            Case "separator"

            Case Else
                If My.Computer.FileSystem.FileExists(strFileName) Then
                    Editor_SelectAndOpenFile(strFileName)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Finds the clicked item before changing mode, and then switches to editor mode only from
    ''' modes 0 to 2. From modes 3, 4 or 5 the file opens without any mode change.
    ''' </summary>
    Public Sub AllModes_RecentFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strFileName As String = ""

        For intLoop = 0 To mnuOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(mnuOpen.DropDown.Items(intLoop)) Then
                strFileName = mnuOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        For intLoop = 0 To tsbtnOpen.DropDown.Items.Count - 1 Step 1
            If sender.Equals(tsbtnOpen.DropDown.Items(intLoop)) Then
                strFileName = tsbtnOpen.DropDown.Items(intLoop).Tag
                Exit For
            End If
        Next

        Select Case AppInfo.Mode
            Case 0, 1, 2
                App_ModeChange(3)

        End Select

        Select Case strFileName

            Case "open"
                Editor_SelectAndOpenFile("")

            Case "separator"

            Case Else
                If My.Computer.FileSystem.FileExists(strFileName) Then
                    Editor_SelectAndOpenFile(strFileName)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Keeps RecentFilesAll newest-first with at most twenty slots. The ReDim to index Min(Length,
    ''' 19) grows a list of n&lt;20 entries by one empty slot, and keeps or truncates a longer list
    ''' to twenty.
    ''' </summary>
    Public Sub AllModes_RecentFiles_Add(ByVal strFileName As String)

        Dim intFileIndex As Integer = Math.Min(Settings.RecentFilesAll.Length, 19)

        If intFileIndex = -1 Then
            ReDim Settings.RecentFilesAll(0)
        Else
            ReDim Preserve Settings.RecentFilesAll(intFileIndex)
        End If

        ' Compares case-insensitively. The loop does not stop at the first match, so the last
        ' matching slot wins. If there is no match, intFileIndex stays at the last slot, and the
        ' shift below drops whatever is there.
        For intLoop = 0 To Settings.RecentFilesAll.Length - 1 Step 1
            If LCase(Settings.RecentFilesAll(intLoop)) = LCase(strFileName) Then
                intFileIndex = intLoop
            End If
        Next

        ' Shifts slots 0 to intFileIndex-1 down by one, overwriting the old duplicate or the last
        ' slot. Example: [A,B,C] plus B becomes [A,B,C,empty]; B is found at 1, slot 1 takes A,
        ' and slot 0 takes B, giving [B,A,C,empty].
        For intLoop = intFileIndex To 1 Step -1
            Settings.RecentFilesAll(intLoop) = Settings.RecentFilesAll(intLoop - 1)
        Next

        Settings.RecentFilesAll(0) = strFileName

    End Sub

    ''' <summary>
    ''' Adds only existing files whose lower-cased path does not contain the download directory
    ''' anywhere, so files in its subfolders are excluded too. It then records the file in the
    ''' combined list and rebuilds the editor menus.
    ''' </summary>
    Public Sub Editor_RecentFiles_Add(ByVal strFileName As String)

        Dim intFileIndex As Integer = Math.Min(Settings.RecentFilesEditor.Length, 19)

        ' Or does not short-circuit, so both tests always run, even when the file is missing.
        If Not My.Computer.FileSystem.FileExists(strFileName) Or strFileName.ToLower.Contains(AppInfo.Paths.DownloadDir.ToLower) Then
            Exit Sub
        End If

        If intFileIndex = -1 Then
            ReDim Settings.RecentFilesEditor(0)
        Else
            ReDim Preserve Settings.RecentFilesEditor(intFileIndex)
        End If

        For intLoop = 0 To Settings.RecentFilesEditor.Length - 1 Step 1
            If LCase(Settings.RecentFilesEditor(intLoop)) = LCase(strFileName) Then
                intFileIndex = intLoop
            End If
        Next

        For intLoop = intFileIndex To 1 Step -1
            Settings.RecentFilesEditor(intLoop) = Settings.RecentFilesEditor(intLoop - 1)
        Next

        Settings.RecentFilesEditor(0) = strFileName

        AllModes_RecentFiles_Add(strFileName)

        Editor_Load_RecentFilesToMenus()

    End Sub

    ''' <summary>
    ''' Same list handling as the editor version. Here the download exclusion compares the file's
    ''' parent folder through Folders_AreIdentical rather than by substring, so only files directly
    ''' in that folder are rejected.
    ''' </summary>
    Public Sub Study_RecentFiles_Add(ByVal strFileName As String)

        Dim intFileIndex As Integer = Math.Min(Settings.RecentFilesStudy.Length, 19)

        If My.Computer.FileSystem.FileExists(strFileName) = False Then Exit Sub

        If Folders_AreIdentical(AppInfo.Paths.DownloadDir, My.Computer.FileSystem.GetParentPath(strFileName)) Then
            Exit Sub
        End If

        If intFileIndex = -1 Then
            ReDim Settings.RecentFilesStudy(0)
        Else
            ReDim Preserve Settings.RecentFilesStudy(intFileIndex)
        End If

        For intLoop = 0 To Settings.RecentFilesStudy.Length - 1 Step 1
            If LCase(Settings.RecentFilesStudy(intLoop)) = LCase(strFileName) Then
                intFileIndex = intLoop
            End If
        Next

        For intLoop = intFileIndex To 1 Step -1
            Settings.RecentFilesStudy(intLoop) = Settings.RecentFilesStudy(intLoop - 1)
        Next

        Settings.RecentFilesStudy(0) = strFileName

        AllModes_RecentFiles_Add(strFileName)

        ' Rebuilds the study menus only after both the study and combined lists are updated.
        Study_Load_RecentFilesToMenus()

    End Sub

    ''' <summary>
    ''' Shows the configuration form modally, with this form as owner.
    ''' </summary>
    Public Sub InitialConfiguration_Show()

        frmConfiguration.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Fills cmbFolder with the ten localized folder labels for indexes 0 to 9, so the combo index
    ''' equals the folder index.
    ''' </summary>
    Public Sub Editor_FolderList_Fill()

        Dim intFolderNo As Integer

        With cmbFolder

            .Items.Clear()

            For intFolderNo = 0 To 9 Step 1
                .Items.Add(LocString.EditorFolderLabel(intFolderNo, AppInfo.LocalLang))
            Next

        End With

    End Sub

    ''' <summary>
    ''' Lists an installed font family only if its name is also in SystemFonts. Names in SystemFonts
    ''' that are not installed never appear. Sizes 8 to 40 are added as 33 strings.
    ''' </summary>
    Public Sub Editor_FontsList_Fill()

        Dim intLoop As Integer
        Dim fntTemp As FontFamily

        tscmbFont.Items.Clear()

        For Each fntTemp In New System.Drawing.Text.InstalledFontCollection().Families
            If Array.IndexOf(SystemFonts, fntTemp.Name.ToString) <> -1 Then
                tscmbFont.Items.Add(fntTemp.Name.ToString)
            End If
        Next fntTemp

        tscmbFontSize.Items.Clear()

        For intLoop = 8 To 40 Step 1
            tscmbFontSize.Items.Add(intLoop.ToString)
        Next

    End Sub

    ''' <summary>
    ''' Builds a new comparer for the given column on every call and sorts lvTags with it.
    ''' </summary>
    Public Sub lvTags_Sort(ByVal intColIndex As Integer)

        Dim wlrListComparer As ListViewItemComparer

        wlrListComparer = New ListViewItemComparer(intColIndex)
        lvTags.ListViewItemSorter = wlrListComparer
        lvTags.Sort()

    End Sub

    ''' <summary>
    ''' Reads persisted settings into AppInfo and Settings. The Char named strRevPolQuestMarks holds
    ''' the comma that splits the revision policy, and strRevPolSeparators holds the question mark
    ''' that splits the recent-file lists. These match the separators App_Settings_Save joins with.
    ''' </summary>
    Public Sub App_Settings_Load()

        Dim strRevPolDates() As String
        Dim strRevPolSeparators As Char = "?"c
        Dim strRevPolQuestMarks As Char = ","c
        Dim intLoop As Integer

        SplashStatus_Set("Loading Program Settings...")

        'Revision Policy
        strRevPolDates = My.Settings.RevisionPolicy.Split(strRevPolQuestMarks)
        ' Copies exactly ten values. A stored policy with fewer than ten comma-separated parts
        ' raises an index error, and any parts beyond ten are ignored.
        ReDim Settings.RevisionPolicy(9)
        For intLoop = 0 To 9 Step 1
            Settings.RevisionPolicy(intLoop) = strRevPolDates(intLoop)
        Next intLoop

        AppInfo.FirstConfiguration = My.Settings.AppInitialConfig

        AppInfo.Paths.UserBaseDir = My.Settings.AppUserBaseDir
        AppInfo.Paths.UserBaseDirType = My.Settings.AppUserBaseType

        ' The derived folders are set only when a base directory is stored. Each ends with a
        ' backslash, for example base\downloads\.
        If My.Settings.AppUserBaseDir <> "" Then AppInfo.Paths.DownloadDir = My.Computer.FileSystem.CombinePath(My.Settings.AppUserBaseDir, "downloads") & "\"
        If My.Settings.AppUserBaseDir <> "" Then AppInfo.Paths.TemplateDir = My.Computer.FileSystem.CombinePath(My.Settings.AppUserBaseDir, "templates") & "\"
        If My.Settings.AppUserBaseDir <> "" Then AppInfo.Paths.CharMapDir = My.Computer.FileSystem.CombinePath(My.Settings.AppUserBaseDir, "charmaps") & "\"

        ' DownloadsFile depends on DownloadDir, so it must come after the path assignments above.
        If AppInfo.Paths.DownloadDir Is Nothing = False Then
            AppInfo.Paths.DownloadsFile = My.Computer.FileSystem.CombinePath(AppInfo.Paths.DownloadDir, "downloads.lst")
        End If

        ' String.Split always returns at least one element, so an empty stored list loads as a
        ' single empty entry.
        Settings.RecentFilesEditor = My.Settings.RecentFilesEditor.Split(strRevPolSeparators)
        Settings.RecentFilesAll = My.Settings.RecentFilesAll.Split(strRevPolSeparators)
        Settings.RecentFilesStudy = My.Settings.RecentFilesStudy.Split(strRevPolSeparators)

    End Sub

    Public Sub App_Settings_AssignPaths()

    End Sub

    ''' <summary>
    ''' Writes back the same values App_Settings_Load reads, with the same separators. The status
    ''' text is set for the duration and cleared at the end.
    ''' </summary>
    Public Sub App_Settings_Save()

        Dim strRevPolDates(9) As String
        Dim intLoop As Integer

        App_StatusSet(False, LocString.AppSavingProgramSettings(AppInfo.LocalLang))

        My.Settings.AppInitialConfig = AppInfo.FirstConfiguration
        My.Settings.AppUserBaseType = AppInfo.Paths.UserBaseDirType
        My.Settings.AppUserBaseDir = AppInfo.Paths.UserBaseDir

        My.Settings.RecentFilesEditor = Join(Settings.RecentFilesEditor, "?")
        My.Settings.RecentFilesStudy = Join(Settings.RecentFilesStudy, "?")
        My.Settings.RecentFilesAll = Join(Settings.RecentFilesAll, "?")

        ' Settings.RevisionPolicy needs at least ten entries here, as App_Settings_Load guarantees
        ' by its ReDim to index 9.
        For intLoop = 0 To 9 Step 1
            strRevPolDates(intLoop) = Settings.RevisionPolicy(intLoop).ToString
        Next intLoop

        My.Settings.RevisionPolicy = Join(strRevPolDates, ",")

        App_StatusSet(False, "")

    End Sub

    Public Sub App_GUIText_Load()

        SplashStatus_Set("Loading GUI Text...")
        ' Caches the localized placeholder text for the keyword field in the current language.
        GUIText.KeywordHere = LocString.EditorEnterKeyword(AppInfo.LocalLang)

    End Sub

    ''' <summary>
    ''' Mode numbers, per the case comments: 0 Welcome, 1 Tasks, 2 Card Manager, 3 Editor, 4 Study,
    ''' 5 Online Archive, 10 quitting. The work runs in order: leave the current mode, hide
    ''' everything, prepare the target, then record the mode.
    ''' </summary>
    Public Sub App_ModeChange(ByVal ToMode As Integer, Optional ByVal bolForceStudyRefresh As Boolean = False)

        ' Switching to the current mode does nothing, except that study mode is rebuilt when
        ' bolForceStudyRefresh is True. Example: Mode 4, ToMode 4, force True, so the exit is
        ' skipped.
        If ToMode = AppInfo.Mode And Not (bolForceStudyRefresh And ToMode = 4) Then
            Exit Sub
        End If

        ' Callers read CanceledClosing after the call to learn whether saving was declined and the
        ' mode stayed unchanged.
        AppInfo.CanceledClosing = False

        Select Case AppInfo.Mode

            Case 3 'Editor mode

                ' Stores the visible card side into its file before saving, so unsaved typing is
                ' included.
                Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
                Editor_SearchWindow_Close()

                ' On cancel, returns before any panel changes, so the editor stays fully visible
                ' in mode 3.
                If Not Editor_SaveAll() Then
                    AppInfo.CanceledClosing = True
                    Exit Sub
                End If

                If frmScreenKeyboard.Visible Then
                    Editor.ScreenKeyboard.IsVisible = False
                    frmScreenKeyboard.Close()
                End If

            Case 4 'Study mode

                ' A forced study refresh skips saving. Otherwise a save is needed only when the
                ' first file slot holds a loaded file.
                If (Not bolForceStudyRefresh) And (Editor.Files.Length > 0) Then
                    If Editor.Files(0).Initialized Then
                        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
                        Editor_SearchWindow_Close()

                        ' ForceSave is passed as True, and a refusal blocks the switch, with a
                        ' message, until the file is saved.
                        If Not Editor_SaveAll(True) Then
                            MsgBox(My.Resources.MessageStrings.App_Study_CannotProceedUntilSaved, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal)
                            AppInfo.CanceledClosing = True
                            Exit Sub
                        End If

                    End If
                End If

        End Select

        'Hide all panels
        pnlTasks.Visible = False
        pnlManage.Visible = False
        pnlEdit.Visible = False
        pnlStudy.Visible = False
        pnlOnlineArchive.Visible = False
        pnlWelcome.Visible = False

        ' Unchecks every navigation label so that only the target's label ends up checked.
        lblWelcome.Checked = False
        lblSchedule.Checked = False
        lblManage.Checked = False
        lblEdit.Checked = False
        lblStudy.Checked = False
        lblOnlineArchive.Checked = False
        tslblAutoSaveTimer.Text = ""

        'Show and prepare the appropriate Sub-Mode
        Select Case ToMode

            Case 0 'Welcome

                Welcome_RefreshAll()
                pnlWelcome.Visible = True
                lblWelcome.Checked = True
                AllModes_Load_RecentFilesToMenus()
                Welcome_RecentTasks_Refresh()
                Welcome_StatusRefresh()

            Case 1 'Tasks

                pnlTasks.Visible = True
                lblSchedule.Checked = True
                ' Builds the task list only while Tasks.FirstLoad is True. Later visits keep the
                ' existing list.
                If Tasks.FirstLoad = True Then Tasks_ListRefresh()
                AllModes_Load_RecentFilesToMenus()
                Tasks_StatusRefresh()

            Case 2 'Card Manager

                pnlManage.Visible = True
                lblManage.Checked = True

                ' Manager_Prepare must run before the tree refresh, because the refresh ends by
                ' selecting Manager.RecentFolder, which Prepare sets.
                If Not Manager.Initialized Then
                    Manager_Prepare()
                    Manager_RefreshFolderTreeView()
                End If

                ' Restores the previously selected folder node if it differs from the current
                ' selection and one exists.
                If Not tvFolders.SelectedNode Is Manager.LastNodeSelected Then
                    If Not Manager.LastNodeSelected Is Nothing Then tvFolders.SelectedNode = Manager.LastNodeSelected
                End If

                AllModes_Load_RecentFilesToMenus()
                Manager_StatusRefresh()

            Case 3 'Editor

                Editor_PrepareEditMode()
                pnlEdit.Visible = True
                tcFileTabs.Visible = True
                pnlCloseButton.Visible = True
                gbTools.Visible = True
                PanelCard.Visible = True
                lblEdit.Checked = True
                ' Leaves one uninitialized file slot at index 0 before a new empty file is
                ' created.
                Editor_KillAllFiles()
                Editor_Load_RecentFilesToMenus()

                ' Mode is set here, ahead of the common assignment below, so
                ' Editor_CreateAndShowNewFile already runs with AppInfo.Mode equal to 3.
                AppInfo.Mode = ToMode
                Editor_CreateAndShowNewFile()

            Case 4 'Study mode

                Editor_PrepareStudyMode()
                pnlEdit.Visible = True
                lblStudy.Checked = True
                ' After this reset, Study_StatusRefresh reads Files(0), which exists but is not
                ' initialized.
                Editor_KillAllFiles()
                tcFileTabs.Visible = False
                pnlCloseButton.Visible = False
                gbTools.Visible = False
                PanelCard.Visible = False
                mnuFileClose.Enabled = False
                mnuCloseAll.Enabled = False
                Study_Load_RecentFilesToMenus()
                AppInfo.Mode = ToMode
                Study_StatusRefresh()

            Case 5 'Online Archive

                pnlOnlineArchive.Visible = True
                lblOnlineArchive.Checked = True

                ' Navigates only on the first visit. The flag is cleared first, so later visits
                ' keep whatever page the browser shows.
                If OnlineArchive.FirstStart Then

                    OnlineArchive.FirstStart = False
                    webbrowser.Navigate(New System.Uri("http://" & AppInfo.URLs.OnlineArchiveHome & "/"))

                End If

                AllModes_Load_RecentFilesToMenus()
                OnlineArchive_StatusRefresh()


            ' Quitting leaves every panel hidden, closes the on-screen keyboard and deletes the
            ' temporary folder.
            Case 10 'Quitting program now

                If frmScreenKeyboard.Visible Then
                    frmScreenKeyboard.Close()
                End If
                App_DoGarbageWork()

        End Select

        ' Stored for every target, including 10, and before the toolbar refresh so the refresh
        ' sees the new mode.
        AppInfo.Mode = ToMode
        App_ToolbarAndMenu_Refresh()

        Select Case ToMode

            Case 1

                ' Selects the first task and calls its selection handler directly with Nothing
                ' arguments, so the detail view fills without user input.
                If lvTasks.Items.Count > 0 Then
                    lvTasks.Items(0).Selected = True
                    lvTasks_SelectedIndexChanged(Nothing, Nothing)

                End If

        End Select

    End Sub

    Public Sub OnlineArchive_StatusRefresh()

        App_StatusSet(False, String.Empty)

    End Sub

    ''' <summary>
    ''' Deletes the temporary folder with all its contents. Any exception, such as a missing folder
    ''' or a locked file, is swallowed so that shutdown continues.
    ''' </summary>
    Public Sub App_DoGarbageWork()

        Try
            My.Computer.FileSystem.DeleteDirectory(AppInfo.Paths.PathTemp, DeleteDirectoryOption.DeleteAllContents)
        Catch Ex As Exception
        End Try

    End Sub

    Public Sub Welcome_RefreshAll()

        Welcome_NewsBrowser_Refresh()
        Welcome_RecentFiles_Refresh()
        Welcome_RecentDownloads_Refresh()
        ' Shows the trial offer only when the trial is neither running nor expired.
        lblProStartTrial.Visible = Not (AppInfo.TrialRunning.Running Or AppInfo.TrialRunning.Expired = True)

    End Sub

    Public Sub Welcome_NewsBrowser_Refresh()

        Dim strNewsAddress As String

        ' With news disabled, shows the offline notice and returns before any navigation.
        If My.Settings.WelcomeShowNews = False Then
            lblWebBrowserOffline.Text = My.Resources.MessageStrings.frmMain_NewsBrowser_Disabled
            lblWebBrowserOffline.Visible = True
            webbrowsernews.Visible = False
            Exit Sub
        End If

        Welcome_NewsBrowser_SetToMode(True)

        strNewsAddress = "http://" & AppInfo.URLs.NewsHome

        ' Stops any pending load before navigating to the news page again.
        webbrowsernews.Stop()
        webbrowsernews.Navigate(New System.Uri(strNewsAddress))


    End Sub

    Public Sub Manager_RefreshFolderTreeView()

        Dim tnFolders As TreeNode

        With tvFolders

            .Nodes.Clear()

            ' The root node uses the base folder's name as both key and text, with image index 0.
            ' It also becomes LastNodeSelected, so mode 2 always has a node to restore.
            tnFolders = .Nodes.Add(My.Computer.FileSystem.GetName(AppInfo.Paths.UserBaseDir), My.Computer.FileSystem.GetName(AppInfo.Paths.UserBaseDir), 0)
            Manager.LastNodeSelected = tnFolders

        End With

        App_StatusSet(True, "Analysing user folder...")
        ' Walks the whole base folder recursively with the busy status shown, then clears the
        ' status.
        Manager_AddSubDirsToTreeView(AppInfo.Paths.UserBaseDir, "BelvaZa 2.0", tnFolders)

        App_StatusSet(False, "")

        tnFolders.ExpandAll()
        ' The cleared tree has no selection; the current folder is selected again.
        Manager_SetNewRecentFolder(Manager.RecentFolder)

    End Sub

    ''' <summary>
    ''' Adds a node for each subdirectory, depth-first. The download, template and character-map
    ''' folders, and everything beneath them, are left out. This is checked at every level.
    ''' </summary>
    Public Sub Manager_AddSubDirsToTreeView(ByVal strFullPath As String, _
        ByVal strDirName As String, _
        ByVal tnTreeNode As TreeNode)

        Dim ColDirs As ObjectModel.ReadOnlyCollection(Of String)
        Dim intLoop As Integer
        Dim strDirLoopName As String
        Dim tnSubFolder As TreeNode

        ColDirs = My.Computer.FileSystem.GetDirectories(strFullPath)

        For intLoop = 0 To ColDirs.Count - 1 Step 1

            If Not (Folders_AreIdentical(ColDirs(intLoop), AppInfo.Paths.DownloadDir) Or _
                Folders_AreIdentical(ColDirs(intLoop), AppInfo.Paths.TemplateDir) Or _
                Folders_AreIdentical(ColDirs(intLoop), AppInfo.Paths.CharMapDir)) Then

                strDirLoopName = My.Computer.FileSystem.GetName(ColDirs(intLoop))
                tnSubFolder = tnTreeNode.Nodes.Add(strDirLoopName)
                ' Recurses with the new child node as the parent, so the tree mirrors the folder
                ' nesting.
                Manager_AddSubDirsToTreeView(My.Computer.FileSystem.CombinePath(strFullPath, ColDirs(intLoop)), ColDirs(intLoop), tnSubFolder)

            End If
        Next intLoop

    End Sub

    ''' <summary>
    ''' Sets Initialized, so App_ModeChange runs this only once. It starts two watchers: one for
    ''' *.spbox file-name changes in the current folder only, and one for any change across the
    ''' whole base folder tree.
    ''' </summary>
    Public Sub Manager_Prepare()

        Manager.RecentFolder = AppInfo.Paths.UserBaseDir

        Manager.Initialized = True

        With fsWatcherFiles

            .Path = Manager.RecentFolder
            .NotifyFilter = System.IO.NotifyFilters.FileName
            .Filter = "*.spbox"
            .IncludeSubdirectories = False
            .EnableRaisingEvents = True

        End With

        With fsWatcherFolders

            .Path = AppInfo.Paths.UserBaseDir
            .Filter = "*.*"
            .IncludeSubdirectories = True
            .EnableRaisingEvents = True

        End With


    End Sub

    ''' <summary>
    ''' Shows the file's total card count in the status bar and the current folder's number, size
    ''' and due count in the stats labels.
    ''' </summary>
    Public Sub Study_StatusRefresh()

        Dim strOutStatus As String
        Dim intFileIndex As Integer
        Dim intFolderIndex As Integer
        Dim intFolderCardsTotal As Integer
        Dim intDueCards As Integer

        intFileIndex = Editor.CurFileIndex
        ' FolderIndex is read before the FileInitialized check, so Files(CurFileIndex) must exist.
        ' Editor_KillAllFiles guarantees this by keeping slot 0.
        intFolderIndex = Editor.Files(intFileIndex).FolderIndex

        If Not Editor.FileInitialized Then
            strOutStatus = ""
        Else
            'Line 1
            intFolderCardsTotal = Editor.Files(intFileIndex).Cards.Length
            strOutStatus = intFolderCardsTotal.ToString & Space(1) & LocString.CardsTotal(AppInfo.LocalLang)

            ' intFolderCardsTotal is reused for the folder's own card count, taken as 0 when the
            ' folder has no CardPointer array.
            intFolderCardsTotal = If(Editor.Files(intFileIndex).Folders(intFolderIndex).CardPointer Is Nothing, 0, Editor.Files(intFileIndex).Folders(intFolderIndex).CardPointer.Length)
            intDueCards = Study_GetDueCardsTotalInFolder(intFileIndex, intFolderIndex)

            'Line 2
            lblFolderStatsFolderNo.Text = My.Resources.MessageStrings.frmMain_Study_FolderNo & Space(1) & (intFolderIndex + 1).ToString
            lblFolderStatsFolderTotal.Text = intFolderCardsTotal.ToString & Space(1) & My.Resources.MessageStrings.frmMain_Study_FolderCount
            lblFolderStatsDueTotal.Text = intDueCards.ToString & Space(1) & My.Resources.MessageStrings.frmMain_Study_FolderDueCount

            ' The due label is hidden when nothing is due. When no file is initialized, only the
            ' status text is cleared, and these labels keep their previous text.
            lblFolderStatsDueTotal.Visible = intDueCards > 0

        End If

        App_StatusSet(False, strOutStatus)

    End Sub

    ''' <summary>
    ''' Counts the folder's cards marked IsDueToday, looking each one up through its CardPointer
    ''' index into Cards. Example: pointers {4,7,9} with cards 4 and 9 due returns 2.
    ''' </summary>
    Public Function Study_GetDueCardsTotalInFolder(ByVal intFileIndex As Integer, ByVal intFolderNo As Integer) As Integer

        Dim intDueCardsNo As Integer = 0
        Dim intCardIndex As Integer
        Dim intLoop As Integer

        If Editor.Files(intFileIndex).Folders(intFolderNo).CardPointer Is Nothing Then
            Return 0
        End If

        For intLoop = 0 To Editor.Files(intFileIndex).Folders(intFolderNo).CardPointer.Length - 1 Step 1
            intCardIndex = Editor.Files(intFileIndex).Folders(intFolderNo).CardPointer(intLoop)

            If Editor.Files(intFileIndex).Cards(intCardIndex).IsDueToday Then
                intDueCardsNo += 1
            End If
        Next intLoop


        Return intDueCardsNo

    End Function

    ''' <summary>
    ''' Shows the current file's card count, or clears the status when no file is initialized.
    ''' </summary>
    Public Sub Editor_StatusRefresh()

        Dim strOutStatus As String
        Dim intFileIndex As Integer
        Dim intCardTotal As Integer

        If Not Editor.FileInitialized Then
            strOutStatus = ""
        Else
            intFileIndex = Editor.CurFileIndex
            intCardTotal = Editor.Files(intFileIndex).Cards.Length
            strOutStatus = intCardTotal.ToString & Space(1) & LocString.CardsTotal(AppInfo.LocalLang)

        End If

        App_StatusSet(False, strOutStatus)

    End Sub

    ''' <summary>
    ''' Shows the editing toolbars, hides the study controls and marks no file as loaded.
    ''' Editor_PrepareStudyMode is its mirror image.
    ''' </summary>
    Public Sub Editor_PrepareEditMode()

        tsFormatMain.Visible = True
        tsFormatSub.Visible = True
        tsFormatSub2.Visible = True
        tsToolsMain2.Visible = True
        tsToolsMain3.Visible = True
        tsToolsMain4.Visible = False
        pnlCardBox.Visible = False
        pnlFolderStats.Visible = False
        Editor.FileInitialized = False
        lblFileLoad.Visible = False

    End Sub

    Public Sub Editor_PrepareStudyMode()

        tsFormatMain.Visible = False
        tsFormatSub.Visible = False
        tsFormatSub2.Visible = False
        tsToolsMain2.Visible = False
        tsToolsMain3.Visible = False
        tsToolsMain4.Visible = True
        pnlCardBox.Visible = True
        pnlFolderStats.Visible = True
        Editor.FileInitialized = False
        lblFileLoad.Visible = True

    End Sub

    ''' <summary>
    ''' Makes each file current in turn and shows its card, so the save prompt refers to the visible
    ''' file. Returns True only if every file is either unchanged or saved. CurFileIndex is left at
    ''' the last file.
    ''' </summary>
    Function Editor_SaveAll(Optional ByVal ForceSave As Boolean = False) As Boolean

        Dim intLoop As Integer

        For intLoop = 0 To Editor.Files.Length - 1 Step 1
            Editor.CurFileIndex = intLoop
            Editor_ViewCard(Editor.Files(intLoop).CardIndex, Editor.Files(intLoop).CardSide)
            If Editor.Files(intLoop).ChangedSinceLastSaving Then
                ' Cleared before each prompt, so a cancel from an earlier file cannot carry over.
                FileDialogSettings(1).Cancelled = False
                Select Case Editor_MsgBox_SaveChanges(ForceSave)
                    Case 0
                    Case 1
                    Case 2
                        ' Prompt result 2 leaves the function with the Boolean default, False,
                        ' which callers treat as a refusal.
                        Exit Function
                End Select
                If FileDialogSettings(1).Cancelled Then
                    Editor_SaveAll = False
                    Exit Function
                End If
            End If
        Next intLoop

        Return True

    End Function

    ''' <summary>
    ''' Shrinks Files to one uninitialized slot and points CurFileIndex at it, so code that indexes
    ''' Files(CurFileIndex) stays in range. The tabs are then rebuilt to match.
    ''' </summary>
    Sub Editor_KillAllFiles()

        ReDim Editor.Files(0)
        Editor.Files(0).Initialized = False
        Editor.CurFileIndex = 0

        Editor_TabsRefresh()

    End Sub

End Class
