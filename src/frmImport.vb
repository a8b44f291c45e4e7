''' <summary>
''' Builds a list of .box file paths to import and closes with OK or Cancel, leaving the chosen
''' paths in lstFiles. After each add, remove or clear, Clear and OK are enabled just when the list
''' holds at least one path, and Remove follows whether any item is selected.
''' </summary>
Public Class frmImport

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Files_Add()
    End Sub

    Private Sub Files_Add()

        Dim strFile As String

        ' Multiselect lets one pick add several paths, and the start folder comes from the stored
        ' import-dialog settings.
        With Me.OpenFileDialog
            .CheckFileExists = True
            .DefaultExt = "box"
            .Filter = My.Resources.MessageStrings.App_General_SP1Files & Space(1) & "(*.box)|*.box"
            .Multiselect = True
            .InitialDirectory = FileDialogSettings(DialogID.ImportFiles).Path
        End With

        If Me.OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Paths are not checked against the list, so picking a file twice lists it twice;
            ' cancelling adds nothing but still recomputes the buttons.
            For Each strFile In Me.OpenFileDialog.FileNames

                Me.lstFiles.Items.Add(strFile)

            Next

        End If

        Me.btnClear.Enabled = (Me.lstFiles.Items.Count > 0)
        Me.btnOK.Enabled = (Me.lstFiles.Items.Count > 0)

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim i As Integer

        ' Removal runs backwards because each removal shrinks SelectedItems; with three selected,
        ' going forward would remove index 0, then index 1, then fail at index 2.
        For i = Me.lstFiles.SelectedItems.Count - 1 To 0 Step -1
            Me.lstFiles.Items.Remove(Me.lstFiles.SelectedItems.Item(i))
        Next

        Me.btnClear.Enabled = (Me.lstFiles.Items.Count > 0)
        Me.btnOK.Enabled = (Me.lstFiles.Items.Count > 0)

    End Sub

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged

        Me.btnRemove.Enabled = (Me.lstFiles.SelectedItems.Count > 0)

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' The list is known to be empty here, so both buttons are switched off directly instead of
        ' recounted.
        Me.lstFiles.Items.Clear()
        Me.btnClear.Enabled = False
        Me.btnOK.Enabled = False

    End Sub
End Class
