''' <summary>
''' Licence-key entry: the licensee and key pass Register_LicenseCheck or are refused.
''' </summary>
Public Class frmRegister

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If Register_LicenseCheck(txtLicensee.Text, txtLicenseKey.Text) Then
            AppInfo.Licensee.Licensee = txtLicensee.Text
            AppInfo.Licensee.LicenseKey = txtLicenseKey.Text
            AppInfo.Edition = AppEditions.Pro
            AppInfo.TrialRunning.Running = False
            License_Save()
            frmMain.Register_GUI_Refresh()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' The dialog stays open so the entries can be corrected.
            MsgBox("The license key is not valid for this licensee. Please check the name and the key.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
