''' <summary>
''' Shows a picture in a window that closes from its toolbar close button or when the picture itself
''' is clicked.
''' </summary>
Public Class frmPictureViewer

    Private Sub tsbtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnClose.Click
        Me.Close()
    End Sub

    Private Sub picPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPicture.Click
        tsbtnClose_Click(sender, e)
    End Sub
End Class
