Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Study folders"

    ''' <summary>
    ''' The card's position in the pointer list of its folder, or -1 when it is not listed.
    ''' </summary>
    Public Function Study_RetrieveFolderCardIndex(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer) As Integer

        Dim intPointers() As Integer = Editor.Files(intFileIndex).Folders(Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo).CardPointer

        If intPointers Is Nothing Then Return -1
        Return Array.IndexOf(intPointers, intCardIndex)

    End Function

    ''' <summary>
    ''' A card is due once it has rested in its folder for the days the revision policy gives
    ''' that folder.
    ''' </summary>
    Public Sub Editor_CheckCardDueDate(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer)

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            .IsDueToday = DateDiff(DateInterval.Day, .FolderDroppingDate.Date, Today) >= Settings.RevisionPolicy(.FolderNo)
        End With

    End Sub

    ''' <summary>
    ''' Builds Folders(0..9) from each card's FolderNo, the card longest in a folder first (cards
    ''' dropped on the same day keep their card order), and checks every card's due date. An
    ''' empty folder stays Nothing.
    ''' </summary>
    Public Sub Study_Folders_Rebuild(ByVal intFileIndex As Integer)

        Dim intFolderNo As Integer
        Dim intCardIndex As Integer
        Dim lstPointers As List(Of Integer)

        ReDim Editor.Files(intFileIndex).Folders(9)

        For intFolderNo = 0 To 9
            lstPointers = New List(Of Integer)
            For intCardIndex = 0 To Editor.Files(intFileIndex).Cards.Length - 1
                If Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo = intFolderNo Then lstPointers.Add(intCardIndex)
            Next
            If lstPointers.Count > 0 Then
                Editor.Files(intFileIndex).Folders(intFolderNo).CardPointer = lstPointers.OrderBy(Function(intCard) Editor.Files(intFileIndex).Cards(intCard).FolderDroppingDate.Date).ToArray()
            End If
        Next

        For intCardIndex = 0 To Editor.Files(intFileIndex).Cards.Length - 1
            Editor_CheckCardDueDate(intFileIndex, intCardIndex)
        Next

    End Sub

    ''' <summary>
    ''' The first due card after the given card: the rest of its folder, then the following
    ''' folders (after folder 10 comes folder 1), ending with the card itself. -1 when none is due.
    ''' </summary>
    Public Function Study_GetIndexOfNextDueCard(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer) As Integer

        Dim lstCards As New List(Of Integer)
        Dim intStartFolder As Integer = Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo
        Dim intPosition As Integer
        Dim i As Integer

        For i = 0 To 9
            If Editor.Files(intFileIndex).Folders((intStartFolder + i) Mod 10).CardPointer IsNot Nothing Then
                lstCards.AddRange(Editor.Files(intFileIndex).Folders((intStartFolder + i) Mod 10).CardPointer)
            End If
        Next

        ' The start folder comes first in the list, so the folder position is the list position.
        intPosition = Study_RetrieveFolderCardIndex(intFileIndex, intCardIndex)

        For i = 1 To lstCards.Count
            If Editor.Files(intFileIndex).Cards(lstCards((intPosition + i) Mod lstCards.Count)).IsDueToday Then
                Return lstCards((intPosition + i) Mod lstCards.Count)
            End If
        Next

        Return -1

    End Function

    Private Sub mnuGoToNextDueCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoToNextDueCard.Click, tsbtnNextDueCard.Click

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer

        intCardIndex = Study_GetIndexOfNextDueCard(intFileIndex, Editor.Files(intFileIndex).CardIndex)

        If intCardIndex = -1 Then
            MsgBox(My.Resources.MessageStrings.frmMain_Study_NoCardsAvailable, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        Study_Folder_Change(Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo, False)
        Editor_ViewCard(intCardIndex, 0)
        Study_StatusRefresh()

    End Sub

    Private Sub mnuGoToRandomCardFromRecentFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoToRandomCardFromRecentFolder.Click

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intPointers() As Integer = Editor.Files(intFileIndex).Folders(Editor.Files(intFileIndex).FolderIndex).CardPointer

        If intPointers Is Nothing Then
            MsgBox(My.Resources.MessageStrings.frmMain_Study_RecentFolderEmpty, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        Randomize()
        Editor_ViewCard(intPointers(Int(intPointers.Length * Rnd())), 0)

    End Sub

    ''' <summary>
    ''' With "Drop Cards into First Folder" ticked, every card goes back to folder 1 with
    ''' today's date.
    ''' </summary>
    Private Sub mnuResetFileSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetFileSettings.Click

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer

        If frmResetFlashCards.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        If frmResetFlashCards.chkDropIntoFirstFolder.Checked Then
            For intCardIndex = 0 To Editor.Files(intFileIndex).Cards.Length - 1
                Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo = 0
                Editor.Files(intFileIndex).Cards(intCardIndex).FolderDroppingDate = Today
            Next
            Study_Folders_Rebuild(intFileIndex)
            Editor_CardFile_ChangesMade(intFileIndex)
            Editor_ViewCard(Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide)
        End If

    End Sub

    Private Sub dtpFolderDroppingDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFolderDroppingDate.ValueChanged

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer

        ' Values set while a card is loaded are the card's own.
        If Editor.IsLoadingCard Then Exit Sub

        intCardIndex = Editor.Files(intFileIndex).CardIndex
        Editor.Files(intFileIndex).Cards(intCardIndex).FolderDroppingDate = dtpFolderDroppingDate.Value.Date
        Editor_CheckCardDueDate(intFileIndex, intCardIndex)
        Editor_CardFile_ChangesMade(intFileIndex)

    End Sub

    ''' <summary>
    ''' Welcome links: the recent study files carry their path in Tag; "Open" has none and asks
    ''' for a file, as has the study panel's "Click here" label.
    ''' </summary>
    Private Sub lblStudyRecentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStudyOpenFile.Click, lblFileLoad.Click, lblStudyRecentFile0.Click, lblStudyRecentFile1.Click, lblStudyRecentFile2.Click, lblStudyRecentFile3.Click, lblStudyRecentFile4.Click

        App_ModeChange(AppModes.Study, False)
        Editor_SelectAndOpenFile(CStr(CType(sender, Label).Tag))

    End Sub

#End Region

End Class
