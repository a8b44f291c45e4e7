Partial Public Class frmMain

#Region "Screen Keyboard"

    ''' <summary>
    ''' Closes the screen keyboard before a modal dialog and keeps its state in
    ''' Editor.ScreenKeyboard, so Editor_ScreenKeyboard_Reshow can bring it back afterwards.
    ''' </summary>
    Public Sub Editor_ScreenKeyboard_Close()
        If frmScreenKeyboard.Visible = True Then
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = frmScreenKeyboard.chkTransparency.Checked
            frmScreenKeyboard.Close()
        Else
            Editor.ScreenKeyboard.IsVisible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the keyboard again if Editor_ScreenKeyboard_Close found it open. The instance is new,
    ''' so location and transparency are set after Show().
    ''' </summary>
    Public Sub Editor_ScreenKeyboard_Reshow()
        If Editor.ScreenKeyboard.IsVisible = True Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
        End If
    End Sub

#End Region

End Class
