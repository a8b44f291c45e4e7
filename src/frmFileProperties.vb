Option Strict On

Public Class frmFileProperties

    ''' <summary>
    ''' Setting DialogResult before Close lets a caller that opened this form with ShowDialog read
    ''' OK as the outcome.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel mirrors OK, so the caller can tell the two outcomes apart.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmFileProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires each time the dialog opens but not when it is activated again, so focus
        ' starts on the title box and coming back from another window leaves it where it was.
        If Me.txtFileTitle.CanFocus = True Then Me.txtFileTitle.Focus()
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        ' This only acts while the keyboard form is hidden, so a repeat click neither re-shows nor
        ' moves a keyboard already on screen.
        If frmScreenKeyboard.Visible = False Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

    Private Sub frmFileProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The keyboard reopens with the dialog when the editor's state says it is visible.
        ' Show(Me) makes this dialog its owner, whereas the button click shows it without an
        ' owner.
        If GeneralModule.Editor.ScreenKeyboard.IsVisible = True Then
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

    Private Sub txtFileTitle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileTitle.Enter
        ' Each text box writes its own value to ScreenKeyboard.Focus on Enter, so that setting
        ' always names whichever of the three fields was entered last.
        GeneralModule.Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmFilePropertiestxtFileTitle
    End Sub

    Private Sub txtAuthor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthor.Enter
        GeneralModule.Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmFilePropertiestxtAuthor
    End Sub

    Private Sub txtDescription_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.Enter
        GeneralModule.Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmFilePropertiestxtDescription
    End Sub

End Class
