''' <summary>
''' Fetches one download of the online archive into its entry's LocalFilePath without blocking the
''' window. Worker m serves Downloads.Download(m).
''' </summary>
Public Class DownloadClass

    Public intDownloadIndex As Integer
    Private WithEvents wcDownload As System.Net.WebClient

    Public Sub Downloads_Start(ByVal strURL As String)

        wcDownload = New System.Net.WebClient
        ' Started on the UI thread, so the events below come back on it. The file is written only
        ' when all of it has arrived, so a cancelled or failed download leaves none behind.
        wcDownload.DownloadDataAsync(New Uri(strURL))

    End Sub

    Public Sub Downloads_Cancel()

        wcDownload.CancelAsync()
        ' Dropping the client unhooks its events, so nothing late reaches the removed entry.
        wcDownload = Nothing

    End Sub

    Private Sub wcDownload_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles wcDownload.DownloadProgressChanged

        With Downloads.Download(intDownloadIndex)
            .Progress = e.ProgressPercentage
            .Controls.pbProgress.Value = e.ProgressPercentage
        End With

    End Sub

    Private Sub wcDownload_DownloadDataCompleted(ByVal sender As Object, ByVal e As System.Net.DownloadDataCompletedEventArgs) Handles wcDownload.DownloadDataCompleted

        With Downloads.Download(intDownloadIndex)
            .Downloading = False
            If e.Error Is Nothing Then
                My.Computer.FileSystem.WriteAllBytes(.LocalFilePath, e.Result, False)
                .Progress = 100
                .Controls.btnRemove.Text = "Remove"
                frmMain.Downloads_RefreshList()
            Else
                MsgBox(.SuggestedFileName & vbNewLine & .WebURL & vbNewLine & vbNewLine & e.Error.Message, MsgBoxStyle.Exclamation)
                frmMain.Downloads_RemoveDownload(intDownloadIndex)
            End If
        End With

    End Sub

End Class
