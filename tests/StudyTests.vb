Imports GarroNia

Public Class StudyTests

    ''' <summary>
    ''' File 0 with six cards: card, folder, days since dropped. Policy: folder n rests n+1 days.
    ''' </summary>
    Private Sub SetUpCards(ByVal frmMainForm As frmMain)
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
            Assert.Equal({2, 0, 5}, .Folders(0).CardPointer)
            Assert.Null(.Folders(1).CardPointer)
            Assert.Equal({3, 1}, .Folders(2).CardPointer)
            Assert.Equal({4}, .Folders(9).CardPointer)
            Assert.Equal({True, False, True, True, False, False}, .Cards.Select(Function(c) c.IsDueToday).ToArray())
            Assert.Equal(1, frmMainForm.Study_RetrieveFolderCardIndex(0, 1))
        End With
    End Sub

    <Fact>
    Public Sub NextDueCardSearchesOnFolderByFolderAndWraps()
        Dim frmMainForm As frmMain = TestApp.Start()
        SetUpCards(frmMainForm)
        Assert.Equal(3, frmMainForm.Study_GetIndexOfNextDueCard(0, 0))
        Assert.Equal(2, frmMainForm.Study_GetIndexOfNextDueCard(0, 3))
        Editor.Files(0).Cards(0).IsDueToday = False
        Editor.Files(0).Cards(3).IsDueToday = False
        Assert.Equal(2, frmMainForm.Study_GetIndexOfNextDueCard(0, 2))
        Editor.Files(0).Cards(2).IsDueToday = False
        Assert.Equal(-1, frmMainForm.Study_GetIndexOfNextDueCard(0, 2))
    End Sub

End Class
