' Provides a dialog for editing the source references of the editor's current file. On load it
' sizes the list columns and fills the list by splitting each of the file's ReferencesAll lines on
' semicolons. Clicking a row copies its fields into the text boxes and date picker. OK is accepted
' only when no text field holds a semicolon; it then hides the dialog with an OK result, while
' Cancel closes it. The AuthorFocusDone flag is shared by Activated, OK and FormClosing to give
' the author box focus once per opening, and the on-screen keyboard form is shown with the dialog
' when enabled and closed with it.
Imports GarroNia.GeneralModule
Imports System.Windows.Forms

Public Class frmSourcesEdit

    ''' <summary>
    ''' Set on the first activation, then cleared on OK and on closing so the next opening focuses
    ''' the author box again.
    ''' </summary>
    Private AuthorFocusDone As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Entry_IsValid() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' The dialog is hidden rather than closed, so FormClosing does not run; that is why
            ' the flag is reset here as well.
            Me.Hide()
            AuthorFocusDone = False
            frmMain.Focus()
        End If
    End Sub

    Function Entry_IsValid() As Boolean

        ' References are stored as semicolon-delimited lines, so a semicolon inside a field would
        ' split into extra columns when the list is reloaded.
        If Me.txtRefKey.Text.Contains(";") _
        OrElse Me.txtAuthor.Text.Contains(";") _
        OrElse Me.txtEdition.Text.Contains(";") _
        OrElse Me.txtTitle.Text.Contains(";") _
        OrElse Me.txtPublisher.Text.Contains(";") _
        OrElse Me.txtPageAddress.Text.Contains(";") Then
            MsgBox(LocString.ErrorInvalidSourceEntries(AppInfo.LocalLang), MsgBoxStyle.Critical)
            Return False
        Else
            Return True
        End If

    End Function

#Region "Form Control"

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSourcesEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires after Load and on every return to the dialog; the author box takes focus
        ' only on the first activation after opening, over the reference key focused in Load.
        If Not AuthorFocusDone Then
            AuthorFocusDone = True
            If Me.txtAuthor.CanFocus Then Me.txtAuthor.Focus()
        End If
    End Sub

    Private Sub frmSourcesEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frmScreenKeyboard.Visible Then frmScreenKeyboard.Close()
        AuthorFocusDone = False
    End Sub

    Private Sub frmSourcesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LvSource_ResizeCols()
        References_LoadToList()

        If Editor.ScreenKeyboard.IsVisible Then
            frmScreenKeyboard.Show(Me)
            frmScreenKeyboard.ArrangePosition(Me)
        End If
        If Me.txtRefKey.CanFocus Then Me.txtRefKey.Focus()

    End Sub

    Public Sub References_LoadToList()

        Dim Lines As String()
        Const Delimit As Char = ";"

        Me.lvSources.Items.Clear()

        ' Each non-empty line becomes one row: "K1;Smith;Title" gives an item with text K1 and
        ' subitems Smith and Title, and empty lines add nothing.
        Lines = Editor.Files(Editor.CurFileIndex).ReferencesAll

        Dim lvitItem As ListViewItem
        Dim Values As String()
        Dim i, j As Integer

        For i = 0 To Lines.Length - 1
            If Lines(i) <> "" Then
                Values = Lines(i).Split(Delimit)
                lvitItem = Me.lvSources.Items.Add(Values(0))

                For j = 1 To Values.Length - 1
                    lvitItem.SubItems.Add(Values(j))
                Next
            End If
        Next

    End Sub

    Public Sub LvSource_ResizeCols()
        '-- Resizes the columns in the Sources Listview
        Dim s As Integer = Me.lvSources.Width - 25
        '-- Me.lvSources.Width - ScrollbarWidth
        '   ScrollbarWidth = 25

        Me.lvSources.Columns(0).Width = 0.1 * s
        ' The fractions across the seven columns add up to 1.0 of s; for a 525-pixel list, s is
        ' 500, giving widths of 50, 100 and 150, then 50 for each remaining column.
        Me.lvSources.Columns(1).Width = 0.2 * s
        Me.lvSources.Columns(2).Width = 0.3 * s
        Me.lvSources.Columns(3).Width = 0.1 * s
        Me.lvSources.Columns(4).Width = 0.1 * s
        Me.lvSources.Columns(5).Width = 0.1 * s
        Me.lvSources.Columns(6).Width = 0.1 * s

    End Sub

    Private Sub lvSources_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSources.Click
        '-- Load selected Listview item into the textboxes.
        If Me.lvSources.Items.Count > 0 And Me.lvSources.SelectedIndices.Count > 0 Then
            ' Only the first selected row is loaded.
            Dim lvwItem As ListViewItem = Me.lvSources.Items(Me.lvSources.SelectedIndices(0))
            Me.txtRefKey.Text = lvwItem.Text
            ' SubItems(0) is the item text itself, so indexes 1 to 6 are the values after the key,
            ' and the row must hold all seven values.
            Me.txtAuthor.Text = lvwItem.SubItems(1).Text
            Me.txtTitle.Text = lvwItem.SubItems(2).Text
            Me.txtEdition.Text = lvwItem.SubItems(3).Text
            ' The date column must hold text that CDate can parse, or the conversion raises an
            ' exception.
            Me.dtpDate.Text = CStr(CDate(lvwItem.SubItems(4).Text))
            Me.txtPublisher.Text = lvwItem.SubItems(5).Text
            Me.txtPageAddress.Text = lvwItem.SubItems(6).Text
            lvwItem = Nothing
        End If
    End Sub

    Private Sub lvSources_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) _
    Handles lvSources.ColumnClick
        ' A new comparer is built for the clicked column index on each click before the list is
        ' sorted.
        Me.lvSources.ListViewItemSorter = New ListViewItemComparer(e.Column)
        Me.lvSources.Sort()
    End Sub

    Private Sub lvSources_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSources.SelectedIndexChanged

    End Sub

#End Region

#Region "TextBox Controls"

    Private Sub txtRefKey_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRefKey.Enter
        ' Each field writes its own distinct value to Editor.ScreenKeyboard.Focus when entered.
        Editor.ScreenKeyboard.Focus = 6
    End Sub

    Private Sub txtAuthor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthor.Enter
        Editor.ScreenKeyboard.Focus = 7
    End Sub

    Private Sub txtTitle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Enter
        Editor.ScreenKeyboard.Focus = 8
    End Sub

    Private Sub txtEdition_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEdition.Enter
        Editor.ScreenKeyboard.Focus = 9
    End Sub

    Private Sub txtPublisher_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPublisher.Enter
        Editor.ScreenKeyboard.Focus = 10
    End Sub

    Private Sub txtPageAddress_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPageAddress.Enter
        Editor.ScreenKeyboard.Focus = 11
    End Sub

#End Region

    Private Sub dtpDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Enter
        Editor.ScreenKeyboard.Focus = 99
    End Sub

    Private Sub btnScreenKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        If Not (frmScreenKeyboard.Visible) Then
            ' Unlike Load, this shows the keyboard without passing the dialog as its owner.
            frmScreenKeyboard.Show()
            frmScreenKeyboard.ArrangePosition(Me)
        End If
    End Sub

End Class
