Imports GarroNia

Public Class StudyTests

    ''' <summary>
    ''' File 0 with six cards: card, folder, days since dropped. Policy: folder n rests n+1 days.
    ''' </summary>
    Private Sub SetUpCards(ByVal frmMainForm As frmMain)
        ' Rows are card, folder, days ago. With folder n resting n+1 days, card 0 (folder 0, 1 of
        ' 1 day) is due, card 1 (folder 2, 1 of 3 days) is not, cards 2 (3 of 1) and 3 (5 of 3)
        ' are due, card 4 (2 of 10) is not, and card 5, dropped today, is not.
        Dim intSetup(,) As Integer = {{0, 0, 1}, {1, 2, 1}, {2, 0, 3}, {3, 2, 5}, {4, 9, 2}, {5, 0, 0}}
        Settings.RevisionPolicy = Enumerable.Range(1, 10).ToArray()
        Editor.CurFileIndex = 0
        ReDim Editor.Files(0)
        ReDim Editor.Files(0).Cards(5)
        For i As Integer = 0 To 5
            Editor.Files(0).Cards(i).FolderNo = intSetup(i, 1)
            Editor.Files(0).Cards(i).FolderDroppingDate = Today.AddDays(-intSetup(i, 2)).AddHours(10)
        Next
        frmMainForm.Study_Folders_Rebuild(0)
    End Sub

    <Fact>
    Public Sub RebuildListsOldestFirstAndMarksDueCards()
        Dim frmMainForm As frmMain = TestApp.Start()
        SetUpCards(frmMainForm)
        With Editor.Files(0)
            ' Folder 0 holds cards 0, 2 and 5, dropped 1, 3 and 0 days ago, so oldest first gives
            ' 2, 0, 5; folder 2 likewise puts 3 (5 days) before 1 (1 day).
            Assert.Equal({2, 0, 5}, .Folders(0).CardPointer)
            ' A folder with no cards keeps Nothing, not an empty array.
            Assert.Null(.Folders(4).CardPointer)
            Assert.Equal({3, 1}, .Folders(2).CardPointer)
            Assert.Equal({4}, .Folders(9).CardPointer)
            Assert.Equal({True, False, True, True, False, False}, .Cards.Select(Function(c) c.IsDueToday).ToArray())
            ' Card 1 is at position 1 of folder 2's list {3, 1}.
            Assert.Equal(1, frmMainForm.Study_RetrieveFolderCardIndex(0, 1))
        End With
    End Sub

    <Fact>
    Public Sub NextDueCardSearchesOnFolderByFolderAndWraps()
        Dim frmMainForm As frmMain = TestApp.Start()
        SetUpCards(frmMainForm)
        ' From card 0 the search goes on in folder 0 past card 5 (not due) into folder 2, where
        ' card 3 is due; from card 3 it passes card 1 and folder 9, then wraps to folder 0 and
        ' finds card 2.
        Assert.Equal(3, frmMainForm.Study_GetIndexOfNextDueCard(0, 0))
        Assert.Equal(2, frmMainForm.Study_GetIndexOfNextDueCard(0, 3))
        Editor.Files(0).Cards(0).IsDueToday = False
        Editor.Files(0).Cards(3).IsDueToday = False
        ' With only card 2 due, a search starting from card 2 wraps all the way round and returns
        ' the start card itself.
        Assert.Equal(2, frmMainForm.Study_GetIndexOfNextDueCard(0, 2))
        Editor.Files(0).Cards(2).IsDueToday = False
        ' -1 means no card in the file is due.
        Assert.Equal(-1, frmMainForm.Study_GetIndexOfNextDueCard(0, 2))
    End Sub

    ''' <summary>
    ''' The shipped Getting Started file, opened in a mode as the program opens it.
    ''' </summary>
    Private Function OpenIn(ByVal frmMainForm As frmMain, ByVal intMode As AppModes) As Integer
        frmMainForm.App_ModeChange(intMode)
        frmMainForm.Editor_SelectAndOpenFile(Path.Combine(TestApp.UserDir, "Getting Started", "Getting Started.spbox"))
        Return Editor.CurFileIndex
    End Function

    <Fact>
    Public Sub DropsMoveTheCardToTheEndOfTheFolderWithTodaysDateAndMarkTheFileStudied()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim intFile As Integer = OpenIn(frmMainForm, AppModes.Study)
        With Editor.Files(intFile)
            ' The card is back-dated three days so the later check that dropping sets today's date
            ' could fail.
            Dim intFirst As Integer = .Folders(0).CardPointer(0)
            Dim intSecond As Integer = .Folders(0).CardPointer(1)
            .Cards(intFirst).FolderDroppingDate = Today.AddDays(-3)
            frmMainForm.Study_DropIntoNextFolder(intFile, intFirst)
            frmMainForm.Study_DropIntoNextFolder(intFile, intSecond)
            ' Each drop appends, so folder 1 lists the cards in the order they were dropped.
            Assert.Equal({intFirst, intSecond}, .Folders(1).CardPointer)
            Assert.Equal(1, .Cards(intFirst).FolderNo)
            Assert.Equal(Today, .Cards(intFirst).FolderDroppingDate)
            Assert.Equal(Today, .DateLastStudied.Date)

            ' Clearing DateLastStudied lets the next asserts show that dropping back into the
            ' first folder sets it again.
            .DateLastStudied = DateNever
            frmMainForm.Study_DropIntoFirstFolder(intFile, intFirst)
            Assert.Equal(intFirst, .Folders(0).CardPointer.Last())
            Assert.Equal({intSecond}, .Folders(1).CardPointer)
            Assert.Equal(0, .Cards(intFirst).FolderNo)
            Assert.Equal(Today, .Cards(intFirst).FolderDroppingDate)
            Assert.Equal(Today, .DateLastStudied.Date)
        End With
    End Sub

    <Fact>
    Public Sub ResetPutsEveryCardIntoTheFirstFolder()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim intFile As Integer = OpenIn(frmMainForm, AppModes.Editor)
        ' mnuResetFileSettings.PerformClick blocks while the reset dialog is open, so this timer,
        ' ticking inside that dialog's message loop, ticks the box and presses OK.
        Dim tmrAnswer As New Timer With {.Interval = 200}
        ' Moving card 1 to folder 4 and rebuilding gives the reset a non-empty folder 4 to clear.
        Editor.Files(intFile).Cards(1).FolderNo = 4
        frmMainForm.Study_Folders_Rebuild(intFile)
        AddHandler tmrAnswer.Tick, Sub()
                                       If GarroNia.My.MyProject.Forms.frmResetFlashCards.Visible Then
                                           tmrAnswer.Stop()
                                           GarroNia.My.MyProject.Forms.frmResetFlashCards.chkDropIntoFirstFolder.Checked = True
                                           GarroNia.My.MyProject.Forms.frmResetFlashCards.OK_Button.PerformClick()
                                       End If
                                   End Sub
        tmrAnswer.Start()
        frmMainForm.mnuResetFileSettings.PerformClick()
        tmrAnswer.Dispose()
        With Editor.Files(intFile)
            Assert.All(.Cards, Sub(c) Assert.Equal(0, c.FolderNo))
            Assert.Equal(.Cards.Length, .Folders(0).CardPointer.Length)
            Assert.Null(.Folders(4).CardPointer)
        End With
    End Sub

End Class
