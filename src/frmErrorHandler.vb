''' <summary>
''' Shows an error report. OK continues the program; Quit, or closing the window while OK is
''' disabled, ends it after asking.
''' </summary>
Public Class frmErrorHandler

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        If MsgBox(LocString.ErrHandlerQuitRequest(AppInfo.LocalLang), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            frmMain.App_DoGarbageWork()
            End
        End If
    End Sub

    Private Sub frmErrorHandler_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not cmdOK.Enabled Then
            e.Cancel = True
            cmdQuit_Click(sender, e)
        End If
    End Sub

End Class
