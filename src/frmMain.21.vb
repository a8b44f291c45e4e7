Partial Public Class frmMain

#Region "Tasks file"

    ''' <summary>
    ''' Reads the tasks file that Tasks_Save writes. With no file, or one that cannot be read, the
    ''' list is the one empty slot (RecType "").
    ''' </summary>
    Public Sub Tasks_Load()

        Dim strLines() As String
        ' A value of -1 means no <task> has been seen yet, so key lines before the first task are
        ' ignored.
        Dim intTaskIndex As Integer = -1
        Dim intPos As Integer
        Dim strKey, strValue As String

        Tasks.FilePath = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "tasks.lst")
        Tasks.FirstLoad = True
        ' The list starts as one default slot. The first <task> brings the index to 0 and fills
        ' that slot, and each further <task> adds a slot.
        ReDim Tasks.Task(0)
        If Not My.Computer.FileSystem.FileExists(Tasks.FilePath) Then Exit Sub

        Try
            ' Lines are split on line feeds only, and each marker must equal its whole line.
            strLines = My.Computer.FileSystem.ReadAllText(Tasks.FilePath).Split(ControlChars.Lf)
            ' A wrong first line is thrown to the Catch, like any parse error below.
            If strLines(0) <> "<belvaza_tasks>" Then Throw New FormatException("<belvaza_tasks> expected")

            For Each strLine As String In strLines
                If strLine = "<task>" Then
                    intTaskIndex += 1
                    ReDim Preserve Tasks.Task(intTaskIndex)
                ElseIf strLine = "</task>" Then
                    ' DaysToGo is computed once the task's lines are read. A date three days ahead
                    ' gives 3, and yesterday gives -1.
                    Tasks.Task(intTaskIndex).DaysToGo = DateDiff(DateInterval.Day, Today, Tasks.Task(intTaskIndex).TaskDate)
                ElseIf intTaskIndex >= 0 And strLine.Contains("=") Then
                    ' The value is everything after the first "=", so a to-do text may hold "=".
                    intPos = strLine.IndexOf("=")
                    strKey = strLine.Substring(0, intPos)
                    strValue = strLine.Substring(intPos + 1)
                    With Tasks.Task(intTaskIndex)
                        Select Case strKey
                            ' Dates are read in the invariant culture, whatever the user's locale.
                            ' Keys that are not listed are skipped.
                            Case "date" : .TaskDate = Date.Parse(strValue, System.Globalization.CultureInfo.InvariantCulture)
                            Case "file" : .FilePath = strValue
                            ' A non-numeric value makes CInt throw, which fails the whole load.
                            Case "folder" : .Folder = CInt(strValue)
                            Case "todo" : .ToDo = strValue
                            Case "progress" : .Progress = CInt(strValue)
                            Case "rectype" : .RecType = strValue
                            ' A one-off task has no options; it was written as an empty value.
                            Case "recoption" : If strValue <> "" Then .RecOption = strValue.Split(";"c)
                            Case "recend" : .RecEnd = strValue.Split(";"c)
                            Case "reccount" : .RecCount = CInt(strValue)
                        End Select
                    End With
                End If
            Next

        Catch exc As Exception
            ' On any error, the tasks read so far are discarded and the list is back to its single
            ' empty slot.
            ReDim Tasks.Task(0)
            GeneralModule.ErrorHandler(1028, Err().Number, Err().Description, True, LocString.Error1028(AppInfo.LocalLang), "Tasks.FilePath=" + Tasks.FilePath)
        End Try

    End Sub

    ''' <summary>
    ''' Starts the due task as Tasks_StartTask does from the tasks list: Tag is the task index.
    ''' </summary>
    Private Sub lvWelcomeTasks_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvWelcomeTasks.DoubleClick

        ' A double-click with nothing selected does nothing.
        If lvWelcomeTasks.SelectedItems.Count = 0 Then Exit Sub

        Dim intTaskIndex As Integer = lvWelcomeTasks.SelectedItems(0).Tag
        Dim strFilePath As String = Tasks.Task(intTaskIndex).FilePath

        If My.Computer.FileSystem.FileExists(strFilePath) Then
            ' The task is marked as started before the list refresh, so the list shows its new
            ' status.
            Tasks.Task(intTaskIndex).Progress = TaskStatus.Started
            Tasks_ListRefresh()
            ' Study mode is set first, then the file is opened, and only then is the task's folder
            ' selected.
            App_ModeChange(AppModes.Study, False)
            Editor_SelectAndOpenFile(strFilePath)
            Study_Folder_Change(Tasks.Task(intTaskIndex).Folder, True)
        Else
            ' The missing path is put into the message in place of %file.
            MsgBox(LocString.TasksFileNotFound(AppInfo.LocalLang).Replace("%file", strFilePath), MsgBoxStyle.Critical)
        End If

    End Sub

#End Region

#Region "Welcome links"

    ''' <summary>
    ''' The recent-file labels carry the path in Tag; lblEditorOpenFile has none, so "" brings up
    ''' the open dialog.
    ''' </summary>
    Private Sub lblEditorRecentFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEditorOpenFile.Click, _
    lblEditorRecentFile0.Click, lblEditorRecentFile1.Click, lblEditorRecentFile2.Click, lblEditorRecentFile3.Click, lblEditorRecentFile4.Click

        App_ModeChange(AppModes.Editor, False)
        ' CStr(Nothing) gives "", so a label without a Tag opens the file dialog.
        Editor_SelectAndOpenFile(CStr(sender.Tag))

    End Sub

    Private Sub lblProWhy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProWhy.Click, mnuWhyGoPro.Click
        frmProAdvert.ShowDialog(Me)
        ' A trial may have been started from the advert.
        Welcome_RefreshAll()
    End Sub

    Private Sub lblProOrderOnline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProOrderOnline.Click, mnuBuyProOnline.Click
        Dim strURL As String = "http://" & AppInfo.URLs.Purchase

        Try
            ' Process.Start opens the address with the system's default handler. A failure shows
            ' the address instead.
            Process.Start(strURL)
        Catch ex As Exception
            MsgBox(My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & strURL, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub lblProStartTrial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProStartTrial.Click
        ' The trial settings change only on Yes.
        If MsgBox(My.Resources.MessageStrings.frmFreeEditionLimitations_StartTrialRequest, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Trial_SetSettings(True)
            Welcome_RefreshAll()
        End If
    End Sub

    Private Sub lblProEnterLicenseKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProEnterLicenseKey.Click, mnuRegister.Click
        frmRegister.ShowDialog(Me)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Hovering underlines a welcome link; leaving it restores the plain look.
    ''' </summary>
    Private Sub lblWelcomeLink_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    lblEditorGotoEditor.MouseHover, lblEditorGotoSettings.MouseHover, lblEditorNewFile.MouseHover, lblEditorOpenFile.MouseHover, _
    lblEditorRecentFile0.MouseHover, lblEditorRecentFile1.MouseHover, lblEditorRecentFile2.MouseHover, lblEditorRecentFile3.MouseHover, lblEditorRecentFile4.MouseHover, _
    lblHelpFAQ.MouseHover, lblHelpGetStarted.MouseHover, lblHelpGotoWebSite.MouseHover, _
    lblProEnterLicenseKey.MouseHover, lblProFAQ.MouseHover, lblProOrderOnline.MouseHover, lblProWhy.MouseHover, _
    lblRecentDownload1.MouseHover, lblRecentDownload2.MouseHover, lblRecentDownload3.MouseHover, lblRecentDownload4.MouseHover, _
    lblStudyGotoSettings.MouseHover, lblStudyGotoStudy.MouseHover, lblStudyOpenFile.MouseHover, _
    lblStudyRecentFile0.MouseHover, lblStudyRecentFile1.MouseHover, lblStudyRecentFile2.MouseHover, lblStudyRecentFile3.MouseHover, lblStudyRecentFile4.MouseHover, _
    lblTasksEditSettings.MouseHover, lblTasksGotoTasks.MouseHover, lblTasksNew.MouseHover
        With CType(sender, Label)
            ' The new font keeps the face and size but has only the underline style, and leaving
            ' the label sets it back to Regular.
            .Font = New Font(.Font, FontStyle.Underline)
        End With
    End Sub

    Private Sub lblWelcomeLink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    lblEditorGotoEditor.MouseLeave, lblEditorGotoSettings.MouseLeave, lblEditorNewFile.MouseLeave, lblEditorOpenFile.MouseLeave, _
    lblEditorRecentFile0.MouseLeave, lblEditorRecentFile1.MouseLeave, lblEditorRecentFile2.MouseLeave, lblEditorRecentFile3.MouseLeave, lblEditorRecentFile4.MouseLeave, _
    lblHelpFAQ.MouseLeave, lblHelpGetStarted.MouseLeave, lblHelpGotoWebSite.MouseLeave, _
    lblProEnterLicenseKey.MouseLeave, lblProFAQ.MouseLeave, lblProOrderOnline.MouseLeave, lblProWhy.MouseLeave, _
    lblRecentDownload1.MouseLeave, lblRecentDownload2.MouseLeave, lblRecentDownload3.MouseLeave, lblRecentDownload4.MouseLeave, _
    lblStudyGotoSettings.MouseLeave, lblStudyGotoStudy.MouseLeave, lblStudyOpenFile.MouseLeave, _
    lblStudyRecentFile0.MouseLeave, lblStudyRecentFile1.MouseLeave, lblStudyRecentFile2.MouseLeave, lblStudyRecentFile3.MouseLeave, lblStudyRecentFile4.MouseLeave, _
    lblTasksEditSettings.MouseLeave, lblTasksGotoTasks.MouseLeave, lblTasksNew.MouseLeave
        With CType(sender, Label)
            .Font = New Font(.Font, FontStyle.Regular)
        End With
    End Sub

