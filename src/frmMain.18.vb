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

End Class
