''' <summary>
''' Name and comment of an audio file on a card, asked when one is added, recorded or renamed.
''' </summary>
Public Class frmAudioEdit

    Private Sub frmAudioEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Editor.ScreenKeyboard.IsVisible = True Then
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

    Private Sub frmAudioEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frmScreenKeyboard.Visible = True Then frmScreenKeyboard.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Name and comment follow the rule of audio file names; an invalid one keeps the dialog open.
        If frmMain.Editor_Audio_FileNameIsValid(txtName.Text) And frmMain.Editor_Audio_FileNameIsValid(txtComment.Text) Then
            Me.DialogResult = DialogResult.OK
        Else
            Call MsgBox(LocString.EditorInvalidFileNameOrComment(AppInfo.LocalLang), MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub txtName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Enter
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmAudioEdittxtName
    End Sub

    Private Sub txtComment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.Enter
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmAudioEdittxtComment
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        If frmScreenKeyboard.Visible = False Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

End Class
