Partial Public Class frmMain

    ''' <summary>
    ''' Sets the web addresses (no scheme, the callers add "http://") from the settings. The archive,
    ''' news, help and support pages lie under the home address; Home is its host alone, as the
    ''' archive browser compares it with Url.Host.
    ''' </summary>
    Public Sub App_URLs_Load()

        With AppInfo.URLs
            .HomeBelvaZa = My.Settings.URLHome
            .Home = New Uri("http://" & My.Settings.URLHome).Host
            .OnlineArchiveHome = My.Settings.URLHome & "/archive"
            .NewsHome = My.Settings.URLHome & "/news/"
            .HelpOnlineHome = My.Settings.URLHome & "/help"
            .MailSupport = My.Settings.URLHome & "/support/"
            .Purchase = My.Settings.URLPurchase
        End With

    End Sub

    ''' <summary>
    ''' The downloaded files on the welcome screen, newest first; Tag is the download index.
    ''' </summary>
    Public Sub Welcome_RecentDownloads_Refresh()

        Dim lblDownloads() As Label = {lblRecentDownload0, lblRecentDownload1, lblRecentDownload2, lblRecentDownload3, lblRecentDownload4}
        Dim intLabel As Integer = 0

        For i As Integer = If(Downloads.Download Is Nothing, 0, Downloads.Download.Length) - 1 To 0 Step -1
            If intLabel > lblDownloads.Length - 1 Then Exit For
            With Downloads.Download(i)
                If Not .Removed And Not .Downloading Then
                    lblDownloads(intLabel).Text = Space(7) & .SuggestedFileName
                    lblDownloads(intLabel).Tag = i
                    lblDownloads(intLabel).Visible = True
                    intLabel += 1
                End If
            End With
        Next
        For intLabel = intLabel To lblDownloads.Length - 1
            lblDownloads(intLabel).Visible = False
        Next

    End Sub

    Private Sub lblRecentDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblRecentDownload0.Click, lblRecentDownload1.Click, lblRecentDownload2.Click, lblRecentDownload3.Click, lblRecentDownload4.Click
        Downloads_DownloadOpen(CInt(sender.Tag))
    End Sub

    Private Sub lblDownloadsGotoDownloads_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblDownloadsGotoDownloads.Click
        Manager_GotoDownloads()
    End Sub

    Private Sub webbrowsernews_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles webbrowsernews.DocumentCompleted
        ' A failed request ends in the browser's own error page (res: or about:) instead of the
        ' news address.
        Welcome_NewsBrowser_SetToMode(e.Url.Scheme = Uri.UriSchemeHttp)
    End Sub

    Private Sub lblWebBrowserOffline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblWebBrowserOffline.Click
        ' With news turned on, try again; turned off, the settings open on their news tab.
        If My.Settings.WelcomeShowNews Then
            Welcome_NewsBrowser_Refresh()
        Else
            With frmSettings
                .tbcTabs.SelectedIndex = 0
                .ShowDialog()
            End With
        End If
    End Sub

End Class
