' Runs the study side of the main form: moving between the ten Leitner-style folders of the
' current card file, moving the shown card forward one folder or back to the first one, and
' handling the task list's sorting, column sizing and the "new file" and "new task" commands.
' Every folder action reads and writes Editor.Files(index), where each folder keeps a CardPointer
' array of card indexes and each card records its own FolderNo, so both sides must be updated
' together. After a card is moved, Study_GetIndexOfNextAvailableCardInNextFolder picks the next
' card to show, and Editor_ViewCard and Study_StatusRefresh redraw the form. Folder numbers run 0
' to 9 and wrap back to 0.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes folder intFolderNo the current folder of the current file, updates the card-box
    ''' picture and label colours, and, unless ForceViewCard is False, shows the folder's first
    ''' card. If that folder is empty, it jumps to the next non-empty folder by calling itself with
    ''' that folder's number.
    ''' </summary>
    Public Sub Study_Folder_Change(ByVal intFolderNo As Integer, Optional ByVal ForceViewCard As Boolean = True)

        Dim tmpFileIndex As Integer
        Dim tmpCardIndex As Integer

        ' The file index is read once so that the recursive call below and this call both work on
        ' the same file.
        tmpFileIndex = Editor.CurFileIndex

        ' Only values above 9 are wrapped, and they all become 0, so 10 maps to folder 0. Negative
        ' values are passed through unchanged.
        If intFolderNo > 9 Then
            ' must be the first folder, as this is a cycle, 1 -> 2 -> 3 ... 10 -> 1 etc..
            intFolderNo = 0
        End If
        ' The folder choice is stored on the file before the card check, so an empty folder is
        ' recorded briefly even when control then moves on to another folder.
        Editor.Files(tmpFileIndex).FolderIndex = intFolderNo
        ' The image list is offset by one from the folder number, so folder 0 shows image 1 and
        ' folder 9 shows image 10.
        picCardBox.Image = imglstCardBox.Images(intFolderNo + 1)

        ' Exactly one of the ten labels gets FolderPickerColorActive, the one whose number is
        ' intFolderNo + 1 (label 1 for folder 0). All the others get an inactive colour.
        Select Case intFolderNo

            Case 0
                lblFolderClick1.BackColor = FolderPickerColorActive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            ' In cases 1 to 9 the first label uses FolderPicker1ColorInactive, while labels 2 to
            ' 10 use FolderPickerColorInactive.
            Case 1
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorActive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 2
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorActive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 3
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorActive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 4
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorActive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 5
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorActive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 6
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorActive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 7
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorActive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 8
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorActive
                lblFolderClick10.BackColor = FolderPickerColorInactive
            Case 9
                lblFolderClick1.BackColor = FolderPicker1ColorInactive
                lblFolderClick2.BackColor = FolderPickerColorInactive
                lblFolderClick3.BackColor = FolderPickerColorInactive
                lblFolderClick4.BackColor = FolderPickerColorInactive
                lblFolderClick5.BackColor = FolderPickerColorInactive
                lblFolderClick6.BackColor = FolderPickerColorInactive
                lblFolderClick7.BackColor = FolderPickerColorInactive
                lblFolderClick8.BackColor = FolderPickerColorInactive
                lblFolderClick9.BackColor = FolderPickerColorInactive
                lblFolderClick10.BackColor = FolderPickerColorActive
        End Select

        ' With ForceViewCard False, only the stored folder, the picture and the labels change, and
        ' the shown card is left alone.
        If ForceViewCard Then

            ' A folder with no cards has CardPointer set to Nothing rather than an empty array, so
            ' this check is what detects an empty folder.
            If Editor.Files(tmpFileIndex).Folders(intFolderNo).CardPointer Is Nothing Then
                MsgBox(My.Resources.MessageStrings.frmMain_Study_RecentFolderEmpty, MsgBoxStyle.Information Or _
                       MsgBoxStyle.SystemModal)
                ' The search starts at the empty folder itself and moves upward with wrap-around.
                ' For example, if folders 3 and 4 are empty and folder 5 holds cards, a request
                ' for folder 3 returns the first card of folder 5.
                tmpCardIndex = Study_GetIndexOfNextAvailableCardInNextFolder(Editor.CurFileIndex, intFolderNo)

                ' -1 means all ten folders were empty.
                If tmpCardIndex = -1 Then
                    MsgBox(My.Resources.MessageStrings.frmMain_Study_NoCardsAvailable, MsgBoxStyle.Information Or _
                           MsgBoxStyle.SystemModal)
                    Exit Sub
                Else
                    ' The found card's FolderNo names a non-empty folder, so the nested call
                    ' resets the picture and labels and shows that folder's first card. The Exit
                    ' Sub stops this outer call from reading the empty folder's pointers.
                    Study_Folder_Change(Editor.Files(tmpFileIndex).Cards(tmpCardIndex).FolderNo)
                    Exit Sub
                End If


            End If

            ' Reached only when the folder has at least one pointer, so index 0 exists.
            tmpCardIndex = Editor.Files(tmpFileIndex).Folders(intFolderNo).CardPointer(0)

            ' CardPointer holds indexes into the file's Cards array, so the value read here is a
            ' card index, not a position in the folder.
            Editor_ViewCard(tmpCardIndex, 0)
        End If

    End Sub

    ''' <summary>
    ''' Labels 2 to 10 map to folders 1 to 9, one less than the label's number.
    ''' </summary>
    Private Sub lblFolderClick2_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick2.Click
        Study_Folder_Change(1)
    End Sub
    Private Sub lblFolderClick3_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick3.Click
        Study_Folder_Change(2)
    End Sub
    Private Sub lblFolderClick4_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick4.Click
        Study_Folder_Change(3)
    End Sub
    Private Sub lblFolderClick5_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick5.Click
        Study_Folder_Change(4)
    End Sub
    Private Sub lblFolderClick6_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick6.Click
        Study_Folder_Change(5)
    End Sub
    Private Sub lblFolderClick7_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick7.Click
        Study_Folder_Change(6)
    End Sub
    Private Sub lblFolderClick8_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick8.Click
        Study_Folder_Change(7)
    End Sub
    Private Sub lblFolderClick9_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick9.Click
        Study_Folder_Change(8)
    End Sub
    Private Sub lblFolderClick10_Click(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles lblFolderClick10.Click
        Study_Folder_Change(9)
    End Sub

    ''' <summary>
    ''' Moves the card being shown in the current file back to the first folder.
    ''' </summary>
    Private Sub tsbtnDropIntoFirstFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnDropIntoFirstFolder.Click

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer

        intFileIndex = Editor.CurFileIndex
        ' CardIndex is the file's current card, the one on screen.
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        Study_DropIntoFirstFolder(intFileIndex, intCardIndex)
    End Sub

    ''' <summary>
    ''' Moves a card from its folder to the next higher one, stamps the move date, and then shows
    ''' the card that now follows it. The arguments are declared As Object, so they are used
    ''' late-bound as array indexes.
    ''' </summary>
    Public Sub Study_DropIntoNextFolder(ByVal intFileIndex As Object, ByVal intCardIndex As Object)

        Dim intCardFolderIndex As Integer
        Dim intOldFolderNo As Integer
        Dim intNewFolderNo As Integer
        Dim intCardPointerLength As Integer
        Dim intMaxCardPointerIndex As Integer
        Dim i As Integer
        Dim tmpIntIndex As Integer

        ' RetrieveFolderCardIndex
        ' gets the index of the card in "cards" array pointed to in Folder object.
        intCardFolderIndex = Study_RetrieveFolderCardIndex(intFileIndex, intCardIndex)

        ' get the current folder no of the card
        intOldFolderNo = Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo

        ' The move happens only if the card was found in its folder's pointer list and is not
        ' already in the last folder (9). Otherwise the card stays where it is, but the next-card
        ' display below still runs.
        If Not (intCardFolderIndex = -1) And Not (intOldFolderNo >= 9) Then
            ' first remove the card from the current (old) folder
            intCardPointerLength = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer.Length
            ' This is the new highest index once one entry is removed. For a folder of length 1 it
            ' gives -1, which means the folder becomes empty.
            intMaxCardPointerIndex = intCardPointerLength - 2

            ' must be last index first
            ' note that the array is ALREADY crunched in other parts of program
            If intMaxCardPointerIndex = -1 Then

                ' array is empty
                Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer = Nothing
            Else
                ' Shifts each later pointer down by one over the removed slot. For example,
                ' pointers {4,7,9} with card 7 at position 1 become {4,9,9} after the loop, and
                ' then {4,9} after the ReDim below.
                For i = intCardFolderIndex To intMaxCardPointerIndex
                    Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(i) = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(i + 1)
                Next
                ' Cutting the array one shorter drops the duplicated last entry left by the shift.
                ReDim Preserve Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(intMaxCardPointerIndex)

            End If

            ' now set up a card folder into the next folder and rest of code below here
            ' EDIT: 30/07/05 - bug fix, remove the card (FOR LOOP above) first, then seeing if the next card should treat this card..
            intNewFolderNo = intOldFolderNo + 1

            ' An empty target folder is Nothing, so its length counts as 0. The ReDim below then
            ' creates a one-element array.
            If Editor.Files(intFileIndex).Folders(intNewFolderNo).CardPointer Is Nothing Then
                intCardPointerLength = 0
            Else
                intCardPointerLength = Editor.Files(intFileIndex).Folders(intNewFolderNo).CardPointer.Length
            End If

            ' ReDim with upper bound equal to the old length grows the array by exactly one slot
            ' at the end. The moved card is therefore added after the cards already in the target
            ' folder.
            ReDim Preserve Editor.Files(intFileIndex).Folders(intNewFolderNo).CardPointer(intCardPointerLength)

            ' set the card pointer to the card in the next folder
            Editor.Files(intFileIndex).Folders(intNewFolderNo).CardPointer(intCardPointerLength) = CInt(intCardIndex)
            ' set the new folder number for the card
            Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo = intNewFolderNo

            ' Only the date part is stored as the dropping date, while DateLastStudied below keeps
            ' the full time.
            Editor.Files(intFileIndex).Cards(intCardIndex).FolderDroppingDate = Now.Date
            Editor.Files(intFileIndex).Cards(intCardIndex).IsDueToday = False
            Editor.Files(intFileIndex).DateLastStudied = Now

            ' Marks the file as changed. This happens only when a card was actually moved.
            Editor_CardFile_ChangesMade(intFileIndex)
        End If


        ' From here on the code picks the card to show next. It uses the card's old position,
        ' which now holds the card that followed it, if there is one.
        tmpIntIndex = 0

        ' If the old folder is now empty, or the moved card was its last entry, the search
        ' continues from the following folder. For folder 8 that is 9; for folder 9 it is 10,
        ' which the search wraps to 0. OrElse keeps Length from being read on Nothing.
        If Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer Is Nothing OrElse (intCardFolderIndex > Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer.Length - 1) Then
            ' if the old folder array can be dependant on the card pointer indexes which might have been deleted.
            tmpIntIndex = Study_GetIndexOfNextAvailableCardInNextFolder(intFileIndex, intOldFolderNo + 1)

        Else ' still got cards left in old folder (ELSE because the above code returns (if exited from function))

            'v1.5.41 - for some folder drops, the current index will not be set correctly. This will fix that.
            tmpIntIndex = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(intCardFolderIndex)

        End If

        ' Shows the chosen card and then refreshes the study status display.
        Editor_ViewCard(tmpIntIndex, 0)
        Study_StatusRefresh()

    End Sub
    ''' <summary>
    ''' Moves a card from its folder to the end of the first folder (0), stamps the drop date and
    ''' the study time, and shows the next card of the old folder. Unlike the next-folder drop, it
    ''' has no last-folder limit and leaves IsDueToday as it is.
    ''' </summary>
    Public Sub Study_DropIntoFirstFolder(ByVal intFileIndex As Object, ByVal intCardIndex As Object)

        Dim intCardFolderIndex As Integer
        Dim intOldFolderNo As Integer
        Dim intCardPointerLength As Integer
        Dim intMaxCardPointerIndex As Integer
        Dim i As Integer
        Dim tmpIntIndex As Integer

        ' RetrieveFolderCardIndex
        ' gets the index of the card in "cards" array pointed to in Folder object.
        intCardFolderIndex = Study_RetrieveFolderCardIndex(intFileIndex, intCardIndex)

        ' get the current folder no of the card
        intOldFolderNo = Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo

        ' A card already in folder 0 is also removed and appended again, so it ends up at the end
        ' of folder 0.
        If Not (intCardFolderIndex = -1) Then
            ' first remove the card from the current (old) folder
            intCardPointerLength = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer.Length
            intMaxCardPointerIndex = intCardPointerLength - 2

            ' must be last index first
            ' note that the array is ALREADY crunched in other parts of program
            If intMaxCardPointerIndex = -1 Then

                ' array is empty
                Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer = Nothing
            Else

                ' The same left shift as in Study_DropIntoNextFolder: later pointers close over
                ' the removed slot before the array is cut one shorter.
                For i = intCardFolderIndex To intMaxCardPointerIndex
                    Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(i) = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(i + 1)
                Next
                ReDim Preserve Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(intMaxCardPointerIndex)
            End If

            ' Must re-new the intCardPointerLength var as it's set to the length of the OLD folder
            If Editor.Files(intFileIndex).Folders(0).CardPointer Is Nothing Then
                intCardPointerLength = 0
            Else
                intCardPointerLength = Editor.Files(intFileIndex).Folders(0).CardPointer.Length
            End If

            ' Grows folder 0 by one slot so the card's index can be stored as its last entry.
            ReDim Preserve Editor.Files(intFileIndex).Folders(0).CardPointer(intCardPointerLength)

            ' set the card pointer to the card in the first folder
            Editor.Files(intFileIndex).Folders(0).CardPointer(intCardPointerLength) = CInt(intCardIndex)
        End If

        ' set the new folder number for the card
        Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo = 0

        ' FolderNo, the drop date, DateLastStudied and the change flag are set even when the card
        ' was not found in its folder's pointer list.
        Editor.Files(intFileIndex).Cards(intCardIndex).FolderDroppingDate = Now.Date
        Editor.Files(intFileIndex).DateLastStudied = Now

        ' Marks the file as changed, so it counts as unsaved.
        Editor_CardFile_ChangesMade(intFileIndex)


        tmpIntIndex = 0

        ' This uses the same rule as the next-folder drop: if the old folder ran out or the card
        ' was its last entry, the next card comes from the following folder. If the card came from
        ' folder 0, the old folder is folder 0 itself, and it was just refilled.
        If Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer Is Nothing OrElse (intCardFolderIndex > Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer.Length - 1) Then

            ' already reached the last card? .. Go onto the next folder
            tmpIntIndex = Study_GetIndexOfNextAvailableCardInNextFolder(intFileIndex, intOldFolderNo + 1)

        Else ' still got cards left in old folder (ELSE because the above code returns (if exited from function))

            ' The card that slid into the removed card's old position is shown next. For a card
            ' that was last in folder 0, this is the card itself, which is now back at the end.
            tmpIntIndex = Editor.Files(intFileIndex).Folders(intOldFolderNo).CardPointer(intCardFolderIndex)
        End If

        Editor_ViewCard(tmpIntIndex, 0)
        Study_StatusRefresh()

    End Sub
    ' returns card index of FIRST card in next folder that isn't empty.
    ' starts at the given folderindex and works up (0 -> 9) (will recurse)

    Private l As Integer
    ''' <summary>
    ''' Searches for a non-empty folder and returns a card index, not a folder number. It walks
    ''' folders upward through recursion and counts the calls in the class field l, which every
    ''' return path resets to 0, so each new search starts from zero.
    ''' </summary>
    Public Function Study_GetIndexOfNextAvailableCardInNextFolder(ByVal intFileIndex As Int32, ByVal intFolderIndex As Int32) As Int32

        ' Only the upper bound wraps, so after folder 9 the search continues at folder 0.
        If intFolderIndex > 9 Then
            intFolderIndex = 0
        End If
        ' Folders with no cards are Nothing, so a Nothing check is enough to skip them.
        If Editor.Files(intFileIndex).Folders(intFolderIndex).CardPointer Is Nothing Then
            ' no cards on pointers in next folder, recurse with next folder (or first if it goes to 11 (does while l < 10))
            If l = 10 Then

                ' no cards in ANY folder?
                l = 0
                ' -1 is returned after ten empty folders in a row. The count passes the whole
                ' cycle, so the starting folder is checked twice; for example, a search starting
                ' at 4 looks at 4 through 9, then 0 through 3, then 4 again.
                Return -1
            Else
                l = l + 1
                ' Each empty folder adds one to l before the call moves on to the next folder
                ' number.
                Return Study_GetIndexOfNextAvailableCardInNextFolder(intFileIndex, intFolderIndex + 1)
            End If
        Else
            ' set function to the first pointer in the next folder
            l = 0
            ' Returns the first card of the first non-empty folder found.
            Return Editor.Files(intFileIndex).Folders(intFolderIndex).CardPointer(0)
        End If

    End Function
    ''' <summary>
    ''' Moves the card being shown in the current file up one folder.
    ''' </summary>
    Private Sub tsbtnDropIntoNextFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnDropIntoNextFolder.Click

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        Study_DropIntoNextFolder(intFileIndex, intCardIndex)
    End Sub
    ''' <summary>
    ''' Sorts the task list by the clicked column. A first click on a column sorts ascending, and
    ''' further clicks on the same column switch between ascending and descending. The header icon
    ''' shows the current direction.
    ''' </summary>
    Private Sub lvTasks_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvTasks.ColumnClick

        Dim intColumnIndex As Integer = -1
        Dim i As Integer

        ' The column number is turned into text and back into a number, so intColumnIndex ends up
        ' equal to e.Column. Because of that the -1 checks below never match.
        intColumnIndex = CInt(Val(e.Column.ToString))

        ' Every header first gets image 5. Only the clicked column then gets a direction image.
        For i = 0 To lvTasks.Columns.Count - 1
            lvTasks.Columns(i).ImageIndex = 5
        Next

        ' lvTasksSortColumn is a form field that keeps the last sorted column between clicks. It
        ' is what tells a new column apart from a repeated click.
        If e.Column <> lvTasksSortColumn Then
            ' Set the sort column to the new column.
            lvTasksSortColumn = e.Column
            ' Set the sort order to ascending by default.
            lvTasks.Sorting = System.Windows.Forms.SortOrder.Ascending
            If Not (intColumnIndex = -1) Then
                lvTasks.Columns(intColumnIndex).ImageIndex = 3
            End If
        Else
            ' Determine what the last sort order was and change it.
            If lvTasks.Sorting = System.Windows.Forms.SortOrder.Ascending Then
                lvTasks.Sorting = System.Windows.Forms.SortOrder.Descending
                If intColumnIndex <> -1 Then
                    lvTasks.Columns(intColumnIndex).ImageIndex = 4
                End If
            Else
                lvTasks.Sorting = System.Windows.Forms.SortOrder.Ascending
                If intColumnIndex <> -1 Then
                    lvTasks.Columns(intColumnIndex).ImageIndex = 3 ' ascending icon
                End If
            End If
        End If
        ' Call the sort method to manually sort.
        lvTasks.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItem-comparer object.
        lvTasks.ListViewItemSorter = New ListViewItemComparer(e.Column, lvTasks.Sorting)

    End Sub

    ' v1.2 - fix for flat scrollbars
    Private Sub lvTasks_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTasks.Resize

        Dim intRemainingWidth As Integer
        ' The width left after subtracting 25 and the fixed 120-pixel date column is split in
        ' ninths: 2, 3, 2, 1 and 1, which add up to the whole remainder. For example, a 505-pixel
        ' list leaves 360, which gives widths of 80, 120, 80, 40 and 40.
        intRemainingWidth = (lvTasks.Width - 25) - 120

        colHeaderDate.Width = 120
        ' CInt rounds each share, so the columns together can differ from the remainder by a pixel
        ' or two.
        colHeaderFile.Width = CInt(0.2222222222222222 * intRemainingWidth)
        colHeaderToDo.Width = CInt(0.3333333333333333 * intRemainingWidth)
        colHeaderFolder.Width = CInt(0.2222222222222222 * intRemainingWidth)
        colHeaderTaskType.Width = CInt(0.1111111111111111 * intRemainingWidth)
        colHeaderProgress.Width = CInt(0.1111111111111111 * intRemainingWidth)

    End Sub

    ''' <summary>
    ''' From the welcome, tasks or manager screens, this switches to the editor, which creates the
    ''' new file itself. In any other mode, including the editor, it creates and shows a new file
    ''' directly.
    ''' </summary>
    Private Sub tsmnuNewFlashCardsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmnuNewFlashCardsFile.Click
        Select Case AppInfo.Mode

            Case AppModes.Welcome, AppModes.Tasks, AppModes.Manager
                App_ModeChange(AppModes.Editor, False)
            Case Else
                ' Entering the editor already creates a new file.
                Editor_CreateAndShowNewFile()
        End Select
    End Sub

    ''' <summary>
    ''' Shares the same two-way logic as the menu item above, and also handles the editor's "new
    ''' file" label.
    ''' </summary>
    Private Sub mnuNewCardBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewCardBox.Click, lblEditorNewFile.Click
        Select Case AppInfo.Mode
            Case AppModes.Welcome, AppModes.Tasks, AppModes.Manager
                App_ModeChange(AppModes.Editor, False)
            Case Else
                ' Entering the editor already creates a new file.
                Editor_CreateAndShowNewFile()
        End Select
    End Sub

    ''' <summary>
    ''' Switches to the tasks screen only from the welcome or manager screens. In every mode it then
    ''' goes on to create a task.
    ''' </summary>
    Private Sub mnuNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewTask.Click, ctxmnuTaskNew.Click, lblTasksNew.Click
        Select Case AppInfo.Mode
            Case AppModes.Welcome, AppModes.Manager
                App_ModeChange(AppModes.Tasks, False)
        End Select

        ' The list is refreshed right after creation so that the new task appears in lvTasks.
        Tasks_CreateNewTask(-1, "")
        Tasks_ListRefresh()
    End Sub
End Class
