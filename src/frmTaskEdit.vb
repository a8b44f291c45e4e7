''' <summary>
''' Dialog for creating or editing a task: a date, a .spbox file path, to-do text, a folder and a
''' recurrence pattern with an end rule. The caller puts a task index in Tag, and Load fills the
''' folder list, sets default selections, then copies that task's stored values into the controls.
''' Radio-button handlers enable only the inputs for the chosen option. OK succeeds only for an
''' existing .spbox file, and then the form is hidden rather than closed, so the caller can still
''' read the controls.
''' </summary>
Public Class frmTaskEdit

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' "And" does not short-circuit, so both tests always run; LCase makes the extension test
        ' case-insensitive, so "Plan.SPBOX" passes.
        If My.Computer.FileSystem.FileExists(txtFilePath.Text) And LCase(txtFilePath.Text).EndsWith(".spbox") Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Else
            ' Exit Sub leaves DialogResult unset, so the dialog stays open for correction.
            MsgBox(LocString.TasksSpecifyFile(AppInfo.LocalLang), MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub optRecurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRecurrent.CheckedChanged
        gbRecEnd.Enabled = optRecurrent.Checked
        gbRecPattern.Enabled = optRecurrent.Checked
    End Sub

    Private Sub optEveryXDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEveryXDay.CheckedChanged
        numXDay.Enabled = optEveryXDay.Checked
    End Sub

    Private Sub optAfterXOccurrences_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAfterXOccurrences.CheckedChanged
        numXOccurrences.Enabled = optAfterXOccurrences.Checked
    End Sub

    Private Sub optEndByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEndByDate.CheckedChanged
        dtpEndByDate.Enabled = optEndByDate.Checked
    End Sub

    ''' <summary>
    ''' The folder list must be filled before index 0 is selected, or the assignment is out of
    ''' range; the defaults are set before loading so a stored task overrides them.
    ''' </summary>
    Private Sub frmTaskEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbFolder_LoadList()
        cmbFolder.SelectedIndex = 0
        cmbMonth.SelectedIndex = 0
        Task_LoadSettingsToGUI()
    End Sub

    Sub Task_LoadSettingsToGUI()
        Dim nZeile As Integer
        Dim nKey As Integer
        Dim nCounter As Integer
        Dim strTmp As String

        ' Val turns an empty or non-numeric Tag into 0, so such a Tag loads task 0; only -1 leaves
        ' the defaults in place.
        nZeile = CInt(Val(Me.Tag))

        If nZeile = -1 Then
            Exit Sub
        Else
            nKey = nZeile
        End If

        mcCalendar.SetDate(Tasks.Task(nZeile).TaskDate)
        txtFilePath.Text = Tasks.Task(nKey).FilePath
        txtToDo.Text = Tasks.Task(nKey).ToDo
        ' The list holds ten labels, so Folder must be 0 to 9.
        cmbFolder.SelectedIndex = Tasks.Task(nKey).Folder

        ' RecType "a" to "d" choose recurrence tabs 0 to 3, and "e" marks a one-off task; any
        ' other code changes nothing.
        Select Case Tasks.Task(nKey).RecType
            Case "a"
                optRecurrent.Checked = True
                tbcRecPattern.SelectedIndex = 0
                ' Option "b" keeps its day interval in RecOption(1); "a" and "c" need no extra
                ' value.
                Select Case Tasks.Task(nKey).RecOption(0)
                    Case "a"
                        optEveryday.Checked = True
                    Case "b"
                        optEveryXDay.Checked = True
                        numXDay.Value = CDec(Tasks.Task(nKey).RecOption(1))
                    Case "c"
                        optEveryWorkingDay.Checked = True
                End Select
            Case "b"
                optRecurrent.Checked = True
                tbcRecPattern.SelectedIndex = 1
                numXWeek.Value = CDec(Tasks.Task(nKey).RecOption(0))
                ' RecOption(0) is the week interval, and each later entry is a day name matched
                ' case-insensitively; unknown names are ignored. Boxes are only ever checked,
                ' never cleared.
                For nCounter = 1 To Tasks.Task(nKey).RecOption.Length - 1
                    strTmp = LCase(Tasks.Task(nKey).RecOption(nCounter))
                    Select Case strTmp
                        Case "monday"
                            chkMonday.Checked = True
                        Case "tuesday"
                            chkTuesday.Checked = True
                        Case "wednesday"
                            chkWednesday.Checked = True
                        Case "thursday"
                            chkThursday.Checked = True
                        Case "friday"
                            chkFriday.Checked = True
                        Case "saturday"
                            chkSaturday.Checked = True
                        Case "sunday"
                            chkSunday.Checked = True
                    End Select
                Next nCounter

            Case "c"
                optRecurrent.Checked = True
                tbcRecPattern.SelectedIndex = 2
                ' Day number first, then the month interval.
                numXDay2.Value = CDec(Tasks.Task(nKey).RecOption(0))
                numXMonth.Value = CDec(Tasks.Task(nKey).RecOption(1))

            Case "d"
                optRecurrent.Checked = True
                tbcRecPattern.SelectedIndex = 3
                numXDay3.Value = CDec(Tasks.Task(nKey).RecOption(0))
                ' RecOption(1) is used directly as a zero-based index into cmbMonth.
                cmbMonth.SelectedIndex = CInt(Tasks.Task(nKey).RecOption(1))

            Case "e"
                optUnique.Checked = True
        End Select

        ' RecEnd(0) names the end kind, and RecEnd(1) holds its count or date text.
        Select Case Tasks.Task(nKey).RecEnd(0)
            Case "none"
                optNoEnd.Checked = True
            Case "count"
                optAfterXOccurrences.Checked = True
                numXOccurrences.Value = CDec(Tasks.Task(nKey).RecEnd(1))
            Case "date"
                optEndByDate.Checked = True
                ' The date is read by fixed position: characters 0-1 are the month, 3-4 the day
                ' and 6-9 the year, so text must be at least ten characters in that order.
                dtpEndByDate.Value = New Date(CInt(Tasks.Task(nKey).RecEnd(1).Substring(6, 4)), CInt(Tasks.Task(nKey).RecEnd(1).Substring(0, 2)), CInt(Tasks.Task(nKey).RecEnd(1).Substring(3, 2)))
        End Select
    End Sub

    Sub cmbFolder_LoadList()
        Dim counter As Integer

        cmbFolder.Items.Clear()

        For counter = 0 To 9
            cmbFolder.Items.Add(LocString.EditorFolderLabel(counter, AppInfo.LocalLang))
        Next
    End Sub

    ''' <summary>
    ''' Reuses the main form's shared OpenFileDialog; entry 4 of FileDialogSettings supplies the
    ''' start folder and records whether the user cancelled.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dialog As OpenFileDialog

        dialog = frmMain.OpenFileDialog

        With dialog
            .CheckFileExists = True
            .DefaultExt = "spbox"
            .Multiselect = False
            .ValidateNames = True
            .Filter = LocString.FilesBelvaZa(AppInfo.LocalLang) & " (*.spbox)|*.spbox"
            ' Clears any name left over from an earlier use of the shared dialog.
            .FileName = ""
            .InitialDirectory = FileDialogSettings(4).Path
        End With

        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileDialogSettings(4).Cancelled = False
            txtFilePath.Text = dialog.FileName
        Else
            FileDialogSettings(4).Cancelled = True
        End If
        ' Only drops the local reference; the dialog owned by frmMain is untouched.
        dialog = Nothing
    End Sub
End Class
