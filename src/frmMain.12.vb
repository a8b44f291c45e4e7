' Keeps the task list in Tasks.Task, an array whose entries are reached through the index stored
' in each list view item's Tag, and connects the task list view and toolbar to it. New and edited
' tasks come from the frmTaskEdit dialog. Tasks_CreateNewTask turns the dialog's state into
' recurrence codes, stored as strings in RecType, RecOption and RecEnd. When a recurring task is
' checked off, Tasks_SetNewRecTask reads those same codes to compute and append the next
' occurrence. Adds, edits, deletions and generated occurrences are followed by Tasks_ListRefresh,
' and the check handler ignores events while Tasks.ListIsRefreshing is set. The remaining methods
' open a task's file, or the manager's selected files, in study or editor mode.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private c As String
    Private d As String

#Region "Tasks"

    ''' <summary>
    ''' Shows the task dialog for a new task (index -1) or for the task at TaskIndexToEdit, and on
    ''' OK writes the dialog's state into that array slot. In the free edition without a running
    ''' trial, a list that already holds 10 tasks opens the limitations dialog instead, even when
    ''' editing. Both callers shown refresh the list afterwards.
    ''' </summary>
    Sub Tasks_CreateNewTask(Optional ByVal TaskIndexToEdit As Integer = -1, _
    Optional ByVal strFilePath As String = "")

        If AppInfo.Edition = AppEditions.Free And AppInfo.TrialRunning.Running = False Then
            If Tasks.Task.Length >= 10 Then
                frmFreeEditionLimitations.ShowDialog()
                Exit Sub
            End If
        End If

        'prepare window
        frmTaskEdit.Tag = TaskIndexToEdit
        ' The dialog gets the edited index through its Tag, set just above, and an optional preset
        ' file path.
        frmTaskEdit.txtFilePath.Text = strFilePath

        'show window
        If frmTaskEdit.ShowDialog = DialogResult.OK Then

            Dim intTaskIndex As Integer

            'make space for new task
            If TaskIndexToEdit = -1 Then
                intTaskIndex = Tasks.Task.Length
                ' When the array is empty or its first entry has no RecType, the new task goes to
                ' slot 0, so the ReDim below leaves a single element. Otherwise it is appended: a
                ' length of 4 gives index 4 and a new length of 5.
                If intTaskIndex = 0 OrElse Tasks.Task(0).RecType = "" Then intTaskIndex = 0 'if new list of tasks only
                ReDim Preserve Tasks.Task(intTaskIndex)
            Else
                ' Editing overwrites the existing entry in place, and Progress and RecCount below
                ' are reset just as for a new task.
                intTaskIndex = TaskIndexToEdit
            End If

            With Tasks.Task(intTaskIndex)

                .TaskDate = frmTaskEdit.mcCalendar.SelectionRange.Start
                .Progress = 0 'not started yet
                .FilePath = frmTaskEdit.txtFilePath.Text
                .Folder = frmTaskEdit.cmbFolder.SelectedIndex
                ' Line breaks are stored as "<br>": LF is dropped and CR becomes the tag, so a CR
                ' LF pair turns into one "<br>".
                .ToDo = frmTaskEdit.txtToDo.Text.Replace(vbLf, "").Replace(vbCr, "<br>")
                .RecCount = 1
                ' RecEnd(0) holds the end mode ("none", "count" or "date") and RecEnd(1) its
                ' limit; Tasks_SetNewRecTask reads both back.
                ReDim .RecEnd(1)

                If frmTaskEdit.optNoEnd.Checked Then
                    .RecEnd(0) = "none"
                ElseIf frmTaskEdit.optAfterXOccurrences.Checked Then
                    .RecEnd(0) = "count"
                    .RecEnd(1) = frmTaskEdit.numXOccurrences.Value.ToString
                Else
                    .RecEnd(0) = "date"
                    ' The invariant culture writes MM/dd/yyyy followed by the time, the fixed
                    ' layout that Tasks_SetNewRecTask cuts apart with Substring to rebuild the end
                    ' date.
                    .RecEnd(1) = frmTaskEdit.dtpEndByDate.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If

                If frmTaskEdit.optUnique.Checked Then
                    ' "e" marks a one-time task; checking it off creates no next occurrence.
                    .RecType = "e"

                Else
                    ' The selected tab picks the pattern: 0 daily "a", 1 weekly "b", 2 day of
                    ' month "c", 3 fixed month and day "d".
                    If frmTaskEdit.tbcRecPattern.SelectedIndex = 0 Then
                        .RecType = "a"

                        ' For daily tasks RecOption(0) is the sub-mode: "a" every day, "b" every X
                        ' days with X in RecOption(1), "c" working days only.
                        If frmTaskEdit.optEveryday.Checked Then
                            ReDim .RecOption(0)
                            .RecOption(0) = "a"
                        ElseIf frmTaskEdit.optEveryWorkingDay.Checked Then
                            ReDim .RecOption(0)
                            .RecOption(0) = "c"
                        ElseIf frmTaskEdit.optEveryXDay.Checked Then
                            ReDim .RecOption(1)
                            .RecOption(0) = "b"
                            .RecOption(1) = frmTaskEdit.numXDay.Value.ToString
                        End If

                    ElseIf frmTaskEdit.tbcRecPattern.SelectedIndex = 1 Then
                        .RecType = "b"
                        ' RecOption(0) is the week interval and slots 1 to 7 hold Monday through
                        ' Sunday, with unchecked days left Nothing. Tasks_SetNewRecTask only
                        ' matches day names, so the number in slot 0 is never taken for a day.
                        ReDim .RecOption(7)
                        .RecOption(0) = frmTaskEdit.numXWeek.Value.ToString

                        If frmTaskEdit.chkMonday.Checked Then
                            .RecOption(1) = "Monday" ' save in english only (for compatibility)
                        End If
                        If frmTaskEdit.chkTuesday.Checked Then
                            .RecOption(2) = "Tuesday"
                        End If
                        If frmTaskEdit.chkWednesday.Checked Then
                            .RecOption(3) = "Wednesday"
                        End If
                        If frmTaskEdit.chkThursday.Checked Then
                            .RecOption(4) = "Thursday"
                        End If
                        If frmTaskEdit.chkFriday.Checked Then
                            .RecOption(5) = "Friday"
                        End If
                        If frmTaskEdit.chkSaturday.Checked Then
                            .RecOption(6) = "Saturday"
                        End If
                        If frmTaskEdit.chkSunday.Checked Then
                            .RecOption(7) = "Sunday"
                        End If

                    ElseIf frmTaskEdit.tbcRecPattern.SelectedIndex = 2 Then
                        .RecType = "c"
                        ' RecOption(0) is the target day of the month and RecOption(1) the
                        ' interval in months.
                        ReDim .RecOption(1)
                        .RecOption(0) = frmTaskEdit.numXDay2.Value.ToString
                        .RecOption(1) = frmTaskEdit.numXMonth.Value.ToString

                    ElseIf frmTaskEdit.tbcRecPattern.SelectedIndex = 3 Then
                        .RecType = "d"
                        ReDim .RecOption(1)
                        .RecOption(0) = frmTaskEdit.numXDay3.Value.ToString
                        ' The month is stored as the combo box's zero-based index, so January is
                        ' "0"; Tasks_SetNewRecTask adds 1.
                        .RecOption(1) = frmTaskEdit.cmbMonth.SelectedIndex.ToString

                    End If
                End If

            End With

            ' The dialog is closed explicitly and focus returns to the main window.
            frmTaskEdit.Close()

            If Me.CanFocus Then Me.Focus()
            Me.BringToFront()


        End If

    End Sub

    ''' <summary>
    ''' Switches from the welcome or manager screen into task mode before creating the task, then
    ''' refreshes so the new entry appears.
    ''' </summary>
    Private Sub tsmnuNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmnuNewTask.Click

        Select Case AppInfo.Mode
            Case AppModes.Welcome, AppModes.Manager
                App_ModeChange(AppModes.Tasks, False)
        End Select

        Tasks_CreateNewTask()

        Tasks_ListRefresh()
    End Sub

    Private Sub lvTasks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTasks.SelectedIndexChanged

    End Sub

    Private Sub lvTasks_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvTasks.ItemChecked

        ' Each item's Tag holds the index of its entry in Tasks.Task.
        Dim intTaskIndex As Integer = Val(e.Item.Tag)

        'tasks checking out
        If Tasks.ListIsRefreshing Then Exit Sub

        ' Events raised while the list is refreshing are ignored above, so only a user's check
        ' toggles the status. Checking a recurring task finishes it and appends its next
        ' occurrence. Unchecking returns it to not started without removing an occurrence already
        ' created.
        If e.Item.Checked Then
            Tasks_SetTaskStatus(e.Item, TaskStatus.finished)

            If Tasks.ListIsRefreshing = False AndAlso Tasks.Task(intTaskIndex).RecType <> "e" Then
                Tasks_SetNewRecTask(intTaskIndex)
            End If

        Else
            Tasks_SetTaskStatus(e.Item, TaskStatus.Not_started)

        End If

    End Sub

    ''' <summary>
    ''' Computes the date after the task's date under its pattern. It stops if RecEnd says the
    ''' series is over or if an identical task already exists on that date. Otherwise it appends a
    ''' copy with RecCount one higher and refreshes the list.
    ''' </summary>
    Sub Tasks_SetNewRecTask(ByVal intTaskIndex As Integer)
        'set new recurrence task
        Dim dtNewDate As Date
        Dim intTasksLength As Integer
        Dim blnAU() As Boolean
        Dim i, j, intRepeatEveryXMonth, intInUnits, intDestMonths As Integer
        Dim dtEndByThisDate As Date

        Select Case Tasks.Task(intTaskIndex).RecType
            Case "a" 'daily

                Select Case Tasks.Task(intTaskIndex).RecOption(0)
                    Case "a" 'everyday
                        dtNewDate = DateAdd(DateInterval.Day, 1, Tasks.Task(intTaskIndex).TaskDate)
                    Case "b" 'every X day
                        dtNewDate = DateAdd(DateInterval.Day, Val(Tasks.Task(intTaskIndex).RecOption(1)), _
                        Tasks.Task(intTaskIndex).TaskDate)
                    Case "c" 'every working day
                        dtNewDate = Tasks.Task(intTaskIndex).TaskDate.AddDays(1)
                        ' Weekday counts Sunday as 1 and Saturday as 7, matching the
                        ' FirstDayOfWeek values compared here, so a Friday task moves past
                        ' Saturday and Sunday to Monday.
                        Do Until Not (Weekday(dtNewDate) = FirstDayOfWeek.Sunday Or Weekday(dtNewDate) = FirstDayOfWeek.Saturday)
                            dtNewDate = dtNewDate.AddDays(1)
                        Loop
                    Case Else

                End Select


            Case "b" 'weekly
                dtNewDate = Tasks.Task(intTaskIndex).TaskDate

                ' blnAU is indexed by Weekday's result, from 1 for Sunday to 7 for Saturday, so
                ' index 0 stays unused.
                ReDim blnAU(7)
                For i = 0 To Tasks.Task(intTaskIndex).RecOption.Length - 1
                    Select Case (LCase(Tasks.Task(intTaskIndex).RecOption(i)))

                        Case "monday"
                            blnAU(2) = True

                        Case "tuesday"
                            blnAU(3) = True

                        Case "wednesday"
                            blnAU(4) = True

                        Case "thursday"
                            blnAU(5) = True

                        Case "friday"
                            blnAU(6) = True

                        Case "saturday"
                            blnAU(7) = True

                        Case "sunday"
                            blnAU(1) = True

                    End Select
                Next
                ' First the rest of the current week is scanned, from the day after the task up to
                ' but not including Monday; a selected day found there is taken directly.
                dtNewDate = dtNewDate.AddDays(1)
                Do Until Weekday(dtNewDate) = FirstDayOfWeek.Monday
                    If blnAU(Weekday(dtNewDate)) Then
                        GoTo end_loop
                    End If
                    dtNewDate = dtNewDate.AddDays(1)
                Loop

                ' Otherwise the date is now a Monday. Skipping interval minus one weeks lands on
                ' the Monday of the target week, whose seven days are scanned for the first
                ' selected one. Example: a Friday task with Monday selected and interval 2 passes
                ' Saturday and Sunday, reaches Monday, moves 7 days on and takes that Monday.
                dtNewDate = dtNewDate.AddDays((Val(Tasks.Task(intTaskIndex).RecOption(0)) - 1) * 7)

                For j = 0 To 6
                    If blnAU(Weekday(dtNewDate.AddDays(j))) Then
                        dtNewDate = dtNewDate.AddDays(j)
                        GoTo end_loop
                    End If
                Next

            Case "c" 'monthly - day
                intInUnits = Val(Tasks.Task(intTaskIndex).RecOption(0))
                intRepeatEveryXMonth = Val(Tasks.Task(intTaskIndex).RecOption(1))
                dtNewDate = Tasks.Task(intTaskIndex).TaskDate
                ' A task on the 10th with a target day of 15 stays in the same month; a task on
                ' the 20th moves ahead by the interval. A day past the end of the target month
                ' falls on its last day.
                If dtNewDate.Day >= Math.Min(intInUnits, Date.DaysInMonth(dtNewDate.Year, dtNewDate.Month)) Then
                    dtNewDate = dtNewDate.AddMonths(intRepeatEveryXMonth)
                End If
                ' Example: target day 31 with interval 1 and a task on the 30th of a 30-day month;
                ' 30 >= 30 moves one month on, and the day becomes 31 or that month's last day.
                dtNewDate = New Date(dtNewDate.Year, dtNewDate.Month, Math.Min(intInUnits, Date.DaysInMonth(dtNewDate.Year, dtNewDate.Month)))


            Case "d" 'monthly - month
                ' This always moves to the following calendar year, then applies the stored month
                ' (index plus one) and the stored day, cut to the month's length. Day 31 with
                ' month index 1 gives the last day of February.
                dtNewDate = New Date(Tasks.Task(intTaskIndex).TaskDate.Year, 1, 1)
                dtNewDate = dtNewDate.AddYears(1)
                dtNewDate = New Date(dtNewDate.Year, CInt(Tasks.Task(intTaskIndex).RecOption(1)) + 1, 1)
                dtNewDate = New Date(dtNewDate.Year, dtNewDate.Month, Math.Min(CInt(Tasks.Task(intTaskIndex).RecOption(0)), Date.DaysInMonth(dtNewDate.Year, dtNewDate.Month)))

        End Select
end_loop:
        ' The end rule is checked against the new occurrence, and "none" always continues.
        Select Case Tasks.Task(intTaskIndex).RecEnd(0)

            Case "none"

            Case "count"
                intDestMonths = Val(Tasks.Task(intTaskIndex).RecEnd(1))
                ' With a count of 3, occurrences numbered 1, 2 and 3 are created; the third has
                ' RecCount 3, and 3 + 1 > 3 ends the series.
                If Tasks.Task(intTaskIndex).RecCount + 1 <= Val(Tasks.Task(intTaskIndex).RecEnd(1)) Then

                Else
                    Exit Sub
                End If

            Case "date"
                ' RecEnd(1) was written as MM/dd/yyyy plus time in the invariant culture, so
                ' characters 0-1 are the month, 3-4 the day and 6-9 the year.
                dtEndByThisDate = New Date(CInt(Val(Tasks.Task(intTaskIndex).RecEnd(1).Substring(6, 4))), CInt(Val(Tasks.Task(intTaskIndex).RecEnd(1).Substring(0, 2))), _
                    CInt(Val(Tasks.Task(intTaskIndex).RecEnd(1).Substring(3, 2))))

                ' The new date may fall on the end date itself but not after it.
                If DateDiff(DateInterval.Day, dtNewDate, dtEndByThisDate) >= 0 Then
                Else
                    Exit Sub
                End If


        End Select

        'check gt duplicates
        For i = 0 To Tasks.Task.Length - 1
            If i <> intTaskIndex Then
                If Format(Tasks.Task(i).TaskDate, "Short Date") = Format(dtNewDate, "Short Date") AndAlso _
                LCase(Tasks.Task(i).FilePath) = LCase(Tasks.Task(intTaskIndex).FilePath) AndAlso _
                Tasks.Task(i).Folder = Tasks.Task(intTaskIndex).Folder AndAlso _
                Tasks.Task(i).RecType = Tasks.Task(intTaskIndex).RecType AndAlso _
                Tasks.Task(i).ToDo = Tasks.Task(intTaskIndex).ToDo Then 'new task is a duplicate
                    Exit Sub
                End If
            End If
        Next

        'save task
        intTasksLength = Tasks.Task.Length
        ' Appending at the end keeps the indexes of all existing entries unchanged.
        ReDim Preserve Tasks.Task(intTasksLength)

        With Tasks.Task(intTasksLength)


            .FilePath = Tasks.Task(intTaskIndex).FilePath
            .Folder = Tasks.Task(intTaskIndex).Folder
            .Progress = TaskStatus.Not_started
            .RecCount = Tasks.Task(intTaskIndex).RecCount + 1
            ' RecEnd and RecOption are arrays, so the new task shares them with the original until
            ' the edit dialog's ReDim gives one task new arrays.
            .RecEnd = Tasks.Task(intTaskIndex).RecEnd
            .RecOption = Tasks.Task(intTaskIndex).RecOption
            .RecType = Tasks.Task(intTaskIndex).RecType
            .ToDo = Tasks.Task(intTaskIndex).ToDo
            .TaskDate = dtNewDate

        End With

        Tasks_ListRefresh()
    End Sub

    ''' <summary>
    ''' Stores the status on the entry behind the item's Tag, updates DaysToGo and restyles the
    ''' item. The status text lives in the sixth column, so items with fewer than six subitems are
    ''' left untouched.
    ''' </summary>
    Sub Tasks_SetTaskStatus(ByVal ListViewItem As ListViewItem, ByVal intStatus As Integer)
        'set task status
        Dim intTaskIndex As Integer
        intTaskIndex = Val(ListViewItem.Tag)

        If ListViewItem.SubItems.Count < 6 Then Exit Sub

        Tasks.Task(intTaskIndex).Progress = intStatus
        ' DaysToGo counts whole days from today's midnight to the task date; a negative value
        ' means overdue.
        Tasks.Task(intTaskIndex).DaysToGo = DateDiff(DateInterval.Day, New Date(Now.Year, Now.Month, Now.Day), Tasks.Task(intTaskIndex).TaskDate)

        Select Case intStatus

            ' Tasks not yet started are coloured by DaysToGo: red when overdue, bold green when
            ' due today, black when later.
            Case TaskStatus.Not_started
                If Tasks.Task(intTaskIndex).DaysToGo < 0 Then
                    ListViewItem.ForeColor = Color.Red
                    ListViewItem.Font = New Font(ListViewItem.Font, FontStyle.Regular)
                ElseIf Tasks.Task(intTaskIndex).DaysToGo = 0 Then
                    ListViewItem.ForeColor = Color.Green
                    ListViewItem.Font = New Font(ListViewItem.Font, FontStyle.Bold)
                ElseIf Tasks.Task(intTaskIndex).DaysToGo > 0 Then
                    ListViewItem.ForeColor = Color.Black
                    ListViewItem.Font = New Font(ListViewItem.Font, FontStyle.Regular)
                End If
                ListViewItem.SubItems(5).Text = ("not started")
                ListViewItem.Checked = False

            Case TaskStatus.Started
                ListViewItem.Font = New Font(ListViewItem.Font, FontStyle.Bold)
                ListViewItem.ForeColor = Color.Purple
                ListViewItem.SubItems(5).Text = ("started")
                ListViewItem.Checked = False

            Case TaskStatus.finished
                ListViewItem.Font = New Font(ListViewItem.Font, FontStyle.Strikeout)
                ListViewItem.ForeColor = Color.Black
                ListViewItem.SubItems(5).Text = ("finished")
                ListViewItem.Checked = True

        End Select

    End Sub

    ''' <summary>
    ''' Removes entry intTaskIndex by shifting each later entry down one and trimming the last slot,
    ''' so later indexes drop by one. With one task left, the upper bound becomes -1 and the array
    ''' ends up empty. Afterwards the item at the old position is reselected, or the last item if
    ''' that position is gone.
    ''' </summary>
    Sub Tasks_DeleteTask(ByVal intTaskIndex As Integer)
        Dim intTasksLength As Integer = Tasks.Task.Length - 2
        Dim intSelectedIndex As Integer = -1
        If lvTasks.SelectedItems.Count <> 0 Then intSelectedIndex = lvTasks.SelectedItems(0).Index


        If intTaskIndex < (Tasks.Task.Length - 1) Then
            For i As Integer = intTaskIndex To Tasks.Task.Length - 2
                Tasks.Task(i) = Tasks.Task(i + 1)
            Next
        End If

        ' intTasksLength is the new upper bound, one less than the old one.
        ReDim Preserve Tasks.Task(intTasksLength)

        Tasks_ListRefresh()

        If lvTasks.Items.Count > 0 Then
            If intSelectedIndex > lvTasks.Items.Count - 1 Then
                lvTasks.Items((lvTasks.Items.Count) - 1).Selected = True
            ElseIf intSelectedIndex >= 0 Then
                lvTasks.Items(intSelectedIndex).Selected = True

            End If
        Else
            Tasks_ToolbarRefresh()
        End If

        If lvTasks.CanFocus Then lvTasks.Focus()
    End Sub

    Sub Tasks_DeleteAllFinishedTasks()
        ' Runs from the end so that the shift inside Tasks_DeleteTask only moves entries that have
        ' already been checked. Each deletion refreshes the list, and a final refresh follows.
        For i As Integer = Tasks.Task.Length - 1 To 0 Step -1
            If Tasks.Task(i).Progress = TaskStatus.finished Then
                Tasks_DeleteTask(i)
            End If
        Next

        Tasks_ListRefresh()

        If lvTasks.Items.Count > 0 Then
            lvTasks.Items(0).Selected = True
        Else
            tsbtnDelete.Enabled = False
            tsbtnEdit.Enabled = False
            tsbtnStudyStart.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any change in selection updates which toolbar buttons are enabled.
    ''' </summary>
    Private Sub lvTasks_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvTasks.ItemSelectionChanged

        Tasks_ToolbarRefresh()

    End Sub

    ''' <summary>
    ''' Delete works on any selection, while edit and start need exactly one selected item.
    ''' </summary>
    Sub Tasks_ToolbarRefresh()
        tsbtnDelete.Enabled = (lvTasks.SelectedItems.Count > 0)
        tsbtnEdit.Enabled = (lvTasks.SelectedItems.Count = 1)
        tsbtnStudyStart.Enabled = (lvTasks.SelectedItems.Count = 1)
    End Sub

    ''' <summary>
    ''' In task mode these commands edit a task, and in manager mode they open the selected files in
    ''' the editor; other modes do nothing.
    ''' </summary>
    Private Sub tsbtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnEdit.Click, _
    ctxmnuTaskEdit.Click, ctxmnuEdit.Click
        Select Case AppInfo.Mode
            Case AppModes.Tasks
                Tasks_EditTask()

            Case AppModes.Manager
                Manager_EditorStart()

        End Select
    End Sub


    ''' <summary>
    ''' Edits the first selected task in place through the task dialog, then refreshes the list.
    ''' </summary>
    Sub Tasks_EditTask()
        Dim intTaskIndex As Integer

        If lvTasks.Items.Count = 0 Or lvTasks.SelectedItems.Count = 0 Then Exit Sub

        intTaskIndex = Val(lvTasks.SelectedItems(0).Tag)
        Tasks_CreateNewTask(intTaskIndex)
        Tasks_ListRefresh()

    End Sub

    ''' <summary>
    ''' File names are taken relative to Manager.RecentFolder. The mode switches once, before the
    ''' first file, and then each selected file is opened.
    ''' </summary>
    Sub Manager_StudyStart()
        If lvFiles.SelectedItems.Count = 0 Then Exit Sub

        For i As Integer = 0 To lvFiles.SelectedItems.Count - 1
            Dim path As String = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(i).Text)
            If i = 0 Then
                App_ModeChange(AppModes.Study, False)
            End If
            Editor_SelectAndOpenFile(path)
        Next
    End Sub

    ''' <summary>
    ''' Works like Manager_StudyStart but switches to editor mode.
    ''' </summary>
    Sub Manager_EditorStart()
        If lvFiles.SelectedItems.Count = 0 Then Exit Sub

        For i As Integer = 0 To lvFiles.SelectedItems.Count - 1
            Dim path As String = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(i).Text)
            If i = 0 Then
                App_ModeChange(AppModes.Editor, False)
            End If
            Editor_SelectAndOpenFile(path)
        Next
    End Sub

    ''' <summary>
    ''' Starts the first selected task only when its file exists: it marks the task started,
    ''' switches to study mode, opens the file and selects the stored folder. A missing file
    ''' produces a localized error with %file replaced by the path.
    ''' </summary>
    Sub Tasks_StartTask()
        Dim taskIndex As Integer = -1, strFilePath As String, intFolder As Integer


        If lvTasks.Items.Count = 0 Or lvTasks.SelectedItems.Count = 0 Then Exit Sub

        taskIndex = lvTasks.SelectedItems(0).Tag
        strFilePath = Tasks.Task(taskIndex).FilePath
        intFolder = Tasks.Task(taskIndex).Folder

        If My.Computer.FileSystem.FileExists(strFilePath) Then
            Tasks.Task(taskIndex).Progress = TaskStatus.Started
            Tasks_ListRefresh()
            App_ModeChange(AppModes.Study, False)
            Editor_SelectAndOpenFile(strFilePath)
            Study_Folder_Change(intFolder, True)
        Else
            Dim strMsg As String
            strMsg = LocString.TasksFileNotFound(AppInfo.LocalLang).Replace("%file", strFilePath)
            MsgBox(strMsg, MsgBoxStyle.Critical)
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking an item edits the selected task.
    ''' </summary>
    Private Sub lvTasks_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTasks.DoubleClick
        If lvTasks.SelectedItems.Count <> 0 Then
            Tasks_EditTask()
        End If
    End Sub


#End Region

End Class
