Public Class frmTags

#Region "General form related code"

    Public ScreenKeyboardVisible As Boolean = False

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmTags_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on every activation, so focus returns to the entry box after the keyboard form
        ' is used.
        txtNewTag.Focus()
    End Sub

    Private Sub frmTags_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the keyboard here keeps it from outliving the dialog.
        If frmScreenKeyboard.Visible = True Then frmScreenKeyboard.Close()
    End Sub

    Private Sub frmTags_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This works from any control because the form has KeyPreview set.
        If e.KeyCode = Keys.Escape Then Call cmdClose_Click(sender, e)
    End Sub

    Private Sub frmTags_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Handle screen keyboard
        If Editor.ScreenKeyboard.IsVisible = True Then
            ' Passing Me makes this dialog the owner, so the keyboard stays above it.
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If

        Call Tags_List_Refresh()

        txtNewTag.Text = ""

    End Sub

#End Region

#Region "Tags Module - Misc"

    Public Sub Tags_List_Refresh()
        'this sub refreshes control +lvTags+ with the data from the array +TagsAll()+ and cards array.
        Dim i As Integer
        Dim k As Integer

        'current file and selected card number
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        ' CardIndex must be a valid index into Cards, because Refresh reads that card's Tags
        ' directly.
        Dim CurCardIndex As Integer = Editor.Files(CurFileIndex).CardIndex

        'Prepare lvTags for refresh
        lvTags.Items.Clear()
        ' Ticks set while filling are not user choices (lvTags_ItemChecked).
        Editor.IsLoadingTagsToList = True

        'Cycle through the array of tags
        For i = 0 To Editor.Files(CurFileIndex).TagsAll.Length - 1

            'Only if tag is not empty
            Dim strTagName As String = Editor.Files(CurFileIndex).TagsAll(i).Name
            ' Blank or whitespace-only names are skipped, so Items.Count can be lower than
            ' TagsAll.Length. That count feeds the status text and the free-edition limit.
            If Len(Trim(strTagName)) > 0 Then

                'Create an item in tags' list
                Dim lvItem As ListViewItem
                lvItem = lvTags.Items.Add(strTagName)

                'Mark it as checked if the current card has the same tag
                For k = 0 To Editor.Files(CurFileIndex).Cards(CurCardIndex).Tags.Length - 1
                    ' Matching trims and ignores case. Duplicate entries in the card's Tags only
                    ' check the same item again.
                    If LCase(Trim(strTagName)) = LCase(Trim(Editor.Files(CurFileIndex).Cards(CurCardIndex).Tags(k))) Then
                        lvItem.Checked = True
                    End If
                Next

            End If

        Next

        Editor.IsLoadingTagsToList = False

        'Show number of tags at the status strip
        tslblStatus.Text = lvTags.Items.Count & Space(1) & My.Resources.MessageStrings.frmTags_TagsInTotal

        'Sort tags
        Call lvTags_Sort(0)

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        'this procedure adds a new tag to the list of all tags in the currently opened file and assigns it to the current card.

        'remember current file and card index
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        Dim CurCardIndex As Integer = Editor.Files(CurFileIndex).CardIndex

        'get tags name
        Dim newTagName As String = Trim(Me.txtNewTag.Text)

        'Check whether such tag is not used. If it is used - just check that tag on the form
        Dim intCount As Integer

        ' The limit counts the listed tags of the whole file, not the card's tags, and runs before
        ' any validation, so at 10 or more even re-checking an existing tag is blocked.
        If AppInfo.Edition = AppEditions.Free And Not AppInfo.TrialRunning.Running = True AndAlso lvTags.Items.Count >= 10 Then
            frmFreeEditionLimitations.ShowDialog()
            Exit Sub
        End If

        If newTagName = "" Then
            Beep()
            Exit Sub

        ElseIf InStr(newTagName, ",") > 0 Or InStr(newTagName, "=") > 0 Then
            MsgBox(My.Resources.MessageStrings.frmTags_InvalidTagName, MsgBoxStyle.Critical)
            Exit Sub

        Else
            'Tag name is OK

            For intCount = 0 To Editor.Files(CurFileIndex).TagsAll.Length - 1

                ' Matching trims and ignores case, so " Verb" and "verb" count as one tag and no
                ' second entry is added.
                If LCase(Trim(newTagName)) = LCase(Trim(Editor.Files(CurFileIndex).TagsAll(intCount).Name)) Then
                    'Such tag is already used

                    'Find the list item showing this tag
                    Dim lvExisting As ListViewItem = Nothing
                    For Each lvItem As ListViewItem In lvTags.Items
                        If LCase(Trim(lvItem.Text)) = LCase(Trim(newTagName)) Then lvExisting = lvItem
                    Next

                    ' If no list item shows the tag, or it is already checked, nothing changes.
                    If lvExisting Is Nothing OrElse lvExisting.Checked = True Then
                        'The card is already assigned this tag
                        Exit Sub
                    Else
                        'Card is not assigned such a tag, so just assign it
                        ' Checking the item puts the tag on the card and counts it (lvTags_ItemChecked).
                        lvExisting.Checked = True
                        Exit Sub
                    End If

                End If

            Next

        End If

        'Add the tag
        frmMain.Editor_TagsFileList_AddItem(CurFileIndex, newTagName)
        ' The tag goes into the file list first, then onto the current card.
        frmMain.Editor_TagsCardList_AddItem(CurFileIndex, CurCardIndex, newTagName)

        'Update the form with the new tag
        Call Tags_List_Refresh()

        'Reset the tag entry and focus to it
        txtNewTag.Text = ""
        txtNewTag.Focus()

    End Sub

    Private Sub txtNewTag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewTag.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call cmdAdd_Click(sender, e)
        End If
    End Sub

    Private Sub lvTags_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvTags.ColumnClick
        'sort listview according to the column clicked
        Call lvTags_Sort(e.Column)
    End Sub
    Public Sub lvTags_Sort(ByVal intColIndex As Integer)
        'sort by the specified column
        lvTags.ListViewItemSorter = New ListViewItemComparer(intColIndex)
        'Perform the sort
        lvTags.Sort()
    End Sub

    Private Sub lvTags_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvTags.ItemChecked
        If Editor.IsLoadingTagsToList = True Then Exit Sub
        frmMain.Editor_TagsCardList_SetItem(Editor.CurFileIndex, Editor.Files(Editor.CurFileIndex).CardIndex, e.Item.Text, e.Item.Checked)
    End Sub

    Private Sub lvTags_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTags.SelectedIndexChanged
    End Sub

#End Region

#Region "Screen Keyboard - I/O"

    Private Sub txtNewTag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewTag.Enter, txtNewTag.GotFocus
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmTagstxtNewTag
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        If frmScreenKeyboard.Visible = False Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

#End Region

End Class
