Imports GarroNia

''' <summary>Export to Word and HTML, import of .box files and the document search (issues 13, 14).</summary>
Public Class ExportTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and calls Dispose after it, so every test gets the
    ''' form from TestApp.Start and leaves it on Welcome.
    ''' </summary>
    Private ReadOnly frm As frmMain = TestApp.Start()
    ''' <summary>
    ''' Word exports are read back from this folder under the temp path, taking the newest .rtf
    ''' file.
    ''' </summary>
    Private ReadOnly strWordDir As String = Path.Combine(Path.GetTempPath(), "Word")

    ' A new file in the editor with the cards' titles and front/back texts, typed in.
    Private Function NewFile(ByVal ParamArray strCards() As String) As Integer
        frm.App_ModeChange(AppModes.Editor)
        Dim intFile As Integer = Editor.CurFileIndex
        For i As Integer = 0 To strCards.Length - 1
            ' A new file already holds one card, so cards are only added from the second one on.
            If i > 0 Then frm.Editor_AddNewCard(i)
            For intSide As Integer = 0 To 1
                frm.Editor_ViewCard(i, intSide)
                frm.txtboxTitle.Text = strCards(i)
                frm.rtfboxContent.Text = strCards(i) & IIf(intSide = 0, " front", " back")
                ' The text is set from code, so Modified is set by hand for Editor_SaveCardSide to
                ' store the side.
                frm.rtfboxContent.Modified = True
                frm.Editor_SaveCardSide(i, intSide)
            Next
        Next
        Return intFile
    End Function

    ' A 20 x 10 pixel JPEG in the user folder, whose resolution reads 0 here.
    Private Function NewPicture() As String
        ' The same path is reused on each call, so a later call overwrites the earlier picture.
        Dim strPicture As String = Path.Combine(TestApp.UserDir, "picture.jpg")
        Using bmp As New Drawing.Bitmap(20, 10)
            bmp.Save(strPicture, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Return strPicture
    End Function

    ' Runs act once a shown form fits bolFits (modal dialogs and message boxes block the test).
    Private Function OnForm(ByVal bolFits As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As Timer
        ' Polls every 50 ms. Ticks still run while a modal dialog's loop blocks the caller, which
        ' is how act reaches the dialog.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' Only visible forms count, and the first one that fits is taken.
                                 Dim frmShown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso bolFits(f))
                                 If frmShown Is Nothing Then Exit Sub
                                 ' The timer stops before act runs, so act runs only once, even if
                                 ' act itself shows another form. The caller gets the timer so it
                                 ' can dispose one that never matched.
                                 tmr.Stop()
                                 act(frmShown)
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>
    ''' Loads the RTF into a RichTextBox and splits its plain text at LF. Each line is trimmed and
    ''' blank lines are dropped, so paragraph spacing does not affect the comparison.
    ''' </summary>
    Private Function TextLines(ByVal strRtfFile As String) As String()
        Using rtb As New RichTextBox
            rtb.Rtf = File.ReadAllText(strRtfFile)
            Return rtb.Text.Split(ControlChars.Lf).Select(Function(s) s.Trim).Where(Function(s) s <> "").ToArray()
        End Using
    End Function

    ' After each test: back to the Welcome screen with all files closed.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every file is closed from the last index down, so the indices still to close keep
        ' pointing at the same files.
        AppInfo.TrialRunning.Running = False
        For i As Integer = Editor.Files.Length - 1 To 0 Step -1
            frm.Editor_CloseFile(i, True)
        Next
        frm.App_ModeChange(AppModes.Welcome)
    End Sub

    <Fact>
    Public Sub WordExportOfCardsOneToTwoHoldsTheirTitlesTextsAndPictureInOrder()
        NewFile("Alpha", "Beta", "Gamma")
        frm.Editor_AddPicture(1, 1, NewPicture())
        ' A running trial makes the export available. The Free-edition test below sets the
        ' opposite.
        AppInfo.TrialRunning.Running = True
        ' One second is taken off the start time so a written time rounded to the second still
        ' counts as new.
        Dim datStart As Date = Now.AddSeconds(-1)
        OnForm(Function(f) TypeOf f Is frmExportToWord, Sub(f As frmExportToWord)
                                                             ' The range "1-2" takes Alpha and Beta and leaves
                                                             ' Gamma out.
                                                             f.txtCardRange.Text = "1-2"
                                                             ' Size index 2 is the choice that yields the paper
                                                             ' size asserted below.
                                                             f.cmbCardSize.SelectedIndex = 2
                                                             f.OK_Button.PerformClick()
                                                         End Sub)
        frm.mnuExportToWord.PerformClick()

        Dim fiDoc As FileInfo = New DirectoryInfo(strWordDir).GetFiles("*.rtf").OrderBy(Function(fi) fi.LastWriteTime).Last()
        Assert.True(fiDoc.LastWriteTime >= datStart)
        ' Mono's reader shows the picture as one more line.
        Assert.Equal({"Alpha", "Alpha front", "Alpha", "Alpha back", "Beta", "Beta front", "Beta", "Beta back", "I"}, TextLines(fiDoc.FullName))
        Assert.Contains("\paperw8391\paperh5953", File.ReadAllText(fiDoc.FullName)) 'A6: 148 x 105 mm
        ' Line breaks are removed so the regex can span them. The picture has to follow "Beta
        ' back" and carry the width 20 and height 10 that NewPicture drew.
        Assert.Matches("Beta back.*\\pict\\pngblip\\picw20\\pich10", File.ReadAllText(fiDoc.FullName).Replace(vbCrLf, ""))
    End Sub

    <Fact>
    Public Sub WordExportRefusesBadRangeAndStaysOpen()
        NewFile("Alpha", "Beta", "Gamma")
        AppInfo.TrialRunning.Running = True
        ' Records, after each refused OK, whether the export dialog is still visible.
        Dim lstStillOpen As New List(Of Boolean)
        OnForm(Function(f) TypeOf f Is frmExportToWord, Sub(f As frmExportToWord)
                                                             ' The four ranges are reversed, not a number, empty,
                                                             ' and past the third card.
                                                             For Each strRange As String In {"5-2", "x", "", "2-4"}
                                                                 f.txtCardRange.Text = strRange
                                                                 ' A new OnForm is needed for each attempt, because
                                                                 ' each timer stops after its first match. It closes
                                                                 ' the message box the refusal shows.
                                                                 OnForm(Function(m) m.GetType.Name.Contains("MessageBox"), Sub(m) m.Close())
                                                                 f.OK_Button.PerformClick()
                                                                 lstStillOpen.Add(f.Visible)
                                                             Next
                                                             ' Cancel closes the dialog, so the mnuExportToWord
                                                             ' click below returns.
                                                             f.Cancel_Button.PerformClick()
                                                         End Sub)
        frm.mnuExportToWord.PerformClick()
        Assert.Equal({True, True, True, True}, lstStillOpen)
    End Sub

    <Fact>
    Public Sub WordExportIsRefusedInFreeEditionWithoutTrial()
        NewFile("Alpha")
        AppInfo.Edition = AppEditions.Free
        AppInfo.TrialRunning.Running = False
        Dim bolLimits, bolExport As Boolean
        OnForm(Function(f) TypeOf f Is frmFreeEditionLimitations, Sub(f)
                                                                     bolLimits = True
                                                                     f.Close()
                                                                 End Sub)
        ' This timer is kept only so it can be disposed. In the expected case it never matches,
        ' and otherwise it would keep polling into later tests.
        Dim tmrExport As Timer = OnForm(Function(f) TypeOf f Is frmExportToWord, Sub(f As frmExportToWord)
                                                                                     bolExport = True
                                                                                     f.Cancel_Button.PerformClick()
                                                                                 End Sub)
        frm.mnuExportToWord.PerformClick()
        tmrExport.Dispose()
        Assert.True(bolLimits)
        Assert.False(bolExport)
    End Sub

    <Fact>
    Public Sub HtmlExportWritesBothCardsAndThePicture()
        NewFile("Alpha", "Beta")
        frm.Editor_AddPicture(1, 0, NewPicture())
        Dim strOut As String = Path.Combine(TestApp.UserDir, "html")
        Directory.CreateDirectory(strOut)
        Dim strAudio As String = Path.Combine(TestApp.UserDir, "clip.wav")
        ' The audio entry is set directly on card 1's front, pointing at a file in the user
        ' folder.
        Editor.Files(Editor.CurFileIndex).Cards(1).FrontAudioList = {New AudioListStruct With {.File = strAudio, .Name = "clip", .Comment = ""}}
        ' Exported twice into the same folder: the second export's picture and clip replace the first's.
        For Each strClip As String In {"old clip", "new clip"}
            File.WriteAllText(strAudio, strClip)
            ' On the second pass the card's stored picture file is overwritten with text, so the
            ' exported copy shows which export wrote it last.
            If strClip = "new clip" Then File.WriteAllText(Editor.Files(Editor.CurFileIndex).Cards(1).FrontImageList(0).File, "new picture")
            OnForm(Function(f) TypeOf f Is frmExportToHTML, Sub(f As frmExportToHTML)
                                                                f.txtOutputPath.Text = strOut
                                                                f.btnOK.PerformClick()
                                                            End Sub)
            frm.mnuExportToHTML.PerformClick()
        Next
        ' Card 1's first front clip and picture both come out with the suffix _1_0_0.
        Assert.Equal("new clip", File.ReadAllText(Path.Combine(strOut, "audio", "audio_1_0_0.wav")))
        Assert.Equal("new picture", File.ReadAllText(Path.Combine(strOut, "images", "image_1_0_0.jpg")))

        Dim strHtml As String = File.ReadAllText(Path.Combine(strOut, "index.htm"))
        For Each strText As String In {"Alpha", "Alpha front", "Alpha back", "Beta", "Beta front", "Beta back"}
            Assert.Contains(strText, strHtml)
        Next
        Assert.Contains("./images/image_1_0_0.jpg", strHtml)
        Assert.True(File.Exists(Path.Combine(strOut, "images", "image_1_0_0.jpg")))
        ' Card 2's front (side 2) links back to card 1's back (side 1).
        Assert.Equal("card1", Text.RegularExpressions.Regex.Match(strHtml, "name=""card2"".*?href=""#(\w+)""", Text.RegularExpressions.RegexOptions.Singleline).Groups(1).Value)
    End Sub

    <Fact>
    Public Sub ImportOfBoxFileGivesItsCards()
        NewFile("Alpha")
        Dim strBox As String = Path.Combine(TestApp.UserDir, "old.box")
        ' CR and CR+LF line ends, each with a closing line break.
        For Each strEnd As String In {vbCr, vbCrLf}
            ' The lines are a version line, the file name, a description whose
            ' <$Chr(13)><$Chr(10)> stands for a line break, and two card lines split by ¶. The
            ' final empty element gives the closing line break.
            File.WriteAllText(strBox, String.Join(strEnd, {"1.00", "Old file", "Line 1<$Chr(13)><$Chr(10)>Line 2", _
                "1¶Sun¶{\rtf1 Sol}¶{\rtf1 Sonne}¶3¶¶¶20200115", _
                "1¶Moon¶{\rtf1 Luna}¶{\rtf1 Mond}¶0¶¶¶", ""}), Text.Encoding.Default)
            AppInfo.TrialRunning.Running = True
            OnForm(Function(f) TypeOf f Is frmImport, Sub(f As frmImport)
                                                          f.lstFiles.Items.Add(strBox)
                                                          f.btnOK.PerformClick()
                                                      End Sub)
            ' The menu opens frmImport, which the OnForm handler fills with the .box file and
            ' confirms.
            frm.mnuImportSP1File.PerformClick()

            With Editor.Files(Editor.CurFileIndex)
                ' From the first card line, the folder value 3 and 20200115 come back as FolderNo
                ' and FolderDroppingDate.
                Assert.Equal("Old file", .TargetFileName)
                Assert.Equal("Line 1" & vbCrLf & "Line 2", .Description)
                Assert.Equal({"Sun", "Moon"}, .Cards.Select(Function(c) c.Title))
                Assert.Equal(3, .Cards(0).FolderNo)
                Assert.Equal(#1/15/2020#, .Cards(0).FolderDroppingDate)
            End With
            ' Side 1 of card index 1 holds the back text, "{\rtf1 Mond}" in the .box file.
            frm.Editor_ViewCard(1, 1)
            Assert.Equal("Mond", frm.rtfboxContent.Text.TrimEnd())
        Next
    End Sub

    <Fact>
    Public Sub SearchFindsWordInTitleTextAndTagAndOpensTheHit()
        Dim intFile As Integer = NewFile("Alpha", "Zebra", "Gamma")
        frm.Editor_ViewCard(2, 1)
        ' The word is put into the third card's back text, so that hit is reported as "Text
        ' (back)".
        frm.rtfboxContent.Text = "A Zebra crossing"
        frm.rtfboxContent.Modified = True
        frm.Editor_SaveCardSide(2, 1)
        ' The tag is set directly on card 0, which has "Zebra" nowhere else.
        Editor.Files(intFile).Cards(0).Tags = {"Zebra"}
        frm.Editor_ViewCard(0, 0)
        frm.tsbtnSearchDocuments.PerformClick()

        Dim frmSearch As frmSearchDocuments = Application.OpenForms.OfType(Of frmSearchDocuments)().Single()
        frmSearch.txtboxKeyword.Text = "Zebra"
        ' Rows in lvSearchFiles are taken to follow the order of Editor.Files, so row intFile is
        ' the file just built.
        frmSearch.lvSearchFiles.Items(intFile).Checked = True
        frmSearch.cmdStart.PerformClick()
        Dim lstHits = frmSearch.lvResults.Items.Cast(Of ListViewItem)().ToList()
        ' Finds the one result row whose column 1 is the card number and whose column 3 is where
        ' the word was found. Card numbers are 1-based with four digits, so card index 1 is
        ' "0002". Single fails on zero or several matches.
        Dim Hit = Function(strCard As String, strIn As String) lstHits.Single(Function(i) i.SubItems(1).Text = strCard And i.SubItems(3).Text = strIn)
        Hit("0002", "Title")
        Hit("0001", "Tag")
        Hit("0001", "Tag").Selected = True
        frmSearch.btnJumpTo.PerformClick()
        ' A jump to a tag hit opens card 0 on the CLASSIFICATION tab.
        Assert.Equal(0, Editor.Files(intFile).CardIndex)
        Assert.Equal(CInt(CardPropertiesTabIndex.CLASSIFICATION), frm.tbcCardTabs.SelectedIndex)

        ' The old selection is cleared so the jump acts on the back-text hit alone.
        frmSearch.lvResults.SelectedItems.Clear()
        Hit("0003", "Text (back)").Selected = True
        frmSearch.btnJumpTo.PerformClick()
        Assert.Equal(2, Editor.Files(intFile).CardIndex)
        Assert.Equal(1, Editor.Files(intFile).CardSide)
        Assert.Equal("A Zebra crossing", frm.rtfboxContent.Text.TrimEnd())
        Assert.Equal(CInt(CardPropertiesTabIndex.TEXT), frm.tbcCardTabs.SelectedIndex)
        frmSearch.Close()
    End Sub

End Class
