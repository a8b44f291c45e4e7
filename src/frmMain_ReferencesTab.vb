Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Formatting "

#End Region

#Region " Reference / Sources "

    Private Sub tsbtnAddReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnAddReference.Click, tsbtnAddReference2.Click
        ' Each of the three toolbar handlers stores the current card side with Editor_SaveCardSide
        ' before changing that side's references. Both add buttons lead here.
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        Editor_SaveCardSide(Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide)
        Editor_References_Add(CurFileIndex, Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide)
    End Sub

    Private Sub tsbtnEditReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnEditReference.Click, lvSources.DoubleClick
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        ' A double-click with nothing selected, or a button press without a selection, does
        ' nothing.
        If lvSources.SelectedItems.Count = 0 Then Exit Sub
        Editor_SaveCardSide(Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide)
        ' The Tag, not the item's position, gives the index into the side's array, so the right
        ' entry is edited even after sorting.
        Editor_References_Edit(CurFileIndex, Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide, CInt(lvSources.SelectedItems(0).Tag))
    End Sub

    Private Sub tsbtnRemoveReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnRemoveReference.Click
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        If lvSources.SelectedItems.Count = 0 Then Exit Sub
        Editor_SaveCardSide(Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide)
        Editor_References_Remove(CurFileIndex, Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide, CInt(lvSources.SelectedItems(0).Tag))
    End Sub

    Private Sub lvSources_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSources.Click
        ' Edit and Remove are enabled only by a click that leaves an item selected. Each reload of
        ' the list turns both off again.
        tsbtnEditReference.Enabled = (lvSources.SelectedItems.Count > 0)
        tsbtnRemoveReference.Enabled = (lvSources.SelectedItems.Count > 0)
    End Sub

    Private Sub lvSources_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSources.ColumnClick
        ' A new comparer is made for the clicked column on every click. Sorting moves items only,
        ' and their Tags keep their array indices.
        lvSources.ListViewItemSorter = New ListViewItemComparer(e.Column)
        lvSources.Sort()
    End Sub

    Private Sub lvSources_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSources.Resize
        ' Same shares as frmSourcesEdit.LvSource_ResizeCols; 25 = scrollbar width.
        Dim s As Integer = lvSources.Width - 25
        ' The shares add up to 1.0 of s. For a width of 525, s is 500 and the columns get 50, 100,
        ' 150, 50, 50, 50 and 50.
        lvSources.Columns(0).Width = 0.1 * s
        lvSources.Columns(1).Width = 0.2 * s
        lvSources.Columns(2).Width = 0.3 * s
        lvSources.Columns(3).Width = 0.1 * s
        lvSources.Columns(4).Width = 0.1 * s
        lvSources.Columns(5).Width = 0.1 * s
        lvSources.Columns(6).Width = 0.1 * s
    End Sub

    ''' <summary>
    ''' Fills lvSources with the references of one card side. Each item's Tag holds its index in
    ''' ReferencesFront/Back, so edit and remove still work after the list is sorted.
    ''' </summary>
    Public Sub Editor_ViewCard_LoadReferencesToList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        ' This is Nothing when the side has no references, and the list is then left empty.
        Dim strRefs() As String = Editor_References_Get(intFileIndex, intCardIndex, intCardSide)
        Dim strValues() As String
        Dim lvitItem As ListViewItem
        Dim i, j As Integer

        lvSources.Items.Clear()
        If strRefs IsNot Nothing Then
            For i = 0 To strRefs.Length - 1
                ' Empty entries are skipped, but i still counts them, so the Tag stays the array
                ' index. For example, {"A;…", "", "B;…"} gives two items with Tags 0 and 2.
                If strRefs(i) <> "" Then
                    ' The first field, the RefKey, is the item text, and the remaining fields fill
                    ' the subitems in order.
                    strValues = strRefs(i).Split(";"c)
                    lvitItem = lvSources.Items.Add(strValues(0))
                    For j = 1 To strValues.Length - 1
                        lvitItem.SubItems.Add(strValues(j))
                    Next
                    lvitItem.Tag = i
                End If
            Next
        End If
        ' The icon shows only while at least one reference is listed.
        picIconReferences.Visible = (lvSources.Items.Count > 0)
        tsbtnEditReference.Enabled = False
        tsbtnRemoveReference.Enabled = False
    End Sub

    Public Sub Editor_References_Add(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Dim strRefs() As String = Editor_References_Get(intFileIndex, intCardIndex, intCardSide)
        Dim strReference As String
        Dim intCount As Integer

        ' Switches to the references tab, so the list being changed is in view.
        Me.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.ACTIVE_REFERENCES

        'Free edition: references per card (front and back together), as for pictures and tables
        If AppInfo.Edition = AppEditions.Free And Not AppInfo.TrialRunning.Running Then
            With Editor.Files(intFileIndex).Cards(intCardIndex)
                ' A side counts as empty when it is Nothing or its first entry is "".
                If .ReferencesFront Is Nothing OrElse .ReferencesFront(0) = "" Then
                    If .ReferencesBack Is Nothing OrElse .ReferencesBack(0) = "" Then
                        intCount = 0
                    Else
                        intCount = .ReferencesBack.Length
                    End If
                ElseIf .ReferencesBack Is Nothing OrElse .ReferencesBack(0) = "" Then
                    intCount = .ReferencesFront.Length
                Else
                    ' For example, 3 front references and 2 back references give 5, which reaches
                    ' the limit.
                    intCount = .ReferencesBack.Length + .ReferencesFront.Length
                End If
            End With
            If intCount >= 5 Then
                frmFreeEditionLimitations.ShowDialog()
                ' After the limitation dialog closes, adding goes on only if a trial is now
                ' running.
                If Not AppInfo.TrialRunning.Running Then Exit Sub
            End If
        End If

        strReference = Editor_References_Dialog("")
        ' An empty result means the dialog was cancelled, and the card is left unchanged.
        If strReference = "" Then Exit Sub

        ' ReDim Preserve makes a new array, so a list shared with a copied card stays apart.
        If strRefs Is Nothing Then
            ReDim strRefs(0)
        Else
            ReDim Preserve strRefs(strRefs.Length)
        End If
        ' A new reference always goes at the end, so existing Tags stay valid.
        strRefs(strRefs.Length - 1) = strReference
        ' The new line is entered in the file's list before it is stored on the card side.
        Editor_FileReferences_Add(intFileIndex, strReference)
        Editor_References_Set(intFileIndex, intCardIndex, intCardSide, strRefs)
    End Sub

    Public Sub Editor_References_Edit(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)
        Dim strRefs() As String = Editor_References_Get(intFileIndex, intCardIndex, intCardSide)
        Dim strReference As String

        ' intItemIndex comes from the selected item's Tag and must be a valid index in this side's
        ' array.
        strReference = Editor_References_Dialog(strRefs(intItemIndex))
        If strReference = "" Then Exit Sub

        ' A copy, because cards copied by the card manager share the array with their source.
        strRefs = CType(strRefs.Clone(), String())
        strRefs(intItemIndex) = strReference
        ' If the RefKey was changed, the file's list gains a new line and the line with the old
        ' key stays.
        Editor_FileReferences_Add(intFileIndex, strReference)
        Editor_References_Set(intFileIndex, intCardIndex, intCardSide, strRefs)
    End Sub

    ''' <summary>Removes a reference from the card side only; the file's list keeps it.</summary>
    Public Sub Editor_References_Remove(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)
        ' The side must have references, as it does whenever an item is selected. The List is a
        ' copy, so the card's own array is not touched.
        Dim lstRefs As New List(Of String)(Editor_References_Get(intFileIndex, intCardIndex, intCardSide))

        ' Later references move down by one, and the reload then gives them new Tags.
        lstRefs.RemoveAt(intItemIndex)
        ' An empty list is Nothing, as the readers expect.
        If lstRefs.Count = 0 Then
            Editor_References_Set(intFileIndex, intCardIndex, intCardSide, Nothing)
        Else
            Editor_References_Set(intFileIndex, intCardIndex, intCardSide, lstRefs.ToArray())
        End If
    End Sub

    ''' <summary>
    ''' Appends a reference to the file's list of all references (ReferencesAll); a line with the
    ''' same RefKey (the text before the first ";") is replaced.
    ''' </summary>
    Public Sub Editor_FileReferences_Add(ByVal intFileIndex As Integer, ByVal strReference As String)
        Dim i As Integer
        With Editor.Files(intFileIndex)
            ' Only the RefKeys, field 0, are compared. For example, "K1;Smith;…" replaces an
            ' existing "K1;Jones;…". ReferencesAll must not be Nothing here, because its Length is
            ' read.
            For i = 0 To .ReferencesAll.Length - 1
                If Split(.ReferencesAll(i), ";")(0) = Split(strReference, ";")(0) Then
                    .ReferencesAll(i) = strReference
                    Exit Sub
                End If
            Next
            ' No line has the same key, so the array grows by one and the line goes last.
            ReDim Preserve .ReferencesAll(.ReferencesAll.Length)
            .ReferencesAll(.ReferencesAll.Length - 1) = strReference
        End With
    End Sub

    Private Function Editor_References_Get(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer) As String()
        ' Any side value other than Front reads the back.
        If intCardSide = CardSideEnum.Front Then
            Return Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesFront
        Else
            Return Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesBack
        End If
    End Function

    Private Sub Editor_References_Set(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal strRefs() As String)
        If intCardSide = CardSideEnum.Front Then
            Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesFront = strRefs
        Else
            Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesBack = strRefs
        End If
        ' Every write reloads the list and marks the file as changed, so the callers do neither
        ' themselves.
        Editor_ViewCard_LoadReferencesToList(intFileIndex, intCardIndex, intCardSide)
        Editor_CardFile_ChangesMade(intFileIndex)
    End Sub

    ''' <summary>
    ''' Shows frmSourcesEdit filled with a reference line ("" for a new one) and returns the
    ''' edited line RefKey;Author;Title;Edition;Date;Publisher;Page, or "" when cancelled.
    ''' </summary>
    Private Function Editor_References_Dialog(ByVal strReference As String) As String
        ' Splitting "" gives one empty field, and the ReDim then pads the array to the seven
        ' fields the form needs.
        Dim strValues() As String = Split(strReference, ";")
        Dim strResult As String = ""

        ' Missing fields stay empty.
        ReDim Preserve strValues(6)

        ' The search window and the screen keyboard are closed before the modal dialog opens, and
        ' the keyboard is shown again after it closes.
        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()
        With frmSourcesEdit
            .txtRefKey.Text = strValues(0)
            .txtAuthor.Text = strValues(1)
            .txtTitle.Text = strValues(2)
            .txtEdition.Text = strValues(3)
            ' A date field that cannot be parsed, such as the empty one of a new reference, shows
            ' today's date.
            If IsDate(strValues(4)) Then .dtpDate.Value = CDate(strValues(4)) Else .dtpDate.Value = Today
            .txtPublisher.Text = strValues(5)
            .txtPageAddress.Text = strValues(6)
            ' OK only hides the dialog, so its Load does not run again to list new references.
            .References_LoadToList()
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' The short date is what frmSourcesEdit reads back with CDate.
                strResult = Join(New String() {.txtRefKey.Text, .txtAuthor.Text, .txtTitle.Text, .txtEdition.Text, _
                    .dtpDate.Value.ToShortDateString, .txtPublisher.Text, .txtPageAddress.Text}, ";")
            End If
        End With
        Editor_ScreenKeyboard_Reshow()

        ' On OK the result is never "", because it always holds the separators and a date, so ""
        ' means only that the dialog was cancelled.
        Return strResult
    End Function

#End Region

#Region " Audio Files "

#End Region

End Class
