Imports GarroNia

''' <summary>
''' Each test fires a card-file download at a StubServer, follows the entry in Downloads.Download,
''' then removes it and returns to Welcome so the next test starts from the same mode.
''' </summary>
Public Class DownloadsTests

    ''' <summary>Starts the program pointed at the stand-in server and makes the archive page's call.</summary>
    Private Function FireDownload(ByVal srvArchive As StubServer, ByVal strPath As String) As Integer
        ' App_URLs_Load is called only after URLHome holds the server's address, so the form reads
        ' that address and not the one it started with.
        Dim frmMainForm As frmMain = TestApp.Start()
        GarroNia.My.MySettings.Default.URLHome = srvArchive.Address
        frmMainForm.App_URLs_Load()
        frmMainForm.BrowserScript_FireDownload(BrowserScriptDownloadTypes.FlashCardsFile, "http://" & srvArchive.Address & strPath, "Demo deck")
        ' The new entry is taken to be the last element of Downloads.Download. With three earlier
        ' entries the array holds four, and the index returned is 3.
        Return Downloads.Download.Length - 1
    End Function

    <Fact>
    Public Sub ArchiveCardFileDownloadsIntoDownloadsFolder()
        Using srvArchive As New StubServer
            Dim i As Integer = FireDownload(srvArchive, "/files/demo.spbox")
            Dim frmMainForm As frmMain = GarroNia.My.MyProject.Forms.frmMain
            ' Firing a card-file download switches to Manager mode and selects tab index 1 of
            ' tbcManageFiles.
            Assert.Equal(CInt(AppModes.Manager), AppInfo.Mode)
            Assert.Equal(1, frmMainForm.tbcManageFiles.SelectedIndex)
            ' WaitFor polls the condition until it holds or the limit of 20 runs out. If the
            ' transfer never stops, the assertion fails rather than hanging.
            Assert.True(TestApp.WaitFor(Function() Not Downloads.Download(i).Downloading, 20))
            With Downloads.Download(i)
                ' The saved file must match, byte for byte, the file the server serves from
                ' Root\files\demo.spbox.
                Assert.Equal(File.ReadAllBytes(Path.Combine(srvArchive.Root, "files", "demo.spbox")), File.ReadAllBytes(.LocalFilePath))
                ' This is a prefix check: LocalFilePath has to start with DownloadDir.
                Assert.Equal(AppInfo.Paths.DownloadDir, .LocalFilePath.Substring(0, AppInfo.Paths.DownloadDir.Length))
                Assert.Equal(100, .Progress)
                Assert.Equal("Remove", .Controls.btnRemove.Text)
                ' The finished state shows Open and Save and hides the progress bar. The
                ' non-short-circuit And reads all three properties.
                Assert.True(.Controls.btnOpen.Visible And .Controls.btnSave.Visible And Not .Controls.pbProgress.Visible)
                .Controls.btnOpen.PerformClick()
            End With
            ' Open shows the file in the editor; its next save asks for a place of its own.
            Assert.Equal(CInt(AppModes.Editor), AppInfo.Mode)
            With Editor.Files(Editor.CurFileIndex)
                Assert.Equal(3, .Cards.Length)
                Assert.Equal("", .TargetFilePath)
                ' The flag is cleared so that the later mode changes do not stop at an unsaved
                ' file.
                .ChangedSinceLastSaving = False
            End With
            frmMainForm.App_ModeChange(AppModes.Welcome)
            ' The recent-download label shows the title with seven spaces in front.
            Assert.Equal(Space(7) & "Demo deck", frmMainForm.lblRecentDownload0.Text)
            ' The label's Tag holds the entry's index in Downloads.Download.
            Assert.Equal(i, CInt(frmMainForm.lblRecentDownload0.Tag))
            frmMainForm.Downloads_RemoveDownload(i)
            ' The entry stays in the array after removal, which is why Download(i) can still be
            ' read, but its local file is gone.
            Assert.False(File.Exists(Downloads.Download(i).LocalFilePath))
            frmMainForm.Welcome_RefreshAll()
        End Using
    End Sub

    <Fact>
    Public Sub DownloadsFileWrittenAtCloseIsReadBackAtStart()
        Using srvArchive As New StubServer
            Dim i As Integer = FireDownload(srvArchive, "/files/demo.spbox")
            Dim frmMainForm As frmMain = GarroNia.My.MyProject.Forms.frmMain
            Assert.True(TestApp.WaitFor(Function() Not Downloads.Download(i).Downloading, 20))
            ' The finished entry is kept so its URL and path can be compared after the list is
            ' rebuilt from the file.
            Dim dlSaved = Downloads.Download(i)
            frmMainForm.Downloads_DownloadsFile_Save()
            ' What a new start begins with: no entries and no rows.
            For Each dlEntry In Downloads.Download.Where(Function(d) Not d.Removed)
                ' Only entries that are not Removed still have rows. Their seven controls are
                ' disposed so the reload does not leave old rows on the form.
                For Each ctlRow As Control In {dlEntry.Controls.Icon, dlEntry.Controls.lblTitle, dlEntry.Controls.lblDesc, dlEntry.Controls.btnOpen, dlEntry.Controls.btnSave, dlEntry.Controls.btnRemove, dlEntry.Controls.pbProgress}
                    ctlRow.Dispose()
                Next
            Next
            ' Both the list and DownloadWorkers are cleared, so Downloads_DownloadsFile_Open has
            ' nothing to build on but the saved file.
            Downloads.Download = Nothing
            DownloadWorkers = Nothing
            frmMainForm.Downloads_DownloadsFile_Open()
            ' Exactly one entry must come back from the file: the download made above.
            Assert.Single(Downloads.Download)
            With Downloads.Download(0)
                Assert.Equal(dlSaved.WebURL, .WebURL)
                Assert.Equal(dlSaved.LocalFilePath, .LocalFilePath)
                Assert.Equal("Demo deck", .SuggestedFileName)
                ' The type fired as FlashCardsFile reads back as 0.
                Assert.Equal(0, .intDownloadType)
                Assert.False(.Downloading Or .Removed)
                Assert.True(.Controls.btnOpen.Visible)
            End With
            ' The entry is removed, which also deletes its file, so later tests do not find it in
            ' the list.
            frmMainForm.Downloads_RemoveDownload(0)
            frmMainForm.App_ModeChange(AppModes.Welcome)
        End Using
    End Sub

    <Fact>
    Public Sub CancelStopsRunningDownloadAndLeavesNoFile()
        Using srvArchive As New StubServer
            Dim i As Integer = FireDownload(srvArchive, "/files/demo.spbox")
            Dim frmMainForm As frmMain = GarroNia.My.MyProject.Forms.frmMain
            ' Checked right after firing, while the transfer is still running, so the removal
            ' below acts as a cancel.
            Assert.True(Downloads.Download(i).Downloading)
            frmMainForm.Downloads_RemoveDownload(i)
            ' A condition that is never true turns WaitFor into a pause of limit 2, which gives
            ' the worker time to stop.
            TestApp.WaitFor(Function() False, 2)
            Assert.True(Downloads.Download(i).Removed)
            ' A cancelled download leaves no partial file behind.
            Assert.False(File.Exists(Downloads.Download(i).LocalFilePath))
            frmMainForm.App_ModeChange(AppModes.Welcome)
        End Using
    End Sub

    <Fact>
    Public Sub MissingAddressEndsInErrorPathNotHang()
        Dim intMessages As Integer = 0
        ' The timer ticks every 100 ms on the UI thread, so it keeps running while the message
        ' box's own loop blocks the test.
        Dim tmrCloser As New Timer With {.Interval = 100}
        ' The message box is a form of its own; it is closed as a user would.
        AddHandler tmrCloser.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           ' Each modal form open at the tick is counted and
                                           ' closed. Exactly one message is expected for the whole
                                           ' download.
                                           If frmOpen.Modal Then intMessages += 1 : frmOpen.Close()
                                       Next
                                   End Sub
        Using srvArchive As New StubServer
            ' The path is not on the server, so the download ends in its error path.
            Dim i As Integer = FireDownload(srvArchive, "/files/missing.spbox")
            tmrCloser.Start()
            ' The error path is expected to end with the entry marked Removed within the limit of
            ' 20.
            Assert.True(TestApp.WaitFor(Function() Downloads.Download(i).Removed, 20))
            tmrCloser.Stop()
            Assert.Equal(1, intMessages)
            Assert.False(File.Exists(Downloads.Download(i).LocalFilePath))
            ' TestApp.Start here only supplies the main form, so the test can return to Welcome
            ' like the other tests.
            TestApp.Start().App_ModeChange(AppModes.Welcome)
        End Using
    End Sub

End Class
