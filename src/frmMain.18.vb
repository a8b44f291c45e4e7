Partial Public Class frmMain

    ''' <summary>
    ''' Called once by the splash screen's timer after the main window is shown. The order follows
    ''' what each step needs from the steps before it.
    ''' </summary>
    Public Sub App_Start()

        ReDim FileDialogSettings(5)
        AppInfo.Versions.AppVersion = 2
        AppInfo.Versions.FileVersion = 1
        AppInfo.Versions.TaskFileVersion = 1
        AppInfo.Paths.PathTemp = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.Temp, "GarroNia" & Process.GetCurrentProcess.Id)
        AppInfo.Paths.HelpLocalHome = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, HelpProvider.HelpNamespace)
        FolderPickerColorInactive = Color.FromArgb(75, 77, 160)
        FolderPicker1ColorInactive = FolderPickerColorInactive
        FolderPickerColorActive = Color.Orange
        OnlineArchive.FirstStart = True
        Editor_KillAllFiles()

        App_Settings_Load()
        App_URLs_Load()

        ' The first configuration runs when none was done or the user folder is no longer usable.
        If AppInfo.FirstConfiguration = 0 OrElse AppInfo.Paths.UserBaseDir = "" OrElse Not UserDir_Test(AppInfo.Paths.UserBaseDir) Then
            If My.Forms.frmSplash.Visible Then My.Forms.frmSplash.TopMost = False
            InitialConfiguration_Show()
        End If

        App_Paths_SetDerivatives()
        App_Create_Directories()
        App_Paths_Prepare()
        App_CharMaps_Load()
        App_Copy_GettingStartedFiles()
        App_FileDialogSettings_Load()
        App_GUIText_Load()
        Editor_FolderList_Fill()
        SystemFonts = (From fntFamily In New Drawing.Text.InstalledFontCollection().Families Select fntFamily.Name).ToArray()
        Editor_FontsList_Fill()
        Tasks_Load()
        Downloads_DownloadsFile_Open()
        Downloads_RefreshList()

        Register_GUI_Refresh()
        AutoSaveTimer.Enabled = My.Settings.intAutoSaveTime > 0

        AppInfo.Mode = AppModes.None
        App_ModeChange(AppModes.Welcome)

    End Sub

    ''' <summary>
    ''' Shows a status text; with bolLock the wait cursor shows while the work runs.
    ''' </summary>
    Public Sub App_StatusSet(ByVal bolLock As Boolean, ByVal strText As String)

        If bolLock Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If
        tslblStatus.Text = strText

        ' The work runs on the UI thread; Refresh paints the text now rather than after it.
        StatusStrip.Refresh()

    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The unfinished tasks that are due today or earlier, one row each; Tag is the task index.
    ''' </summary>
    Public Sub Welcome_RecentTasks_Refresh()

        Dim lviTask As ListViewItem

        lvWelcomeTasks.Items.Clear()
        For i As Integer = 0 To Tasks.Task.Length - 1
            With Tasks.Task(i)
                .DaysToGo = DateDiff(DateInterval.Day, Today, .TaskDate)
                If .RecType <> "" And Val(.Progress) <> TaskStatus.finished And .DaysToGo <= 0 Then
                    lviTask = lvWelcomeTasks.Items.Add(Format(.TaskDate, "Short Date"), If(.RecType = "e", 1, 2))
                    lviTask.Tag = i
                    lviTask.SubItems.Add(My.Computer.FileSystem.GetName(.FilePath))
                    If .Folder = -1 Then
                        lviTask.SubItems.Add("No Folder selected")
                    Else
                        lviTask.SubItems.Add(LocString.EditorFolderLabel(.Folder, AppInfo.LocalLang))
                    End If
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' The recent editor and study files on the welcome screen: Tag is the path; unused labels hide.
    ''' </summary>
    Public Sub Welcome_RecentFiles_Refresh()

        Dim lblEditorFiles() As Label = {lblEditorRecentFile0, lblEditorRecentFile1, lblEditorRecentFile2, lblEditorRecentFile3, lblEditorRecentFile4}
        Dim lblStudyFiles() As Label = {lblStudyRecentFile0, lblStudyRecentFile1, lblStudyRecentFile2, lblStudyRecentFile3, lblStudyRecentFile4}

        Welcome_RecentFiles_ToLabels(Settings.RecentFilesEditor, lblEditorFiles)
        Welcome_RecentFiles_ToLabels(Settings.RecentFilesStudy, lblStudyFiles)

    End Sub

    Private Sub Welcome_RecentFiles_ToLabels(ByVal strFiles() As String, ByVal lblFiles() As Label)

        Dim intLabel As Integer = 0

        ' The lists may hold empty slots; those are skipped.
        For Each strFile As String In strFiles
            If intLabel > lblFiles.Length - 1 Then Exit For
            If strFile <> "" Then
                lblFiles(intLabel).Text = Space(7) & My.Computer.FileSystem.GetName(strFile)
                lblFiles(intLabel).Tag = strFile
                lblFiles(intLabel).Visible = True
                intLabel += 1
            End If
        Next
        For intLabel = intLabel To lblFiles.Length - 1
            lblFiles(intLabel).Visible = False
        Next

    End Sub

    ''' <summary>
    ''' Online shows the news page; offline shows the label that offers to try again.
    ''' </summary>
    Public Sub Welcome_NewsBrowser_SetToMode(ByVal bolOnline As Boolean)

        webbrowsernews.Visible = bolOnline
        lblWebBrowserOffline.Visible = Not bolOnline
        If Not bolOnline Then lblWebBrowserOffline.Text = "Cannot connect to the internet. Check your internet connection and click here."
        Welcome.WebBrowserOffline = Not bolOnline

    End Sub

End Class
