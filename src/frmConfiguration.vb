''' <summary>
''' First-run configuration: the user folder, tested with UserDir_Test before it is taken.
''' </summary>
Public Class frmConfiguration

    Private Sub frmConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnFinish.Text = LocString.Finish(AppInfo.LocalLang)
        ' A folder that was already set is offered again when the configuration reruns.
        If AppInfo.Paths.UserBaseDir <> "" Then
            txtUserDir.Text = AppInfo.Paths.UserBaseDir
        Else
            ' With no folder set, the default is UserDirName inside My Documents.
            txtUserDir.Text = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, UserDirName)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using dlgFolder As New FolderBrowserDialog
            dlgFolder.SelectedPath = txtUserDir.Text
            If dlgFolder.ShowDialog(Me) = DialogResult.OK Then txtUserDir.Text = dlgFolder.SelectedPath
        End Using
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        ' The folder is tested before anything is stored, so a refused folder changes no setting
        ' and the form stays open.
        If Not UserDir_Test(txtUserDir.Text) Then
            MsgBox(LocString.Error1019(AppInfo.LocalLang), MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Type 0 only when the text equals the default path exactly; any other folder, even one
        ' that leads to the same place, gives 1.
        AppInfo.Paths.UserBaseDirType = If(txtUserDir.Text = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, UserDirName), 0, 1)
        AppInfo.Paths.UserBaseDir = txtUserDir.Text
        ' App_Start runs this configuration again while FirstConfiguration is 0 or the folder
        ' fails UserDir_Test.
        AppInfo.FirstConfiguration = 1
        Me.Close()
    End Sub

End Class
