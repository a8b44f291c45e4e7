Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '
    '  S u b ,  F u n c t i o n  a n d  P r o c e d u r e   V a r i a b l e s 
    '

    '
    '  M a i n   t o d o  M o d u l e  ( s e q u e n t i a l  o r d e r  o f   s t a r t u p   s u b s ,  f u n c t i o n s )
    '
    Public Sub App_Copy_GettingStartedFiles()
        ' Dimension 0 is the language (0 to 1) and dimension 1 the file. Only the language 0 entry
        ' is filled, and the copy runs only when LocalLang is 0.
        Dim arrFiles(1, 0) As GeneralModule.GettingStartedFilesStruct          '  2  L a n g u a g e s ,  1  f i l e  e a c h

        '  D e f i n e  G e t t i n g S t a r t e d  F i l e s . . .
        arrFiles(0, 0).TargetFolderName = "Getting Started"
        arrFiles(0, 0).SourceFilePath = "bin\getting_started.spbox"
        arrFiles(0, 0).TargetFilePath = "Getting Started\Getting Started.spbox"

        '  C o p y  F i l e s  f o r  l o c a l  l a n g u a g e  t o  u s e r  p a t h 
        If AppInfo.LocalLang = 0 Then

            Dim i As Integer
            Dim strTargetDirPath As String
            Dim strSourceFilePath As String
            Dim strTargetFilePath As String

            ' GetUpperBound(1) is 0, so there is one file per language.
            For i = 0 To arrFiles.GetUpperBound(1)
                '  D i r e c t o r y   d o e s n ' t   e x i s t :
                strTargetDirPath = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, arrFiles(AppInfo.LocalLang, i).TargetFolderName)
                If Not My.Computer.FileSystem.DirectoryExists(strTargetDirPath) Then
                    Try
                        My.Computer.FileSystem.CreateDirectory(strTargetDirPath)
                    Catch exc As Exception
                        ' If the folder cannot be created, the file is skipped rather than copied
                        ' into a missing folder.
                        Continue For
                    End Try
                End If

                '  F i l e   d o e s n ' t   e x i s t s :
                strSourceFilePath = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, arrFiles(AppInfo.LocalLang, i).SourceFilePath)
                strTargetFilePath = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, arrFiles(AppInfo.LocalLang, i).TargetFilePath)
                ' An existing file is never overwritten, so the user's copy keeps its changes.
                ' Copy failures are ignored.
                If Not My.Computer.FileSystem.FileExists(strTargetFilePath) Then
                    Try
                        My.Computer.FileSystem.CopyFile(strSourceFilePath, strTargetFilePath)
                    Catch exc As Exception
                    End Try
                End If
            Next i

        End If


    End Sub

    ''' <summary>
    ''' Needs CharMapDir and TemplateDir from App_Paths_SetDerivatives and the folders from
    ''' App_Create_Directories. Only top-level files in bin are taken, an existing target is left as
    ''' is, and failed copies are ignored.
    ''' </summary>
    Public Sub App_Paths_Prepare()

        Dim arrFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim i As Integer

        '  E x t r a c t  C h a r M a p s  t o  U s e r  P a t h . . .
        arrFiles = My.Computer.FileSystem.GetFiles( _
            My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "bin"), _
            FileIO.SearchOption.SearchTopLevelOnly, "*.charmap")
        For i = 0 To arrFiles.Count - 1
            Dim strTarget As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.CharMapDir, My.Computer.FileSystem.GetName(arrFiles.Item(i)))
            If Not My.Computer.FileSystem.FileExists(strTarget) Then
                Try
                    My.Computer.FileSystem.CopyFile(arrFiles.Item(i), strTarget)
                Catch exc As Exception
                End Try
            End If
        Next i

        '  E x t r a c t  H T M L  T e m p l a t e s  t o  U s e r  P a t h . . .
        arrFiles = My.Computer.FileSystem.GetFiles( _
            My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "bin"), _
            FileIO.SearchOption.SearchTopLevelOnly, "*.htm")
        For i = 0 To arrFiles.Count - 1
            Dim strTarget As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.TemplateDir, My.Computer.FileSystem.GetName(arrFiles.Item(i)))
            If Not My.Computer.FileSystem.FileExists(strTarget) Then
                Try
                    My.Computer.FileSystem.CopyFile(arrFiles.Item(i), strTarget)
                Catch exc As Exception
                End Try
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Must run before App_Create_Directories, App_Paths_Prepare and App_CharMaps_Load, which read
    ''' these paths.
    ''' </summary>
    Public Sub App_Paths_SetDerivatives()

        '  S e t  d e r i v e d  p a t h ,  v a r i a b l e s  i n  A p p I n f o
        AppInfo.Paths.DownloadDir = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "downloads") + "\"
        ' The added "\" makes each folder path end in a separator, so a base of D:\Base gives
        ' D:\Base\templates\.
        AppInfo.Paths.TemplateDir = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "templates") + "\"
        AppInfo.Paths.CharMapDir = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "charmaps") + "\"
        ' Built from DownloadDir, so that line must come first; the result is
        ' ...\downloads\downloads.lst.
        AppInfo.Paths.DownloadsFile = My.Computer.FileSystem.CombinePath(AppInfo.Paths.DownloadDir, "downloads.lst")

    End Sub

    Public Sub App_CharMaps_Load()

        Dim strFile As String = ""
        Dim arrFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim CharMapContent() As String
        Dim CharMapCode() As String
        Dim i, j As Integer
        Dim intCountCharMapCodes As Integer                                 '  A c t u a l  n u m b e r  o f  o m i t t e d  C h a r  M a p  C o d e s
        Dim intCountMaps As Integer = -1

        arrFiles = My.Computer.FileSystem.GetFiles( _
            AppInfo.Paths.CharMapDir, FileIO.SearchOption.SearchTopLevelOnly, "*.charmap")
        For i = 0 To arrFiles.Count - 1
            Try
                strFile = My.Computer.FileSystem.ReadAllText(arrFiles.Item(i))
            Catch exc As Exception
                Continue For
            End Try
            intCountMaps += 1
            ' Lines are split on carriage return only. With CRLF endings, every line after the
            ' first keeps a leading line feed, which ends up before the UTF code and not in the
            ' key combination.
            CharMapContent = strFile.Split(Chr(13))
            ' CharMaps is resized to the count of files read on each pass, so afterwards it holds
            ' one entry per readable file, in GetFiles order. With no files it is left as it was.
            ReDim Preserve GeneralModule.CharMaps(intCountMaps)
            intCountCharMapCodes = -1                                       '  S t a r t  M a p  C o d e s  ( m u s t  n o t  n e c c e s s a r i l y  s t a r t   w i t h  U T F  C o d e  o f  1 )
            For j = 0 To CharMapContent.Length - 1                          '  R e a d  e v e r y  l i n e  i n  c h a r m a p  f i l e
                Select Case j
                    Case 0
                        CharMapContent(j) = CharMapContent(j).Trim.Replace("name=", "")
                        CharMaps(intCountMaps).strMapName = CharMapContent(j)          '  S e t  n a m e  o f  M a p
                    Case 1                                                  '  O m i t  (  s i z e  )  t o  k e e p  c h a r m a p  c o m p a t i b i l i t y  w i t h  S t u d y p r o f   1
                    Case Else
                        intCountCharMapCodes += 1                           '  I n c r e a s e  C h a r  M a p  C o d e
                        If CharMapContent(j).IndexOf(",") <> -1 Then
                            ' Only the first two comma-separated fields are used, so a key
                            ' combination containing a comma is cut at that comma.
                            CharMapCode = CharMapContent(j).Split(","c)
                            ReDim Preserve CharMaps(intCountMaps).Code(intCountCharMapCodes)
                            ' The field before the comma must be an integer for CInt. The Try
                            ' above covers only the file read.
                            CharMaps(intCountMaps).Code(intCountCharMapCodes).intUTFCode = CInt(CharMapCode(0))    '  U T F  C o d e            sample: 25
                            CharMaps(intCountMaps).Code(intCountCharMapCodes).strKeyCombi = CharMapCode(1)         '  K e y  C o m b i n a t i o n    sample: "SHIFT A"
                        End If
                End Select
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Does nothing while the splash screen is hidden, so it can also be called after startup.
    ''' </summary>
    Public Sub SplashStatus_Set(ByVal strStatusText As String)
        If My.Forms.frmSplash.Visible Then _
            My.Forms.frmSplash.lblStatus.Text = strStatusText
    End Sub

    ''' <summary>
    ''' FileDialogSettings needs at least six entries. The picture and audio dialogs start in the
    ''' user's Pictures and Music folders, and the rest in the user base folder.
    ''' </summary>
    Public Sub App_FileDialogSettings_Load()

        FileDialogSettings(DialogID.CardFiles).Path = AppInfo.Paths.UserBaseDir
        FileDialogSettings(DialogID.SaveFiles).Path = AppInfo.Paths.UserBaseDir
        FileDialogSettings(DialogID.ImageFiles).Path = My.Computer.FileSystem.SpecialDirectories.MyPictures
        FileDialogSettings(DialogID.AudioFiles).Path = My.Computer.FileSystem.SpecialDirectories.MyMusic
        FileDialogSettings(DialogID.TaskFiles).Path = AppInfo.Paths.UserBaseDir
        FileDialogSettings(DialogID.ImportFiles).Path = AppInfo.Paths.UserBaseDir

    End Sub

    ''' <summary>
    ''' Each folder is checked and created on its own. A failure is reported and the remaining
    ''' folders are still tried.
    ''' </summary>
    Public Sub App_Create_Directories()

        SplashStatus_Set("Checking Program Directories...")

        '  C r e a t e   d i r e c t o r i e s
        '  ***********************************

        '  T e m p   d i r e c t o r y   ( S p l i t / J o i n )
        If Not My.Computer.FileSystem.DirectoryExists(AppInfo.Paths.PathTemp) Then
            Try
                My.Computer.FileSystem.CreateDirectory(AppInfo.Paths.PathTemp)
            Catch exc As Exception
                Dim arrDescrParam(1) As String
                arrDescrParam(0) = LocString.Error1029(AppInfo.LocalLang)
                arrDescrParam(1) = "AppInfo.Paths.PathTemp = " + AppInfo.Paths.PathTemp
                ' The temp folder reports code 1001; the other folders report 1029.
                GeneralModule.ErrorHandler(1001, 0, exc.Message, False, arrDescrParam)
            End Try
        End If

        '  D o w n l o a d s  d i r e c t o r y
        If Not My.Computer.FileSystem.DirectoryExists(AppInfo.Paths.DownloadDir) Then
            Try
                My.Computer.FileSystem.CreateDirectory(AppInfo.Paths.DownloadDir)
            Catch exc As Exception
                Dim arrDescrParam(1) As String
                arrDescrParam(0) = LocString.Error1029(AppInfo.LocalLang)
                arrDescrParam(1) = "AppInfo.Paths.DownloadDir = " + AppInfo.Paths.DownloadDir
                GeneralModule.ErrorHandler(1029, 0, exc.Message, False, arrDescrParam)
            End Try
        End If

        '  T e m p l a t e s  d i r e c t o r y
        If Not My.Computer.FileSystem.DirectoryExists(AppInfo.Paths.TemplateDir) Then
            Try
                My.Computer.FileSystem.CreateDirectory(AppInfo.Paths.TemplateDir)
            Catch exc As Exception
                Dim arrDescrParam(1) As String
                arrDescrParam(0) = LocString.Error1029(AppInfo.LocalLang)
                arrDescrParam(1) = "AppInfo.Paths.TemplateDir = " + AppInfo.Paths.TemplateDir
                GeneralModule.ErrorHandler(1029, 0, exc.Message, False, arrDescrParam)
            End Try
        End If

        '  C h a r M a p  d i r e c t o r y
        If Not My.Computer.FileSystem.DirectoryExists(AppInfo.Paths.CharMapDir) Then
            Try
                My.Computer.FileSystem.CreateDirectory(AppInfo.Paths.CharMapDir)
            Catch exc As Exception
                Dim arrDescrParam(1) As String
                arrDescrParam(0) = LocString.Error1029(AppInfo.LocalLang)
                arrDescrParam(1) = "AppInfo.Paths.CharMapDir = " + AppInfo.Paths.CharMapDir
                GeneralModule.ErrorHandler(1029, 0, exc.Message, False, arrDescrParam)
            End Try
        End If

    End Sub

    Public Sub Tasks_ListRefresh()

        Dim Old As Integer = -1
        Dim i As Integer
        Dim TasksItem As ListViewItem
        Dim TasksText As String
        Dim TasksFileName As String

        If lvTasks.SelectedItems.Count > 0 Then
            ' Only the row position is kept, not the task. After the rebuild the same index is
            ' reselected, which may be a different task if rows were added or removed.
            Old = lvTasks.SelectedItems(0).Index
        End If

        ' Stays True from before the groups are cleared until after the status text is set.
        Tasks.ListIsRefreshing = True
        ' Groups are cleared and re-added on every refresh, so their indexes always match the
        ' assignment below.
        lvTasks.Groups.Clear()

        Select Case GeneralModule.Tasks.ListGrouping       '  0 = t o t a l  l i s t ,  v a l i d  v a l u e s  a r e :    1 = b y  t a s k s t a t u s  •  2 = b y  p r o g r e s s
            Case 0
            Case 1
                lvTasks.Groups.Add(New ListViewGroup("Overdue"))
                lvTasks.Groups.Add(New ListViewGroup("Due Today"))
                lvTasks.Groups.Add(New ListViewGroup("Due Tomorrow"))
                lvTasks.Groups.Add(New ListViewGroup("Due Later"))
            Case 2
                lvTasks.Groups.Add(New ListViewGroup("Finished"))
                lvTasks.Groups.Add(New ListViewGroup("Started"))
                lvTasks.Groups.Add(New ListViewGroup("Not Started"))
        End Select

        With lvTasks
            .Items.Clear()
            For i = 0 To GeneralModule.Tasks.Task.Length - 1

                ' Slots with an empty RecType get no row.
                If Not GeneralModule.Tasks.Task(i).RecType = "" Then

                    If GeneralModule.Tasks.Task(i).RecType = "e" Then
                        ' Image 1 marks one-off ("e") tasks; image 2 marks recurring ones.
                        TasksItem = lvTasks.Items.Add(Format(GeneralModule.Tasks.Task(i).TaskDate, "Short Date"), 1)
                    Else
                        TasksItem = lvTasks.Items.Add(Format(GeneralModule.Tasks.Task(i).TaskDate, "Short Date"), 2)
                    End If
                    ' Tag keeps the index into Tasks.Task, so a row still finds its task after
                    ' sorting.
                    TasksItem.Tag = i

                    '  I n c l u d e  p a t h ?
                    TasksFileName = My.Computer.FileSystem.GetName(GeneralModule.Tasks.Task(i).FilePath)
                    ' Names over 40 characters keep their last 40 after "...". A 50-character name
                    ' shows characters 11 to 50, 43 characters in all.
                    If Len(TasksFileName) > 40 Then
                        TasksText = "..." + TasksFileName.Substring(Len(TasksFileName) - 40, 40)
                    Else
                        TasksText = TasksFileName
                    End If
                    TasksItem.SubItems.Add(TasksText)

                    TasksItem.SubItems.Add(GeneralModule.Tasks.Task(i).ToDo)
                    ' Folder -1 means no folder is assigned.
                    If GeneralModule.Tasks.Task(i).Folder = -1 Then
                        TasksItem.SubItems.Add("No Folder selected")
                    Else
                        TasksItem.SubItems.Add(GeneralModule.LocString.EditorFolderLabel(GeneralModule.Tasks.Task(i).Folder, GeneralModule.AppInfo.LocalLang))
                    End If
                    Select Case GeneralModule.Tasks.Task(i).RecType
                        Case "a" : TasksItem.SubItems.Add("daily")
                        Case "b" : TasksItem.SubItems.Add("weekly")
                        Case "c" : TasksItem.SubItems.Add("monthly")
                        Case "d" : TasksItem.SubItems.Add("yearly")
                        Case "e" : TasksItem.SubItems.Add("unique")
                    End Select
                    TasksItem.SubItems.Add("")
                    Tasks_SetTaskStatus(TasksItem, Val(GeneralModule.Tasks.Task(i).Progress))

                    '  A s s i g n  i t e m  t o  g r o u p
                    '  *************************************
                    Select Case GeneralModule.Tasks.ListGrouping        '  0 = t o t a l  l i s t  •  1 = b y  t a s k s  •  2 = b y  p r o g r e s s
                        Case 0  ' t o t a l  l i s t   ( n o  g r o u p s )
                        Case 1  '  b y  t a s k s
                            ' DaysToGo below 0 is Overdue, 0 is Today, 1 is Tomorrow, and 2 or
                            ' more is Later. The indexes follow the order the groups were added.
                            If GeneralModule.Tasks.Task(i).DaysToGo < 0 Then
                                TasksItem.Group = lvTasks.Groups(0)
                            ElseIf GeneralModule.Tasks.Task(i).DaysToGo = 0 Then
                                TasksItem.Group = lvTasks.Groups(1)
                            ElseIf GeneralModule.Tasks.Task(i).DaysToGo = 1 Then
                                TasksItem.Group = lvTasks.Groups(2)
                            Else
                                TasksItem.Group = lvTasks.Groups(3)
                            End If

                        Case 2  ' b y  p r o g r e s s
                            ' Progress 2 goes to Finished (group 0), 1 to Started (group 1) and 0
                            ' to Not Started (group 2). Any other value leaves the row without a
                            ' group.
                            If GeneralModule.Tasks.Task(i).Progress = 2 Then
                                TasksItem.Group = lvTasks.Groups(0)
                            ElseIf GeneralModule.Tasks.Task(i).Progress = 0 Then
                                TasksItem.Group = lvTasks.Groups(2)
                            ElseIf GeneralModule.Tasks.Task(i).Progress = 1 Then
                                TasksItem.Group = lvTasks.Groups(1)
                            End If
                    End Select
                End If
            Next i
        End With

        '  D e f a u l t  s o r t i n g ,  i f  f i r s t  l o a d
        '  ******************************************************
        If GeneralModule.Tasks.FirstLoad = True Then
            ' Cleared at once, so the default sort applies only on the first refresh and later
            ' refreshes keep the user's sort.
            GeneralModule.Tasks.FirstLoad = False
            lvTasksSortColumn = 0                                       '  S o r t   c o l u m n  i n d e x  ( H e a d e r T e x t = " D a t e " )
            lvTasks.Sorting = System.Windows.Forms.SortOrder.Ascending  '  S o r t   o r d e r
            lvTasks.Sort()                                              '  S o r t
            ' The comparer is built for column 0 with the order just set, so it agrees with the
            ' arrow placed on column 0.
            lvTasks.ListViewItemSorter = New ListViewItemComparer(0, lvTasks.Sorting) ' S e t   i n i t i a l   c o l u m n   s o r t   o r d e r
            lvTasks.Columns(0).ImageIndex = 3                           '  P u t   s o r t   a r r o w   o n   f i r s t   c o l u m n
        End If

        '  S e l e c t  p r e v i o u s l y  s e l e c t e d  i t e m
        '  *****************************************************
        If Old <> -1 And lvTasks.Items.Count > 0 Then
            ' If the list shrank below the old position, the last row is selected instead.
            If Old <= lvTasks.Items.Count - 1 Then
                lvTasks.Items(Old).Selected = True
            Else
                lvTasks.Items(lvTasks.Items.Count - 1).Selected = True
            End If
        End If

        '  S e t  s t a t u s  t e x t
        '  *************************
        Tasks_StatusRefresh()

        Tasks.ListIsRefreshing = False

    End Sub

    Public Sub Tasks_StatusRefresh()

        App_StatusSet(False, _
            lvTasks.Items.Count.ToString + Space(1) + My.Resources.MessageStrings.frmMain_TasksInTotal)

    End Sub

    Public Sub Tasks_Save()
        '
        '  T A S K S   S A V E
        '  ===================

        App_StatusSet(False, GeneralModule.LocString.AppSavingTasks(GeneralModule.AppInfo.LocalLang))

        '  D e l e t e  o l d  t a s k s  f i l e
        Dim strBackupPath As String = Tasks.FilePath + ".bak"
        Dim blnBackedUp As Boolean = False
        If My.Computer.FileSystem.FileExists(Tasks.FilePath) Then
            ' The old file is moved aside before writing and restored if writing fails. If the
            ' move fails, the save stops and the existing file stays as it was.
            Try
                My.Computer.FileSystem.MoveFile(Tasks.FilePath, strBackupPath, True)
                blnBackedUp = True
            Catch exc As Exception
                GeneralModule.ErrorHandler(1026, Err().Number, Err().Description, True, New String() {"Tasks.FilePath=" + Tasks.FilePath})
                Exit Sub
            End Try
        End If

        '  B u i l d   t a s k s   f i l e   c o n t e n t
        Dim strContent As String = "<belvaza_tasks>" + ControlChars.Lf
        strContent += "version=" + CStr(AppInfo.Versions.TaskFileVersion) + ControlChars.Lf

        Dim i As Integer
        For i = 0 To GeneralModule.Tasks.Task.Length - 1
            ' Slot 0 is written only when it holds a task (non-empty RecType), while every later
            ' slot is written whatever its RecType. A task whose study file no longer exists is
            ' left out of the saved file.
            If ((i = 0 And Not GeneralModule.Tasks.Task(0).RecType = "") Or i > 0) AndAlso My.Computer.FileSystem.FileExists(Tasks.Task(i).FilePath) Then
                strContent += "<task>" + ControlChars.Lf
                ' Invariant culture gives one MM/dd/yyyy HH:mm:ss form, so the stored text does
                ' not change with regional settings.
                strContent += "date=" + Tasks.Task(i).TaskDate.ToString(System.Globalization.CultureInfo.InvariantCulture) + ControlChars.Lf
                ' Each field is one LF-terminated line, so values must not contain line feeds.
                strContent += "file=" + Tasks.Task(i).FilePath + ControlChars.Lf
                strContent += "folder=" + Tasks.Task(i).Folder.ToString + ControlChars.Lf
                strContent += "todo=" + Tasks.Task(i).ToDo + ControlChars.Lf
                strContent += "progress=" + Tasks.Task(i).Progress.ToString + ControlChars.Lf
                strContent += "rectype=" + Tasks.Task(i).RecType + ControlChars.Lf
                ' Array items are joined with ";", so an item containing ";" cannot be told apart
                ' from two items.
                strContent += "recoption=" + Join(Tasks.Task(i).RecOption, ";") + ControlChars.Lf
                strContent += "recend=" + Join(Tasks.Task(i).RecEnd, ";") + ControlChars.Lf
                strContent += "reccount=" + Tasks.Task(i).RecCount.ToString + ControlChars.Lf
                strContent += "</task>" + ControlChars.Lf
            End If
        Next i

        strContent += "</belvaza_tasks>"

        Try
            ' False replaces any content rather than appending.
            My.Computer.FileSystem.WriteAllText(Tasks.FilePath, strContent, False)
        Catch exc As Exception
            GeneralModule.ErrorHandler(1027, Err().Number, Err().Description, True, New String() {"Tasks.FilePath=" + Tasks.FilePath})
            If blnBackedUp Then
                Try
                    My.Computer.FileSystem.MoveFile(strBackupPath, Tasks.FilePath, True)
                Catch exc2 As Exception
                End Try
            End If
            Exit Sub
        End Try

        If blnBackedUp Then
            Try
                My.Computer.FileSystem.DeleteFile(strBackupPath)
            Catch exc As Exception
            End Try
        End If

        App_StatusSet(False, "")

    End Sub

    ''' <summary>
    ''' Rebuilds both the toolbar drop-down and the Open menu from RecentFilesStudy. Both menus are
    ''' cleared first, so repeated calls do not duplicate entries.
    ''' </summary>
    Public Sub Study_Load_RecentFilesToMenus()
        '
        '  C L E A R  C O N T E X T - S T R I P
        '  ====================================

        Dim mnuItem As System.Windows.Forms.ToolStripItem
        Dim strMenuText As String = ""

        tsbtnOpen.DropDown.Items.Clear()
        mnuOpen.DropDown.Items.Clear()

        '  Adding the "open"-section
        mnuItem = mnuOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        ' The "open" and "separator" tags tell the fixed items apart from path entries, whose Tag
        ' is a path.
        mnuItem.Tag = "open"
        mnuItem.Image = imglstMenus.Images(8)
        AddHandler mnuItem.Click, AddressOf Study_RecentFiles_Click
        ' ToolStrip turns an item with the text "-" into a separator.
        mnuItem = mnuOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"

        mnuItem = tsbtnOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        mnuItem.Tag = "open"
        AddHandler mnuItem.Click, AddressOf Study_RecentFiles_Click
        mnuItem.Image = imglstMenus.Images(8)
        mnuItem = tsbtnOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"

        Dim i As Integer
        For i = 0 To GeneralModule.Settings.RecentFilesStudy.Length - 1
            ' Entries whose file is missing are skipped but stay in the settings list.
            If My.Computer.FileSystem.FileExists(GeneralModule.Settings.RecentFilesStudy(i)) Then

                '  S u s p e n s i o n  p o i n t s ?
                If Len(GeneralModule.Settings.RecentFilesStudy(i)) < 60 Then
                    strMenuText = GeneralModule.Settings.RecentFilesStudy(i)
                Else
                    strMenuText = "..." + GeneralModule.Settings.RecentFilesStudy(i).Substring(Len(GeneralModule.Settings.RecentFilesStudy(i)) - 60, 60)
                End If

                ' S e t  p a t h  t o  t o p  l e v e l  t o o l b a r  m e n u
                mnuItem = tsbtnOpen.DropDown.Items.Add(strMenuText)
                ' Tag holds the full path, since the menu text may be shortened.
                mnuItem.Tag = GeneralModule.Settings.RecentFilesStudy(i)
                AddHandler mnuItem.Click, AddressOf Study_RecentFiles_Click

                '  I n s e r t   m e n u   i t e m   f o r   p a t h
                mnuItem = mnuOpen.DropDown.Items.Add(strMenuText)
                mnuItem.Tag = GeneralModule.Settings.RecentFilesStudy(i)
                AddHandler mnuItem.Click, AddressOf Study_RecentFiles_Click

            End If
        Next i

    End Sub

    ''' <summary>
    ''' Same as Study_Load_RecentFilesToMenus but reads RecentFilesEditor and wires
    ''' Editor_RecentFiles_Click.
    ''' </summary>
    Public Sub Editor_Load_RecentFilesToMenus()
        '
        '  C L E A R  C O N T E X T - S T R I P
        '  ====================================

        Dim mnuItem As System.Windows.Forms.ToolStripItem
        Dim strMenuText As String = ""

        tsbtnOpen.DropDown.Items.Clear()
        mnuOpen.DropDown.Items.Clear()

        '  Adding the "open"-section
        mnuItem = mnuOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        mnuItem.Tag = "open"
        mnuItem.Image = imglstMenus.Images(8)
        AddHandler mnuItem.Click, AddressOf Editor_RecentFiles_Click
        mnuItem = mnuOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"


        mnuItem = tsbtnOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        mnuItem.Tag = "open"
        AddHandler mnuItem.Click, AddressOf Editor_RecentFiles_Click
        mnuItem.Image = imglstMenus.Images(8)
        mnuItem = tsbtnOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"

        ' A d d   f o l d e r s   a n d   m e n u   i t e m s
        ' ---------------------------------------------------
        Dim i As Integer
        For i = 0 To GeneralModule.Settings.RecentFilesEditor.Length - 1
            If My.Computer.FileSystem.FileExists(GeneralModule.Settings.RecentFilesEditor(i)) Then

                '  S u s p e n s i o n  p o i n t s ?
                If Len(GeneralModule.Settings.RecentFilesEditor(i)) < 60 Then
                    strMenuText = GeneralModule.Settings.RecentFilesEditor(i)
                Else
                    strMenuText = "..." + GeneralModule.Settings.RecentFilesEditor(i).Substring(Len(GeneralModule.Settings.RecentFilesEditor(i)) - 60, 60)
                End If

                ' S e t  p a t h  t o  t o p  l e v e l  t o o l b a r  m e n u
                mnuItem = tsbtnOpen.DropDown.Items.Add(strMenuText)
                mnuItem.Tag = GeneralModule.Settings.RecentFilesEditor(i)
                AddHandler mnuItem.Click, AddressOf Editor_RecentFiles_Click

                '  I n s e r t   m e n u   i t e m   f o r   p a t h
                mnuItem = mnuOpen.DropDown.Items.Add(strMenuText)
                mnuItem.Tag = GeneralModule.Settings.RecentFilesEditor(i)
                AddHandler mnuItem.Click, AddressOf Editor_RecentFiles_Click

            End If
        Next i

    End Sub

    ''' <summary>
    ''' Same as Study_Load_RecentFilesToMenus but reads RecentFilesAll and wires
    ''' AllModes_RecentFiles_Click.
    ''' </summary>
    Public Sub AllModes_Load_RecentFilesToMenus()
        '
        '  C L E A R  C O N T E X T - S T R I P
        '  ====================================

        Dim mnuItem As System.Windows.Forms.ToolStripItem
        Dim strMenuText As String = ""

        tsbtnOpen.DropDown.Items.Clear()
        mnuOpen.DropDown.Items.Clear()

        '  Adding the "open"-section
        mnuItem = mnuOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        mnuItem.Tag = "open"
        mnuItem.Image = imglstMenus.Images(8)
        AddHandler mnuItem.Click, AddressOf AllModes_RecentFiles_Click
        mnuItem = mnuOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"


        mnuItem = tsbtnOpen.DropDown.Items.Add(GeneralModule.LocString.EditorOpenFlashCardsFile(GeneralModule.AppInfo.LocalLang))
        mnuItem.Tag = "open"
        AddHandler mnuItem.Click, AddressOf AllModes_RecentFiles_Click
        mnuItem.Image = imglstMenus.Images(8)
        mnuItem = tsbtnOpen.DropDown.Items.Add(Chr(45))
        mnuItem.Tag = "separator"

        ' A d d   f o l d e r s   a n d   m e n u   i t e m s
        ' ---------------------------------------------------
        Dim i As Integer
        For i = 0 To GeneralModule.Settings.RecentFilesAll.Length - 1
            If My.Computer.FileSystem.FileExists(GeneralModule.Settings.RecentFilesAll(i)) Then

                '  S u s p e n s i o n  p o i n t s ?
                If Len(GeneralModule.Settings.RecentFilesAll(i)) < 60 Then
                    strMenuText = GeneralModule.Settings.RecentFilesAll(i)
                Else
                    strMenuText = "..." + GeneralModule.Settings.RecentFilesAll(i).Substring(Len(GeneralModule.Settings.RecentFilesAll(i)) - 60, 60)
                End If

                ' S e t  p a t h  t o  t o p  l e v e l  t o o l b a r  m e n u
                mnuItem = tsbtnOpen.DropDown.Items.Add(strMenuText)
                mnuItem.Tag = GeneralModule.Settings.RecentFilesAll(i)
                AddHandler mnuItem.Click, AddressOf AllModes_RecentFiles_Click

                '  I n s e r t   m e n u   i t e m   f o r   p a t h
                mnuItem = mnuOpen.DropDown.Items.Add(strMenuText)
                mnuItem.Tag = GeneralModule.Settings.RecentFilesAll(i)
                AddHandler mnuItem.Click, AddressOf AllModes_RecentFiles_Click

            End If
        Next i

    End Sub

#Region "Toolbar- and Menu-Item Declarations"
#End Region

End Class