#End Region

#Region "Help"

    ''' <summary>
    ''' Opens the local help file at the topic; without it, asks and opens the online help.
    ''' </summary>
    Friend Sub App_HelpStart(ByVal Topic As HelpEnum)

        ' Contents has no topic page: the help's start page is shown.
        Dim strTopics() As String = {"", "faq.htm", "faq_pro.htm"}
        ' The enum's numeric value indexes the array: 0 is "", 1 is faq.htm and 2 is faq_pro.htm.
        Dim strTopic As String = strTopics(Topic)
        Dim strURL As String

        ' Only the presence of the local help file decides between local and online help.
        If My.Computer.FileSystem.FileExists(AppInfo.Paths.HelpLocalHome) Then
            If strTopic = "" Then
                Help.ShowHelp(Me, AppInfo.Paths.HelpLocalHome, HelpNavigator.TableOfContents)
            Else
                Help.ShowHelp(Me, AppInfo.Paths.HelpLocalHome, HelpNavigator.Topic, strTopic)
            End If
        ElseIf MsgBox(LocString.HelpCannotLoadFile(AppInfo.LocalLang), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The online help address is the help home, plus "/faq.htm" or another topic page. For
            ' contents, no page is added.
            strURL = "http://" & AppInfo.URLs.HelpOnlineHome
            If strTopic <> "" Then strURL &= "/" & strTopic
            Try
                Process.Start(strURL)
            Catch ex As Exception
                MsgBox(My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & strURL, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    Private Sub tsbtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnHelp.Click, mnuHelp.Click
        App_HelpStart(HelpEnum.contents)
    End Sub

#End Region

End Class
