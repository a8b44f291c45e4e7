''' <summary>
''' Edits the categories of the current file (Editor.Files().Categories). Slot 0 is the reserved
''' "no category" and is not listed. Opened by frmMain.btnCategoriesEdit_Click, which refills
''' cmbCategories afterwards.
''' </summary>
Public Class frmCategories

#Region "General form related code"

    ''' <summary>
    ''' Closing by the button and by Escape (see the KeyDown handler) both end here, so any later
    ''' cleanup belongs in FormClosing.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCategories_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus returns to the entry box after the keyboard form is used.
        txtNewCat.Focus()
    End Sub

    Private Sub frmCategories_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frmScreenKeyboard.Visible = True Then frmScreenKeyboard.Close()
    End Sub

    Private Sub frmCategories_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only if KeyPreview is set, because otherwise the focused text box
        ' receives the key first.
        If e.KeyCode = Keys.Escape Then Call cmdClose_Click(sender, e)
    End Sub

    Private Sub frmCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Handle screen keyboard
        If Editor.ScreenKeyboard.IsVisible = True Then
            ' The keyboard is shown owned by this form so that it stays above it; FormClosing
            ' closes it again.
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If

        ' The list is filled from the current file each time the form loads, so it always shows
        ' the file's present state.
        Call Categories_List_Refresh()

        txtNewCat.Text = ""

    End Sub

#End Region

#Region "Categories"

    ''' <summary>
    ''' Slots 1 and up are listed in array order, so list position n holds category slot n + 1.
    ''' </summary>
    Public Sub Categories_List_Refresh()
        Dim i As Integer
        lstCategories.Items.Clear()
        For i = 1 To Editor.Files(Editor.CurFileIndex).Categories.Length - 1
            lstCategories.Items.Add(Editor.Files(Editor.CurFileIndex).Categories(i))
        Next
    End Sub

    ''' <summary>Index of a category in the current file (trimmed, any case), or -1.</summary>
    Private Function Categories_IndexOf(ByVal strCategory As String) As Integer
        Dim i As Integer
        For i = 1 To Editor.Files(Editor.CurFileIndex).Categories.Length - 1
            ' Names are compared trimmed and without case, so " Verbs" and "verbs" count as the
            ' same category.
            If LCase(Trim(Editor.Files(Editor.CurFileIndex).Categories(i))) = LCase(Trim(strCategory)) Then Return i
        Next
        ' Slot 0 is never returned because the loop starts at 1, so callers can treat any result
        ' below 1 as not found.
        Return -1
    End Function

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        Dim strNewCat As String = Trim(Me.txtNewCat.Text)
        Dim intCount As Integer

        ' A name that is only blanks trims to "" and is refused with a beep.
        If strNewCat = "" Then
            Beep()
            Exit Sub
        End If

        ' An existing category is only selected.
        If Categories_IndexOf(strNewCat) > 0 Then
            ' The stored spelling is selected, since the list holds the stored strings and not the
            ' typed ones.
            lstCategories.SelectedItem = Editor.Files(CurFileIndex).Categories(Categories_IndexOf(strNewCat))
            Exit Sub
        End If

        'Free edition: categories per file (slot 0 does not count)
        If AppInfo.Edition = AppEditions.Free And Not AppInfo.TrialRunning.Running Then
            ' Length - 1 leaves out the reserved slot; with 11 slots there are already 10 real
            ' categories, so the limit applies.
            If Editor.Files(CurFileIndex).Categories.Length - 1 >= 10 Then
                frmFreeEditionLimitations.ShowDialog()
                ' The limitations dialog can start the trial; the add goes on only if a trial is
                ' now running.
                If Not AppInfo.TrialRunning.Running Then Exit Sub
            End If
        End If

        intCount = Editor.Files(CurFileIndex).Categories.Length
        ' ReDim Preserve to the old length adds one slot at the end, so existing categories keep
        ' their indexes.
        ReDim Preserve Editor.Files(CurFileIndex).Categories(intCount)
        Editor.Files(CurFileIndex).Categories(intCount) = strNewCat

        Call Categories_List_Refresh()
        ' The list is rebuilt first so that the new entry exists before it is selected.
        lstCategories.SelectedItem = strNewCat

        txtNewCat.Text = ""
        txtNewCat.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the selected category from the file; cards that carried it get no category.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        Dim intIndex As Integer
        Dim i As Integer

        If lstCategories.SelectedItem Is Nothing Then Exit Sub
        ' The selected text is looked up again, so the slot that gets removed is the stored one.
        intIndex = Categories_IndexOf(CStr(lstCategories.SelectedItem))
        If intIndex < 1 Then Exit Sub

        With Editor.Files(CurFileIndex)
            For i = 0 To .Cards.Length - 1
                ' Cards are matched with the same trimmed, case-free rule, and each card that
                ' carried the category is set to "", meaning no category.
                If LCase(Trim(.Cards(i).Category)) = LCase(Trim(.Categories(intIndex))) Then .Cards(i).Category = ""
            Next
            ' Copying into a List removes the slot while keeping the order; later categories move
            ' down one slot and slot 0 stays in place.
            Dim lstCats As New List(Of String)(.Categories)
            lstCats.RemoveAt(intIndex)
            .Categories = lstCats.ToArray()
        End With

        Call Categories_List_Refresh()
    End Sub

    Private Sub txtNewCat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCat.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the entry box adds, just as the Add button does.
            Call cmdAdd_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Screen Keyboard - I/O"

    Private Sub txtNewCat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewCat.Enter, txtNewCat.GotFocus
        ' Typing on the screen keyboard goes to the control named in Editor.ScreenKeyboard.Focus.
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmCategoriestxtNewCat
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        If frmScreenKeyboard.Visible = False Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

#End Region

End Class
