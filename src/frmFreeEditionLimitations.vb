''' <summary>
''' A dialog describing free edition limits, offering a trial, an online order link and a pro
''' advert. On load it shows the trial offer only while no trial is running or expired, and closes
''' the search and screen keyboard forms if visible. Accepting the trial calls
''' Trial_SetSettings(True) and closes the dialog.
''' </summary>
Public Class frmFreeEditionLimitations

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    Private Sub frmFreeEditionLimitations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Offer trial if not already in trial and trial is not expired
        Me.lblTrial.Visible = Not (AppInfo.TrialRunning.Expired) And (Not AppInfo.TrialRunning.Running)
        ' Both labels use the same condition, so the trial text and its link show or hide
        ' together.
        Me.lblLinkTrial.Visible = Not (AppInfo.TrialRunning.Expired) And (Not AppInfo.TrialRunning.Running)

        'If any modeless forms are visible, close them down
        If frmSearchDocuments.Visible Then frmSearchDocuments.Close()
        If frmScreenKeyboard.Visible Then frmScreenKeyboard.Close()

    End Sub

    Private Sub lblLinkTrial_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkTrial.LinkClicked

        ' Only a Yes answer starts the trial; No leaves this form open.
        If MsgBox(My.Resources.MessageStrings.frmFreeEditionLimitations_StartTrialRequest, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Trial_SetSettings(True)
            Me.Close()
        End If

    End Sub

    Private Sub lblLinkOrderOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkOrderOnline.LinkClicked

        ' The scheme is prefixed here, so AppInfo.URLs.Purchase is expected to hold an address
        ' without one.
        Dim URL As String = "http://" & AppInfo.URLs.Purchase

        Try
            Diagnostics.Process.Start(URL)
        Catch ex As Exception
            Dim ErrMsg As String = My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & URL
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub lblLinkWhyGoPro_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkWhyGoPro.LinkClicked

        'Display advertising form
        frmProAdvert.ShowDialog()

        'If trial online, close limitations form to let user evaluate it right away
        If AppInfo.TrialRunning.Running Then Me.Close()

    End Sub

End Class
