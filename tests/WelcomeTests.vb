Imports GarroNia
Imports System.Reflection

''' <summary>
''' Tasks kept between runs, the welcome screen's lists, the settings and licence-key dialogs.
''' </summary>
Public Class WelcomeTests

    ''' <summary>
    ''' Builds a task for a file under the user folder, with the recurrence fields that the
    ''' recurring tests then overwrite.
    ''' </summary>
    Private Function NewTask(ByVal datDate As Date, ByVal strFile As String, ByVal intProgress As Integer) As TaskStruct
        Dim tskNew As New TaskStruct
        tskNew.TaskDate = datDate
        tskNew.FilePath = Path.Combine(TestApp.UserDir, strFile)
        ' Writes an empty file so the task's path exists.
        File.WriteAllText(tskNew.FilePath, "")
        tskNew.ToDo = "Learn " & strFile
        tskNew.Folder = -1
        tskNew.Progress = intProgress
        tskNew.RecType = "e"
        tskNew.RecEnd = {"none", Nothing}
        tskNew.RecCount = 1
        Return tskNew
    End Function

    ''' <summary>Raises a control's Click as a mouse click does, so its joined handlers run.</summary>
    Private Sub ClickControl(ByVal ctlTarget As Control)
        ' Reflection reaches the protected OnClick, since a Label has no PerformClick.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlTarget, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs actDialog on each tick while the dialog is open (message boxes go to actMsgBox).</summary>
    Private Function DriveDialogs(ByVal frmDialog As Form, ByVal actDialog As Action, Optional ByVal actMsgBox As Action(Of Form) = Nothing) As Timer
        ' Polls every 300 ms until the caller disposes the returned timer; it keeps running after
        ' the dialog closes.
        Dim tmrDrive As New Timer With {.Interval = 300}
        AddHandler tmrDrive.Tick, Sub()
                                      ' A message box is recognised by its form type's name
                                      ' containing "MessageBox" and is handled before the dialog.
                                      Dim frmMsgBox As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name.Contains("MessageBox"))
                                      If frmMsgBox IsNot Nothing Then
                                          actMsgBox(frmMsgBox)
                                      ElseIf frmDialog.Visible Then
                                          ' BeginInvoke queues actDialog to run after this tick
                                          ' returns; since it runs on every tick while the dialog
                                          ' shows, it must tell from the dialog's state what is
                                          ' left to do.
                                          frmDialog.BeginInvoke(actDialog)
                                      End If
                                  End Sub
        tmrDrive.Start()
        Return tmrDrive
    End Function

    <Fact>
    Public Sub SavedTasksAreReadBackWithFolderAndRecurrence()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim tskWeekly As TaskStruct = NewTask(New Date(2026, 3, 9, 0, 0, 0), "weekly.spbox", 1)
        tskWeekly.Folder = 3
        tskWeekly.RecType = "b"
        tskWeekly.RecOption = {"2", "Monday", "", "Wednesday", "", "", "", ""}
        tskWeekly.RecEnd = {"count", "5"}
        tskWeekly.RecCount = 2
        ' Task 0 is dated today with progress 2; task 1 carries every recurrence field.
        Tasks.Task = {NewTask(Today, "once.spbox", 2), tskWeekly}
        frmMainForm.Tasks_Save()
        ' Clearing the list before loading proves the values come back from the saved file.
        Tasks.Task = Nothing

        frmMainForm.Tasks_Load()

        Assert.Equal(2, Tasks.Task.Length)
        ' Loading sets FirstLoad.
        Assert.True(Tasks.FirstLoad)
        With Tasks.Task(1)
            Assert.Equal(tskWeekly.TaskDate, .TaskDate)
            Assert.Equal(tskWeekly.FilePath, .FilePath)
            Assert.Equal(tskWeekly.ToDo, .ToDo)
            Assert.Equal(3, .Folder)
            Assert.Equal(1, .Progress)
            Assert.Equal("b", .RecType)
            Assert.Equal(tskWeekly.RecOption, .RecOption)
            Assert.Equal(tskWeekly.RecEnd, .RecEnd)
            Assert.Equal(2, .RecCount)
            ' DaysToGo is worked out on load as the whole days from today to the task date: 7 for
            ' a task a week ahead, negative for one already past.
            Assert.Equal(CInt(DateDiff(DateInterval.Day, Today, tskWeekly.TaskDate)), .DaysToGo)
        End With
        Assert.Equal(-1, Tasks.Task(0).Folder)
        Assert.Equal(2, Tasks.Task(0).Progress)
        Assert.Equal(0, Tasks.Task(0).DaysToGo)

        ' With the saved file gone, loading still yields one task, whose RecType is Nothing.
        File.Delete(Tasks.FilePath)
        frmMainForm.Tasks_Load()
        Assert.Equal(1, Tasks.Task.Length)
        Assert.Null(Tasks.Task(0).RecType)
    End Sub

    <Fact>
    Public Sub TickingRecurringTaskDoneAddsNextOccurrence()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim tskDaily As TaskStruct = NewTask(Today, "daily.spbox", 0)
        tskDaily.RecType = "a"
        tskDaily.RecOption = {"a"}
        Tasks.Task = {tskDaily}
        frmMainForm.App_ModeChange(AppModes.Tasks)
        frmMainForm.Tasks_ListRefresh()

        ' Ticking the row is what finishes the task: its progress becomes 2 and the next
        ' occurrence is appended as a new task.
        frmMainForm.lvTasks.Items(0).Checked = True

        Assert.Equal(2, Tasks.Task.Length)
        Assert.Equal(2, Tasks.Task(0).Progress)
        ' The follow-up is one day later, starts at progress 0 and counts as the second
        ' occurrence.
        Assert.Equal(Today.AddDays(1), Tasks.Task(1).TaskDate)
        Assert.Equal(0, Tasks.Task(1).Progress)
        Assert.Equal(2, Tasks.Task(1).RecCount)
        Assert.Equal(2, frmMainForm.lvTasks.Items.Count)

        ' Monthly on day 31 and yearly on February 29 fall on the last day of a shorter month.
        Dim tskMonthly As TaskStruct = NewTask(#1/31/2026#, "monthly.spbox", 0)
        tskMonthly.RecType = "c"
        tskMonthly.RecOption = {"31", "1"}
        Dim tskYearly As TaskStruct = NewTask(#2/29/2028#, "yearly.spbox", 0)
        tskYearly.RecType = "d"
        tskYearly.RecOption = {"29", "1"}
        Dim tskDue() As TaskStruct = {tskMonthly, tskYearly}
        Dim datNext() As Date = {#2/28/2026#, #2/28/2029#}
        ' Each task is listed alone, so Task(1) is its follow-up.
        For i As Integer = 0 To 1
            Tasks.Task = {tskDue(i)}
            frmMainForm.Tasks_ListRefresh()
            frmMainForm.lvTasks.Items(0).Checked = True
            Assert.Equal(datNext(i), Tasks.Task(1).TaskDate)
        Next
        frmMainForm.App_ModeChange(AppModes.Welcome)
        ' Leaves one default task so later tests do not see these.
        ReDim Tasks.Task(0)
    End Sub

    <Fact>
    Public Sub WelcomeListHoldsExactlyTheDueUnfinishedTasks()
        Dim frmMainForm As frmMain = TestApp.Start()
        ' Overdue and unfinished, today and finished, tomorrow, and today and started: only tasks
        ' 0 and 3 are due and unfinished.
        Tasks.Task = {NewTask(Today.AddDays(-1), "overdue.spbox", 0), NewTask(Today, "done.spbox", 2), _
                      NewTask(Today.AddDays(1), "tomorrow.spbox", 0), NewTask(Today, "started.spbox", 1)}
        frmMainForm.App_ModeChange(AppModes.Tasks)

        frmMainForm.App_ModeChange(AppModes.Welcome)

        ' Each row's Tag holds the index of its task in Tasks.Task.
        Dim intShown = frmMainForm.lvWelcomeTasks.Items.Cast(Of ListViewItem).Select(Function(lvi) CInt(lvi.Tag)).ToArray()
        Assert.Equal({0, 3}, intShown)
        ReDim Tasks.Task(0)
    End Sub

    <Fact>
    Public Sub WelcomeScreenShowsTheSavedRecentFiles()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim strFile As String = Path.Combine(TestApp.UserDir, "recent.spbox")
        ' App_Settings_Load reads the recent-file list from this setting, and
        ' Welcome_RecentFiles_Refresh then shows it.
        GarroNia.My.MySettings.Default.RecentFilesEditor = "?" & strFile
        frmMainForm.App_Settings_Load()

        frmMainForm.Welcome_RecentFiles_Refresh()

        ' The label's Tag keeps the full path while its Text shows only the file name.
        Assert.Equal(strFile, frmMainForm.lblEditorRecentFile0.Tag)
        Assert.Equal("recent.spbox", frmMainForm.lblEditorRecentFile0.Text.Trim())
        Assert.True(frmMainForm.lblEditorRecentFile0.Visible)
        Assert.False(frmMainForm.lblEditorRecentFile1.Visible)
        ' The setting is emptied and reloaded so later tests see no recent file.
        GarroNia.My.MySettings.Default.RecentFilesEditor = ""
        frmMainForm.App_Settings_Load()
    End Sub

    <Fact>
    Public Sub LicenseDialogRefusesMadeUpKeyAndKeepsFreeEdition()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim frmRegisterForm As frmRegister = GarroNia.My.MyProject.Forms.frmRegister
        ' Set when a message box appears after OK, so the next tick cancels the dialog instead of
        ' typing the key again.
        Dim bolRefused As Boolean = False
        Dim tmrDrive As Timer = DriveDialogs(frmRegisterForm, _
            Sub()
                If bolRefused Then
                    frmRegisterForm.Cancel_Button.PerformClick()
                ElseIf frmRegisterForm.txtLicenseKey.Text = "" Then
                    frmRegisterForm.txtLicensee.Text = "Jonathan Miller"
                    frmRegisterForm.txtLicenseKey.Text = "123451234512345"
                    frmRegisterForm.OK_Button.PerformClick()
                End If
            End Sub, _
            Sub(frmMsgBox)
                bolRefused = True
                frmMsgBox.Close()
            End Sub)

        ' The menu click blocks while the modal register dialog is open; the timer drives it until
        ' Cancel closes it.
        frmMainForm.mnuRegister.PerformClick()
        tmrDrive.Dispose()

        Assert.True(bolRefused)
        ' After the refusal the program still runs as the free edition with no licensee, and
        ' pnlWelcomeProVersion stays shown.
        Assert.Equal(CInt(AppEditions.Free), AppInfo.Edition)
        Assert.Equal("", AppInfo.Licensee.Licensee)
        Assert.True(frmMainForm.pnlWelcomeProVersion.Visible)
    End Sub

    <Fact>
    Public Sub SettingsDialogRevisionPolicyIsKeptForStudy()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim frmSettingsForm As frmSettings = GarroNia.My.MyProject.Forms.frmSettings
        ' The stored policy is kept so it can be put back after the test.
        Dim strOldPolicy As String = GarroNia.My.MySettings.Default.RevisionPolicy
        Dim intTabShown As Integer = -1
        Dim tmrDrive As Timer = DriveDialogs(frmSettingsForm, _
            Sub()
                ' Records which tab the dialog opened on; the assert expects 2 when it is opened
                ' from lblStudyGotoSettings.
                intTabShown = frmSettingsForm.tbcTabs.SelectedIndex
                frmSettingsForm.numRevisionPolicy3.Value = 11
                frmSettingsForm.OK_Button.PerformClick()
            End Sub)

        ClickControl(frmMainForm.lblStudyGotoSettings)
        tmrDrive.Dispose()

        Assert.Equal(2, intTabShown)
        ' Index 3 is the fourth value: OK updates both Settings.RevisionPolicy and the
        ' comma-separated stored setting.
        Assert.Equal(11, Settings.RevisionPolicy(3))
        Assert.Equal("11", GarroNia.My.MySettings.Default.RevisionPolicy.Split(","c)(3))
        ' Restores the stored policy and reloads settings so Settings.RevisionPolicy matches it
        ' again.
        GarroNia.My.MySettings.Default.RevisionPolicy = strOldPolicy
        frmMainForm.App_Settings_Load()
    End Sub

End Class
