' Collects a table name in a modal dialog that returns OK only when the name is not blank, hiding
' rather than closing so the caller can still read its fields. It also manages the shared
' on-screen keyboard: reopening it on load if the editor records it as visible, closing it when
' this form closes, and pointing its input at the name box.
Option Explicit On

Public Class frmTableEdit

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An invalid entry leaves the dialog open without any message.
        If Entry_IsValid() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    Public Function Entry_IsValid() As Boolean
        'This function returns true if all fields on this form contain valid values.
        If Len(Trim(txtName.Text)) = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub numCols_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCols.ValueChanged
    End Sub

    Private Sub frmTableEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If txtName.CanFocus Then txtName.Focus()
    End Sub

    Private Sub frmTableEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the keyboard here stops it outliving the dialog it types into.
        If frmScreenKeyboard.Visible Then
            frmScreenKeyboard.Close()
        End If
    End Sub

    Private Sub frmTableEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check if keyboard is visible from the last time.
        If editor.ScreenKeyboard.IsVisible Then
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        If Not frmScreenKeyboard.Visible Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub


    Private Sub txtName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Enter
        ' Directs on-screen keystrokes to this name box.
        editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmTableEdittxtName
    End Sub

End Class
