' A dialog that gathers settings for exporting cards: a card size and a card range. On load it
' fills the size list with four fixed sizes plus a user-defined entry and selects the third. It
' also fills the range from the card count of the editor's current file. Picking a size sets width
' and height, which can only be edited for the user-defined entry. OK closes the dialog only when
' Export_Start returns True, while Cancel always closes it.
Partial Public Class frmExportToWord

    'Called when user clicks "OK"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Start exporting
        If Export_Start() Then
            ' When Export_Start returns False the dialog stays open, so the user can change the
            ' settings and try again.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    'Called when user clicks "Cancel"
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmExportToWord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Load GUI
        GUI_Load()
    End Sub

    'Load GUI
    Public Sub GUI_Load()
        'Get the current file from the editor
        Dim lFileIndex As Integer = Editor.CurFileIndex

        'Add Sizes
        cmbCardSize.Items.Clear()
        cmbCardSize.Items.Add(My.Resources.MessageStrings.frmExport_SizeA4)
        cmbCardSize.Items.Add(My.Resources.MessageStrings.frmExport_SizeA5)
        cmbCardSize.Items.Add(My.Resources.MessageStrings.frmExport_SizeA6)
        cmbCardSize.Items.Add(My.Resources.MessageStrings.frmExport_SizeA7)
        cmbCardSize.Items.Add(My.Resources.MessageStrings.frmExport_UserDefined)
        ' Moving the selection from none to index 2 raises SelectedIndexChanged, which sets width
        ' 148 and height 105 before the form is shown.
        cmbCardSize.SelectedIndex = 2
        '-----------------------------------

        'Select the card range
        If Editor.Files(lFileIndex).Cards.Length = 1 Then
            Me.txtCardRange.Text = "1"
        Else
            ' With 5 cards this gives "1-5"; a single card gets "1" rather than "1-1".
            Me.txtCardRange.Text = "1-" & Editor.Files(lFileIndex).Cards.Length.ToString
        End If
    End Sub

    'Called when user changes the selected card size
    Private Sub cmbCardSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCardSize.SelectedIndexChanged
        ' The indexes follow the order of the entries added in GUI_Load. Index 4, the user-defined
        ' entry, matches no case, so the current values are kept.
        Select Case cmbCardSize.SelectedIndex
            Case 0
                numWidth.Value = 297
                numHeight.Value = 210
            Case 1
                numWidth.Value = 210
                numHeight.Value = 148
            Case 2
                numWidth.Value = 148
                numHeight.Value = 105
            Case 3
                numWidth.Value = 105
                numHeight.Value = 74
        End Select
        ' Only the user-defined entry unlocks manual width and height.
        numWidth.Enabled = (cmbCardSize.SelectedIndex = 4)
        numHeight.Enabled = (cmbCardSize.SelectedIndex = 4)
    End Sub

    Private Sub gbOptions_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbOptions.Enter

    End Sub
End Class
