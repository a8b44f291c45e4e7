''' <summary>
''' About dialog that, on load, labels the product version with a resource string, opens the address
''' built from GeneralModule.AppInfo.URLs.HomeBelvaZa when the link label is clicked, and closes on
''' OK.
''' </summary>
Public Class frmAbout

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Close dialog
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display version number
        Me.lblVersion.Text = My.Resources.MessageStrings.App_Version & Space(1) & Application.ProductVersion

    End Sub

    Private Sub lblLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLink.Click
        Dim URL As String = "http://" & GeneralModule.AppInfo.URLs.HomeBelvaZa
        Try
            Process.Start(URL)
        Catch ex As Exception
            ' A launch failure is shown with the attempted address instead of propagating.
            Dim ErrorMsg As String = My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & URL
            MsgBox(ErrorMsg, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
