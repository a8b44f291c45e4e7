''' <summary>
''' Advertises the paid edition. On load it picks the heading and body text by whether a trial is
''' running, and shows the start-trial link only when no trial is running or expired. The trial link
''' asks for confirmation before calling Trial_SetSettings(True) and closing. The order link opens
''' the purchase address with the system's default handler and reports any launch failure along with
''' the address. OK closes the dialog with an OK result.
''' </summary>
Public Class frmProAdvert
    '-----------------------------------------------------------------------------------
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Set before closing so that a caller using ShowDialog receives OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub lblLinkTrial_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkTrial.LinkClicked

        ' On No the dialog stays open; only Yes starts the trial and closes the form.
        If MsgBox(My.Resources.MessageStrings.frmFreeEditionLimitations_StartTrialRequest, MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
            Trial_SetSettings(True)
            Me.Close()
        End If

    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub frmProAdvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Or evaluates both flags, so the link is visible only when the trial is neither running
        ' nor expired.
        lblLinkTrial.Visible = Not (AppInfo.TrialRunning.Running Or AppInfo.TrialRunning.Expired)

        If AppInfo.TrialRunning.Running Then
            lblTitle.Text = "Your trial period of BelvaZa PROFESSIONAL expires soon!"
            lblText.Text = "After your trial period has expired, BelvaZa will run in FREE EDITION mode. Buy a license for PRO EDITION to unlock all of BelvaZa's features."

        Else
            lblTitle.Text = "You are Using the Free Edition of BelvaZa FlashCards!"
            lblText.Text = "BelvaZa is available in two editions: Free Edition and Professional Edition. The Free Edition can be used free of charge but is feature-limited. The Professional Edition offers the full range of features and requires you to purchase a license online."

        End If

    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub lblLinkOrderOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkOrderOnline.LinkClicked

        Dim l_StrURL As String = "http://" & AppInfo.URLs.Purchase

        Try
            Process.Start(l_StrURL)
        Catch ex As Exception
            ' Any launch failure is shown with the full address, so the user can open it by hand.
            Dim l_StrMessage As String = My.Resources.MessageStrings.General_Error_ProcessStart + Space(1) + l_StrURL
            MsgBox(l_StrMessage, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    '-----------------------------------------------------------------------------------


End Class
