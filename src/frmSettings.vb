''' <summary>
''' Program settings: news on the Welcome screen (tab 0), the autosave reminder (tab 1) and the
''' revision policy (tab 2). The callers choose the tab before ShowDialog.
''' </summary>
Public Class frmSettings

    Private numRevisionPolicy() As NumericUpDown

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        numRevisionPolicy = New NumericUpDown() {numRevisionPolicy0, numRevisionPolicy1, numRevisionPolicy2, numRevisionPolicy3, numRevisionPolicy4, _
            numRevisionPolicy5, numRevisionPolicy6, numRevisionPolicy7, numRevisionPolicy8, numRevisionPolicy9}

        chkWelcomeShowNews.Checked = My.Settings.WelcomeShowNews
        numAutoSaveTime.Value = My.Settings.intAutoSaveTime
        For intLoop As Integer = 0 To 9
            numRevisionPolicy(intLoop).Value = Settings.RevisionPolicy(intLoop)
        Next

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        My.Settings.WelcomeShowNews = chkWelcomeShowNews.Checked
        My.Settings.intAutoSaveTime = CInt(numAutoSaveTime.Value)
        For intLoop As Integer = 0 To 9
            Settings.RevisionPolicy(intLoop) = CInt(numRevisionPolicy(intLoop).Value)
        Next
        ' App_Settings_Save writes the revision policy (and the rest of Settings) into My.Settings.
        frmMain.App_Settings_Save()

        ' The news panel and the autosave countdown follow the new values at once.
        frmMain.Welcome_NewsBrowser_Refresh()
        For intLoop As Integer = 0 To Editor.Files.Length - 1
            Editor.Files(intLoop).AutoSaveSeconds = My.Settings.intAutoSaveTime * 60
        Next
        frmMain.AutoSaveTimer.Enabled = My.Settings.intAutoSaveTime > 0

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
