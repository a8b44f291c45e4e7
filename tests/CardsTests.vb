Imports GarroNia

''' <summary>
''' Card files (.spbox) saved and opened again, their file info, foreign files, and the editor's
''' moving between cards.
''' </summary>
Public Class CardsTests

    ''' <summary>Answers each message box with rspAnswer while the test runs; counts them.</summary>
    Friend Shared Function AnswerMessages(ByVal rspAnswer As DialogResult, ByVal intCount() As Integer) As Timer
        ' A Windows Forms timer ticks on the UI thread, so it still runs while a modal dialog's
        ' message loop blocks the call under test. The caller disposes it right after that call,
        ' so only that call's messages are answered and counted.
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       ' The open forms are copied to an array first, because
                                       ' setting DialogResult on a modal form closes it and
                                       ' changes the collection while it is looped over.
                                       For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If frmOpen.Modal And frmOpen.GetType.Name.Contains("MessageBox") Then
                                               ' The count lives in element 0 of an array passed
                                               ' in, because a lambda cannot write back to a ByRef
                                               ' argument; the test reads intCount(0) after the
                                               ' call returns.
                                               intCount(0) += 1
                                               frmOpen.DialogResult = rspAnswer
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Return tmrAnswer
    End Function

    Private Function NewEditorFile() As frmMain
        Dim frmMainForm As frmMain = TestApp.Start()
        ' Each test works on the file the editor holds at Editor.CurFileIndex after this switch to
        ' editor mode.
        frmMainForm.App_ModeChange(AppModes.Editor)
        Return frmMainForm
    End Function

    Private Sub LeaveEditor(ByVal frmMainForm As frmMain)
        ' Each test ends here: the current file is closed and the app goes back to the Welcome
        ' mode it is switched out of at the start.
        frmMainForm.Editor_CloseFile(Editor.CurFileIndex, True)
        frmMainForm.App_ModeChange(AppModes.Welcome)
    End Sub

    Private Sub TypeCard(ByVal frmMainForm As frmMain, ByVal strTitle As String, ByVal strText As String)
        ' A title of Nothing leaves the title box as it is, for typing on a back side, where only
        ' the content changes.
        If strTitle IsNot Nothing Then frmMainForm.txtboxTitle.Text = strTitle
        frmMainForm.rtfboxContent.Text = strText
        ' The text is assigned in code, not typed, so Modified is set by hand to mark the shown
        ' side as edited.
        frmMainForm.rtfboxContent.Modified = True
    End Sub

    <Fact>
    Public Sub SavedFileOpensAgainWithItsCardsAndInfo()
        Dim frmMainForm As frmMain = NewEditorFile()
        Dim strFilePath As String = Path.Combine(TestApp.UserDir, "words.spbox")
        Dim strPicture As String = Path.Combine(TestApp.UserDir, "dot.png")
        Using bmpDot As New Drawing.Bitmap(3, 2)
            bmpDot.Save(strPicture, Drawing.Imaging.ImageFormat.Png)
        End Using

        TypeCard(frmMainForm, "first", "front one")
        frmMainForm.tsbtnNavTurn.PerformClick()
        TypeCard(frmMainForm, Nothing, "back one")
        frmMainForm.tsbtnAddCard.PerformClick()
        TypeCard(frmMainForm, "second", "front two")
        frmMainForm.Editor_AddPicture(1, 0, strPicture)
        ' Card index 1, side 0 is the front of the second card, as Editor_ViewCard(1, 0) later
        ' shows "front two". The shown side is written into the file's card data before the fields
        ' below are set directly on it.
        frmMainForm.Editor_SaveCardSide(1, 0)
        With Editor.Files(Editor.CurFileIndex)
            .Categories = {"", "Verbs"}
            .Cards(1).Category = "Verbs"
            .TagsAll = {New TagsAllStruct With {.Name = "noun", .Count = 1}}
            .Cards(0).Tags = {"noun"}
            .Cards(0).FolderNo = 3
            ' Card 0 sits in folder 3 with a past dropping date, so it is due. Card 1 stays in
            ' folder 0 and its date is tomorrow, so it is not due; the file-info assertions below
            ' count from these two values.
            .Cards(0).FolderDroppingDate = New Date(2020, 1, 1)
            .Cards(1).FolderDroppingDate = Today.AddDays(1)
            .Author = "A. Author"
            .Description = "two" & vbCrLf & "lines"
            .TargetFilePath = strFilePath
        End With
        frmMainForm.Editor_ViewCard(1, 0)
        frmMainForm.mnuSave.PerformClick()
        ' The Save menu must leave the file marked unchanged once it has been written to
        ' TargetFilePath.
        Assert.False(Editor.Files(Editor.CurFileIndex).ChangedSinceLastSaving)

        frmMainForm.mnuCloseAll.PerformClick()
        ' Close All still leaves one untitled file with an empty path in the editor.
        Assert.Equal("", Editor.Files(0).TargetFilePath)
        frmMainForm.Editor_SelectAndOpenFile(strFilePath)

        ' The opened file takes the place of that untitled file, so the count stays at 1 instead
        ' of becoming 2.
        Assert.Equal(1, Editor.Files.Length)
        With Editor.Files(0)
            Assert.Equal("words", .TargetFileName)
            Assert.Equal("A. Author", .Author)
            Assert.Equal("two" & vbCrLf & "lines", .Description)
            Assert.Equal({"first", "second"}, .Cards.Select(Function(c) c.Title).ToArray())
            Assert.Equal({"", "Verbs"}, .Cards.Select(Function(c) c.Category).ToArray())
            Assert.Equal({"noun"}, .Cards(0).Tags)
            Assert.Equal("noun", .TagsAll(0).Name)
            Assert.Equal(3, .Cards(0).FolderNo)
            Assert.Equal(New Date(2020, 1, 1), .Cards(0).FolderDroppingDate)
            ' A card that never had a picture reads back as Nothing, not as an empty list.
            Assert.Null(.Cards(0).FrontImageList)
            Assert.Equal("dot.png", .Cards(1).FrontImageList(0).Name)
            ' Checking the exact byte count of the stored picture file shows that its data came
            ' back from the saved card file, not only its name.
            Assert.Equal(141L, New FileInfo(.Cards(1).FrontImageList(0).File).Length)
        End With
        ' After opening, the first card's front is shown, and Turn leads to its back.
        Assert.Equal("front one", frmMainForm.rtfboxContent.Text)
        frmMainForm.tsbtnNavTurn.PerformClick()
        Assert.Equal("back one", frmMainForm.rtfboxContent.Text)
        frmMainForm.Editor_ViewCard(1, 0)
        Assert.Equal("front two", frmMainForm.rtfboxContent.Text)
        Assert.Equal(1, frmMainForm.tscmbImages.Items.Count)

        Dim cfiInfo As CardFileInfoStruct = frmMainForm.App_GetFileInfo(strFilePath)
        Assert.Equal("words.spbox", cfiInfo.FileName)
        Assert.Equal("A. Author", cfiInfo.Author)
        Assert.Equal(2, cfiInfo.CardsCount)
        ' Folders are counted by index 0 to 9. Card 0 is in folder 3 and card 1 in folder 0,
        ' giving {1,0,0,1,…}; only card 0 is due, so it is the one entry in DueCardsInFolder and
        ' DueCardsCount is 1.
        Assert.Equal({1, 0, 0, 1, 0, 0, 0, 0, 0, 0}, cfiInfo.CardsInFolder)
        Assert.Equal({0, 0, 0, 1, 0, 0, 0, 0, 0, 0}, cfiInfo.DueCardsInFolder)
        Assert.Equal(1, cfiInfo.DueCardsCount)
        Assert.Equal(1, Editor.Files.Length)
        LeaveEditor(frmMainForm)
    End Sub

    <Fact>
    Public Sub ForeignFileIsRefusedAndNothingOpens()
        Dim frmMainForm As frmMain = NewEditorFile()
        Dim strFilePath As String = Path.Combine(TestApp.UserDir, "notes.spbox")
        Dim intMessages(0) As Integer
        ' Plain text with a .spbox name stands for a foreign file that must not open as a card
        ' file.
        File.WriteAllText(strFilePath, "Some notes" & vbLf & "more notes")

        Dim tmrAnswer As Timer = AnswerMessages(DialogResult.OK, intMessages)
        frmMainForm.Editor_SelectAndOpenFile(strFilePath)
        tmrAnswer.Dispose()

        ' Exactly one message box is expected, and the untitled file from the start stays the only
        ' one, with no path taken from the refused file.
        Assert.Equal(1, intMessages(0))
        Assert.Equal(1, Editor.Files.Length)
        Assert.Equal("", Editor.Files(0).TargetFilePath)
        ' Reading the info of the refused file gives 0 cards rather than failing.
        Assert.Equal(0, frmMainForm.App_GetFileInfo(strFilePath).CardsCount)
        LeaveEditor(frmMainForm)
    End Sub

    <Fact>
    Public Sub TypedCardsAreKeptWhenMovingAndTurning()
        Dim frmMainForm As frmMain = NewEditorFile()

        TypeCard(frmMainForm, "one", "front one")
        frmMainForm.tsbtnAddCard.PerformClick()
        TypeCard(frmMainForm, "two", "front two")
        ' In this test, tsbtnNavLast leads from card two back to card one, which must still hold
        ' what was typed before the new card was added.
        frmMainForm.tsbtnNavLast.PerformClick()
        Assert.Equal("one", frmMainForm.txtboxTitle.Text)
        Assert.Equal("front one", frmMainForm.rtfboxContent.Text)

        frmMainForm.tsbtnNavTurn.PerformClick()
        Assert.Equal("", frmMainForm.rtfboxContent.Text)
        ' A newly turned back side is empty, and the card info label shows the card number padded
        ' to four digits.
        Assert.Contains("0001", frmMainForm.lblCardInfo.Text)
        Assert.Equal(CInt(CardSideEnum.Back), Editor.Files(Editor.CurFileIndex).CardSide)
        TypeCard(frmMainForm, Nothing, "back one")
        frmMainForm.tsbtnNavNext.PerformClick()
        Assert.Equal("two", frmMainForm.txtboxTitle.Text)
        Assert.Equal("front two", frmMainForm.rtfboxContent.Text)
        ' The card list entry joins the four-digit number and the title, as in "0002 two".
        Assert.Equal("0002 two", frmMainForm.tscmbCards.Text)
        frmMainForm.tsbtnNavLast.PerformClick()
        frmMainForm.tsbtnNavTurn.PerformClick()
        Assert.Equal("back one", frmMainForm.rtfboxContent.Text)
        Assert.True(Editor.Files(Editor.CurFileIndex).ChangedSinceLastSaving)

        ' Edit > Undo takes back the typing on the card shown, not what was typed on the card before.
        frmMainForm.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.TEXT
        Dim TypeAtEnd = Sub(ctlTyped As TextBoxBase, strTyped As String)
                            ' Inserting through SelectedText at the end, instead of assigning
                            ' Text, goes in like typing, so the box has an edit that Undo can take
                            ' back.
                            ctlTyped.SelectionStart = ctlTyped.TextLength
                            ctlTyped.SelectedText = strTyped
                            ctlTyped.Focus()
                        End Sub
        TypeAtEnd(frmMainForm.txtboxTitle, "?")
        TypeAtEnd(frmMainForm.rtfboxContent, "?")
        ' The "?" typed on card one's back must not show up on card two after moving on. Each Undo
        ' below must remove only the "!" just typed, leaving "two" and "front two".
        frmMainForm.tsbtnNavNext.PerformClick()
        TypeAtEnd(frmMainForm.txtboxTitle, "!")
        frmMainForm.mnuUndo.PerformClick()
        TypeAtEnd(frmMainForm.rtfboxContent, "!")
        frmMainForm.mnuUndo.PerformClick()
        Assert.Equal({"two", "front two"}, {frmMainForm.txtboxTitle.Text, frmMainForm.rtfboxContent.Text})
        LeaveEditor(frmMainForm)
    End Sub

    <Fact>
    Public Sub DeletingACardShowsItsNeighbour()
        Dim frmMainForm As frmMain = NewEditorFile()
        Dim intMessages(0) As Integer
        TypeCard(frmMainForm, "one", "1")
        frmMainForm.tsbtnAddCard.PerformClick()
        TypeCard(frmMainForm, "two", "2")
        frmMainForm.tsbtnAddCard.PerformClick()
        TypeCard(frmMainForm, "three", "3")
        ' Starting from card three, this shows card two, so the delete below removes the middle
        ' card.
        frmMainForm.tsbtnNavLast.PerformClick()

        Dim tmrAnswer As Timer = AnswerMessages(DialogResult.OK, intMessages)
        frmMainForm.tsbtnDeleteCard.PerformClick()
        tmrAnswer.Dispose()

        Assert.Equal(1, intMessages(0))
        Assert.Equal(2, Editor.Files(Editor.CurFileIndex).Cards.Length)
        ' After the middle card is deleted, its following neighbour "three" is shown, and the card
        ' list shrinks to 2 entries.
        Assert.Equal("three", frmMainForm.txtboxTitle.Text)
        Assert.Equal("3", frmMainForm.rtfboxContent.Text)
        Assert.Equal(2, frmMainForm.tscmbCards.Items.Count)
        LeaveEditor(frmMainForm)
    End Sub

    ''' <summary>Answers the table dialog with intCols columns and OK, or with Cancel when intCols is 0.</summary>
    Private Function AnswerTableEdit(ByVal intCols As Integer) As Timer
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmEdit As frmTableEdit In Application.OpenForms.OfType(Of frmTableEdit).ToArray()
                                           ' A count of 0 cancels each open table dialog, and
                                           ' Continue For skips setting columns on it.
                                           If intCols = 0 Then
                                               frmEdit.Cancel_Button.PerformClick()
                                               Continue For
                                           End If
                                           frmEdit.numCols.Value = intCols
                                           frmEdit.OK_Button.PerformClick()
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Return tmrAnswer
    End Function

    <Fact>
    Public Sub TableAddedAndEditedKeepsItsColumns()
        Dim frmMainForm As frmMain = NewEditorFile()
        ' Cancelled on a side with no tables yet, the card keeps none.
        Dim tmrAnswer As Timer = AnswerTableEdit(0)
        frmMainForm.tsbtnAddTable.PerformClick()
        tmrAnswer.Dispose()
        ' Cancelling the first table on a front side leaves its table list as Nothing, not as an
        ' empty list.
        Assert.Null(Editor.Files(Editor.CurFileIndex).Cards(0).FrontTableList)

        tmrAnswer = AnswerTableEdit(2)
        frmMainForm.tsbtnAddTable.PerformClick()
        tmrAnswer.Dispose()
        Assert.Equal(2, frmMainForm.Table.ColumnCount)
        frmMainForm.Table.Item(1, 0).Value = "b1"
        ' Setting a cell's Value in code does not raise CellEndEdit, so the handler is called by
        ' hand to store "b1" (column 1, row 0) in the card.
        frmMainForm.Table_CellEndEdit(frmMainForm.Table, New DataGridViewCellEventArgs(1, 0))

        tmrAnswer = AnswerTableEdit(4)
        frmMainForm.tsbtnTableProperties.PerformClick()
        tmrAnswer.Dispose()
        Assert.Equal(4, frmMainForm.Table.ColumnCount)
        Assert.Equal(3, frmMainForm.Table.RowCount)
        ' Widening from 2 to 4 columns through Table Properties must keep the existing cell text
        ' and also update the stored table's ColCount, not only the grid.
        Assert.Equal("b1", frmMainForm.Table.Item(1, 0).Value)
        Assert.Equal(4, Editor.Files(Editor.CurFileIndex).Cards(0).FrontTableList(0).ColCount)
        LeaveEditor(frmMainForm)
    End Sub

End Class
