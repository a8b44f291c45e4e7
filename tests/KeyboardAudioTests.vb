Imports GarroNia

''' <summary>
''' Screen keyboard (issue 6) and audio on cards (issue 7), driven through frmMain in editor mode.
''' </summary>
Public Class KeyboardAudioTests

    ''' <summary>
    ''' Every test gets the main form from TestApp.Start and leaves through LeaveEditor.
    ''' </summary>
    Private ReadOnly frmMainForm As frmMain = TestApp.Start()

    ''' <summary>Runs the action once on the first shown form of the type, from a timer while the test waits.</summary>
    Private Function OnDialog(Of T As Form)(ByVal actDialog As Action(Of T)) As Timer
        ' Polls every 200 ms. T = Form matches any visible modal form, so those callers answer
        ' whichever dialog appears first.
        Dim tmrDialog As New Timer With {.Interval = 200}
        AddHandler tmrDialog.Tick, Sub()
                                       For Each frmOpen As T In Application.OpenForms.OfType(Of T)().ToArray()
                                           If frmOpen.Visible And frmOpen.Modal Then
                                               tmrDialog.Stop()
                                               actDialog(frmOpen)
                                               Exit For
                                           End If
                                       Next
                                   End Sub
        tmrDialog.Start()
        Return tmrDialog
    End Function

    Private Sub AnswerAudioEdit(ByVal strName As String, ByVal strComment As String)
        ' Has to be set up before the call that shows the modal dialog, because that call blocks
        ' until the timer answers it.
        OnDialog(Of frmAudioEdit)(Sub(frmDialog)
                                      frmDialog.txtName.Text = strName
                                      frmDialog.txtComment.Text = strComment
                                      frmDialog.btnOK.PerformClick()
                                  End Sub)
    End Sub

    ''' <summary>
    ''' The front audio list of the current card in the current file. It can be Nothing, as it is
    ''' after its only entry is removed.
    ''' </summary>
    Private Function FrontAudio() As AudioListStruct()
        Return Editor.Files(Editor.CurFileIndex).Cards(Editor.Files(Editor.CurFileIndex).CardIndex).FrontAudioList
    End Function

    Private Sub EnterEditor()
        frmMainForm.App_ModeChange(AppModes.Editor)
    End Sub

    ''' <summary>
    ''' Every open file's change flag is cleared too, so the switch to Welcome meets no unsaved
    ''' file.
    ''' </summary>
    Private Sub LeaveEditor()
        ' Text typed into the card is stored first, so leaving asks nothing.
        frmMainForm.Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        For i As Integer = 0 To Editor.Files.Length - 1
            Editor.Files(i).ChangedSinceLastSaving = False
        Next
        frmMainForm.App_ModeChange(AppModes.Welcome)
    End Sub

    <Fact>
    Public Sub KeyboardTypesIntoCardTextAndTitle()
        EnterEditor()
        ' The same button shows the keyboard here and hides it again further down.
        frmMainForm.tsbtnSpecialChars.PerformClick()
        Dim frmKeyboard As frmScreenKeyboard = GarroNia.My.MyProject.Forms.frmScreenKeyboard
        Assert.True(frmKeyboard.Visible)
        ' The first key of the first character map, whose button sits on the keyboard's pnlChars
        ' panel.
        Dim btnKey As Button = CharMaps(0).Code(0).btnButton
        Assert.Equal(btnKey.Parent, frmKeyboard.pnlChars)

        frmMainForm.tbcCardTabs.SelectedIndex = 0
        frmMainForm.rtfboxContent.Focus()
        frmMainForm.rtfboxContent.Text = "ab"
        ' The caret sits between "a" and "b", so the key's character is inserted there and gives
        ' "a" & key & "b".
        frmMainForm.rtfboxContent.SelectionStart = 1
        btnKey.PerformClick()
        Assert.Equal("a" & btnKey.Text & "b", frmMainForm.rtfboxContent.Text)

        frmMainForm.txtboxTitle.Focus()
        btnKey.PerformClick()
        ' Contains is used because the title box may already hold text.
        Assert.Contains(btnKey.Text, frmMainForm.txtboxTitle.Text)

        frmMainForm.tsbtnSpecialChars.PerformClick()
        Assert.False(frmKeyboard.Visible)
        LeaveEditor()
    End Sub

    <Fact>
    Public Sub TagsDialogReopensKeyboardBesideItAndTypesIntoNewTag()
        EnterEditor()
        frmMainForm.tsbtnSpecialChars.PerformClick()
        Dim strTyped As String = Nothing
        Dim intKeyboardLeft, intTagsRight As Integer
        ' Set up before btnTagsEdit is clicked, since the tags dialog is modal and blocks the
        ' test.
        Dim tmrTags As Timer = OnDialog(Of frmTags)(Sub(frmDialog)
                                                        frmDialog.txtNewTag.Focus()
                                                        CharMaps(0).Code(1).btnButton.PerformClick()
                                                        strTyped = frmDialog.txtNewTag.Text
                                                        intKeyboardLeft = GarroNia.My.MyProject.Forms.frmScreenKeyboard.Left
                                                        intTagsRight = frmDialog.Right
                                                        frmDialog.Close()
                                                    End Sub)
        frmMainForm.tbcCardTabs.SelectedTab = CType(frmMainForm.btnTagsEdit.Parent, TabPage)
        frmMainForm.btnTagsEdit.PerformClick()
        tmrTags.Stop()
        ' The key types the character whose code is intUTFCode.
        Assert.Equal(ChrW(CharMaps(0).Code(1).intUTFCode), strTyped)
        ' The keyboard's left edge equals the tags dialog's right edge, so it opens right beside
        ' it.
        Assert.Equal(intTagsRight, intKeyboardLeft)
        Assert.True(GarroNia.My.MyProject.Forms.frmScreenKeyboard.Visible)
        GarroNia.My.MyProject.Forms.frmScreenKeyboard.Close()
        LeaveEditor()
    End Sub

    <Fact>
    Public Sub AddedWavGoesOnTheSideWithNameAndComment()
        EnterEditor()
        Dim strWav As String = Path.Combine(TestApp.UserDir, "tone.wav")
        File.WriteAllBytes(strWav, {82, 73, 70, 70, 1, 2, 3})
        AnswerAudioEdit("Tone", "a short tone")
        ' Side 0 puts the file on the front list, as FrontAudio reads it. AnswerAudioEdit above
        ' fills the name and comment when the edit dialog appears.
        frmMainForm.Editor_Audio_AddFile(Editor.CurFileIndex, Editor.Files(Editor.CurFileIndex).CardIndex, 0, strWav, 0)
        Assert.Equal(1, FrontAudio().Length)
        Assert.Equal("Tone", FrontAudio()(0).Name)
        Assert.Equal("a short tone", FrontAudio()(0).Comment)
        Assert.Equal(0, FrontAudio()(0).AudioType)
        ' The stored entry points at a file with the same bytes as the one added.
        Assert.Equal(File.ReadAllBytes(strWav), File.ReadAllBytes(FrontAudio()(0).File))
        Assert.Equal("Tone", frmMainForm.lvAudioFiles.Items(0).Text)
        LeaveEditor()
    End Sub

    <Fact>
    Public Sub RecordingStoppedAddsReadableWavAndRemovalTakesItOff()
        EnterEditor()
        frmMainForm.tbcCardTabs.SelectedIndex = 2
        ' The answer is set up before the record and stop clicks, since the edit dialog shows
        ' during them.
        AnswerAudioEdit("Voice", "")
        frmMainForm.tsbtnRecord.PerformClick()
        Assert.True(frmMainForm.tslblRecording.Visible)
        ' A condition that is never true makes WaitFor a pause of 0.6, so something gets recorded.
        TestApp.WaitFor(Function() False, 0.6)
        frmMainForm.tsbtnStop.PerformClick()
        Assert.False(frmMainForm.tslblRecording.Visible)

        Dim bytWav() As Byte = File.ReadAllBytes(FrontAudio()(0).File)
        ' A WAV file starts with "RIFF" at byte 0, "WAVE" at byte 8 and, with the usual 44-byte
        ' header, "data" at byte 36.
        Assert.Equal("RIFFWAVEdata", Text.Encoding.ASCII.GetString(bytWav, 0, 4) & Text.Encoding.ASCII.GetString(bytWav, 8, 4) & Text.Encoding.ASCII.GetString(bytWav, 36, 4))
        ' The data chunk size at byte 40 must equal the file length minus the 44-byte header.
        Assert.Equal(bytWav.Length - 44, BitConverter.ToInt32(bytWav, 40))
        ' Byte 28 holds the byte rate, that is, bytes per second. The data must last between half
        ' a second and two seconds. At 16000 bytes per second that means 8000 to 32000 bytes.
        Assert.InRange(bytWav.Length - 44, BitConverter.ToInt32(bytWav, 28) \ 2, BitConverter.ToInt32(bytWav, 28) * 2)

        Dim strFile As String = FrontAudio()(0).File
        ' Any modal form is answered Yes. Setting DialogResult on a modal form also closes it.
        OnDialog(Of Form)(Sub(frmDialog)
                              frmDialog.DialogResult = DialogResult.Yes
                          End Sub)
        frmMainForm.lvAudioFiles.Items(0).Selected = True
        frmMainForm.tsbtnRemoveAudio.PerformClick()
        ' Removing the last clip leaves the list as Nothing, not as an empty array.
        Assert.Null(FrontAudio())
        Assert.False(File.Exists(strFile))
        Assert.Equal(0, frmMainForm.lvAudioFiles.Items.Count)
        LeaveEditor()
    End Sub

    <Fact>
    Public Sub FreeEditionStopsTheSixthAudioFileOfACard()
        EnterEditor()
        AppInfo.Edition = AppEditions.Free
        AppInfo.TrialRunning.Running = False
        Dim CurFile As Integer = Editor.CurFileIndex
        ' ReDim gives the front three entries and the back two, five clips in all, so the add
        ' below would be the sixth.
        ReDim Editor.Files(CurFile).Cards(Editor.Files(CurFile).CardIndex).FrontAudioList(2)
        ReDim Editor.Files(CurFile).Cards(Editor.Files(CurFile).CardIndex).BackAudioList(1)
        For i As Integer = 0 To 2
            ' The file names are filled in so each entry counts as a clip.
            FrontAudio()(i).File = "front" & i
        Next
        Editor.Files(CurFile).Cards(Editor.Files(CurFile).CardIndex).BackAudioList(0).File = "back0"
        Editor.Files(CurFile).Cards(Editor.Files(CurFile).CardIndex).BackAudioList(1).File = "back1"
        Dim strDialog As String = Nothing
        OnDialog(Of Form)(Sub(frmDialog)
                              strDialog = frmDialog.Name
                              frmDialog.Close()
                          End Sub)
        frmMainForm.tsbtnAddAudio.PerformClick()
        Assert.Equal("frmFreeEditionLimitations", strDialog)
        ' The refused add leaves the front list at three entries.
        Assert.Equal(3, FrontAudio().Length)
        LeaveEditor()
    End Sub

End Class
