' Runs the file-manager side of the main form: renaming, deleting and creating folders and card
' files under the user's base directory, showing file properties, moving items by drag and drop
' from the list view or the folder tree onto the tree, and sorting the file list by column. It
' also routes shared menu and toolbar clicks by AppInfo.Mode to task and editor routines.
' Manager.RecentFolder is the folder shown in lvFiles, and file paths are built by joining it with
' each item's text. Manager.LastControlSelected decides whether a command acts on files (ListView)
' or folders (TreeView). A tree node becomes a disk path as UserBaseDir & "..\" & node.FullPath,
' which names the right folder only when the root node's text equals the base directory's own
' name.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Manager ToolBar Events"

    ''' <summary>
    ''' Renames a folder, defaulting to Manager.RecentFolder. The base directory itself is never
    ''' renamed. Without a given name the user is prompted, starting from the current name. An
    ''' invalid name jumps back to the prompt, even when the name came from the caller, and the
    ''' prompt is prefilled with the rejected text. strAcceptedNewFolderName is written only after a
    ''' successful rename, so callers can compare it with what they asked for. It is left unchanged
    ''' on an empty or cancelled name, and on failure.
    ''' </summary>
    Public Sub Manager_FolderRename(Optional ByVal strFolderPath As String = "", Optional ByVal strNewFolderName As String = "", Optional ByRef strAcceptedNewFolderName As String = "")

        If strFolderPath = "" Then
            strFolderPath = Manager.RecentFolder
        End If

        ' Leaving the root untouched keeps every node-to-path mapping valid.
        If Folders_AreIdentical(strFolderPath, AppInfo.Paths.UserBaseDir) Then
            Return
        End If

        If strNewFolderName = "" Then

            ' InputBox returns an empty string on Cancel, and the trimmed-length check below
            ' treats that as an abort.
            strNewFolderName = My.Computer.FileSystem.GetName(strFolderPath)
GetNewFolderName:

            strNewFolderName = InputBox(LocString.ManagerEnterNewFolderName(AppInfo.LocalLang), , strNewFolderName)
        End If

        If Len(Trim(strNewFolderName)) = 0 Then
            Return
        End If

        If FileName_IsValid(strNewFolderName) = False Then

            MsgBox(LocString.ManagerFolderNameInvalid(AppInfo.LocalLang), MsgBoxStyle.Critical)
            GoTo GetNewFolderName

        End If

        Try

            My.Computer.FileSystem.RenameDirectory(strFolderPath, strNewFolderName)
            ' Only the selected tree node is relabelled, so the folder being renamed is expected
            ' to be the one selected in the tree.
            Me.tvFolders.SelectedNode.Text = strNewFolderName
            ' The new path is the old parent plus the new name, e.g. C:\Data\Base\Old renamed to
            ' "New" gives C:\Data\Base\New.
            Manager.RecentFolder = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.GetParentPath(strFolderPath), strNewFolderName)
            strAcceptedNewFolderName = strNewFolderName

        Catch SystemException As Exception

            ErrorHandler(1152, Err.Number, Err.Description, True, {LocString.ManagerCannotRenameFolder(AppInfo.LocalLang), "strFolderPath = " & strFolderPath & ", strNewFolderName = " & strNewFolderName, SystemException.Data.ToString})

        End Try

    End Sub

    ''' <summary>
    ''' Renames a card file while keeping its extension. The user edits only the base name. For
    ''' example, "deck.spbox" is offered as "deck", typing "cards" yields "cards.spbox", and typing
    ''' "cards.spbox" is not doubled. strAcceptedNewFileName receives the final name with extension,
    ''' and only if the rename succeeds.
    ''' </summary>
    Public Sub Manager_RenameFile(ByVal strFilePath As String, Optional ByVal strNewFileName As String = "", Optional ByVal strFileExtension As String = ".spbox", Optional ByRef strAcceptedNewFileName As String = "")

        ' A caller-supplied name skips the prompt and goes straight to validation.
        If Trim(strNewFileName) <> "" Then GoTo RenameFile

GetNewFileName:

        strNewFileName = My.Computer.FileSystem.GetName(strFilePath)

        ' The extension is stripped so the prompt shows only the part the user is meant to change.
        If LCase(strNewFileName).EndsWith(strFileExtension) Then

            strNewFileName = strNewFileName.Substring(0, Len(strNewFileName) - Len(strFileExtension))

        End If

        strNewFileName = InputBox(LocString.ManagerEnterNewFileName(AppInfo.LocalLang), , strNewFileName)

RenameFile:

        If Len(Trim(strNewFileName)) = 0 Then
            Return
        End If

        ' An invalid name sends the user back to the prompt, which reloads the original file name
        ' and discards the typed or caller-supplied text.
        If FileName_IsValid(strNewFileName) = False Then

            MsgBox(LocString.ManagerFileNameInvalid(AppInfo.LocalLang), MsgBoxStyle.Critical)
            GoTo GetNewFileName

        End If

        If Len(Trim(strNewFileName)) = 0 Then
            Return
        End If

        Dim strNewFilePath As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.GetParentPath(strFilePath), strNewFileName)

        ' The extension is added only when missing, so a name already ending in it keeps a single
        ' copy.
        If Not LCase(strNewFilePath).EndsWith(strFileExtension) Then strNewFilePath = strNewFilePath & strFileExtension

        ' An existing file is never overwritten; the method returns without setting the accepted
        ' name.
        If My.Computer.FileSystem.FileExists(strNewFilePath) Then

            MsgBox(LocString.ManagerCannotRenameFileExists(AppInfo.LocalLang), MsgBoxStyle.Critical)
            Return

        End If

        Try

            ' RenameFile takes only a bare name, not a path, so GetName extracts it from the
            ' combined path.
            My.Computer.FileSystem.RenameFile(strFilePath, My.Computer.FileSystem.GetName(strNewFilePath))
            strAcceptedNewFileName = My.Computer.FileSystem.GetName(strNewFilePath)

        Catch SystemException As Exception

            ErrorHandler(1140, Err.Number, Err.Description, True, {LocString.ManagerCannotRenameFile(AppInfo.LocalLang), "strFilePath = " & strFilePath & ", strNewFilePath = " & strNewFilePath})

        End Try

    End Sub

    ''' <summary>
    ''' The context menu copies the enabled state of the matching main menu and toolbar items, so it
    ''' needs no enabling logic of its own. Visibility depends on the last control used: the file
    ''' list shows the task, study and edit entries, while the tree shows folder creation. For any
    ''' other value the visibility from the previous opening stays.
    ''' </summary>
    Private Sub ctxmenuManager_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmenuManager.Opening

        Me.ctxmnuCut.Enabled = Me.mnuCut.Enabled
        Me.ctxmnuCopy.Enabled = Me.mnuCopy.Enabled
        Me.ctxmnuPaste.Enabled = Me.mnuPaste.Enabled
        Me.ctxmnuRename.Enabled = Me.mnuRename.Enabled
        Me.ctxmnuDelete.Enabled = Me.mnuDelete.Enabled
        Me.ctxmnuTaskCreate.Enabled = Me.tsbtnTaskCreate.Enabled
        Me.ctxmnuStudy.Enabled = Me.tsbtnStudyStart.Enabled
        Me.ctxmnuEdit.Enabled = Me.tsbtnEdit.Enabled
        Me.ctxmnuProperties.Enabled = Me.mnuFileProperties.Enabled
        Me.ctxmnuFolderCreate.Enabled = Me.mnuNewFolder.Enabled

        Select Case Manager.LastControlSelected

            Case ManagerControls.ListView

                Me.ctxmnuSeparator1.Visible = True
                Me.ctxmnuTaskCreate.Visible = True
                Me.ctxmnuStudy.Visible = True
                Me.ctxmnuEdit.Visible = True

                Me.ctxmnuSeparator2.Visible = False
                Me.ctxmnuFolderCreate.Visible = False

            Case ManagerControls.TreeView

                Me.ctxmnuSeparator1.Visible = False
                Me.ctxmnuTaskCreate.Visible = False
                Me.ctxmnuStudy.Visible = False
                Me.ctxmnuEdit.Visible = False

                Me.ctxmnuSeparator2.Visible = True
                Me.ctxmnuFolderCreate.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Rename from the menu, toolbar and context menu works only in Manager mode; other modes
    ''' ignore the click.
    ''' </summary>
    Private Sub mnuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRename.Click, tsbtnRename2.Click, ctxmnuRename.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager

                Manager_Rename()

        End Select

    End Sub

    ''' <summary>
    ''' One handler serves the toolbar, the menus and both context menus, and chooses task or
    ''' manager deletion by the current mode.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDelete.Click, mnuDelete.Click, ctxmnuDelete.Click, ctxmnuTaskDelete.Click

        Select Case AppInfo.Mode

            Case AppModes.Tasks

                Tasks_DeleteSelected()

            Case AppModes.Manager

                Manager_Delete()

        End Select

    End Sub

    ''' <summary>
    ''' Deletes the selected tasks by the index stored in each item's Tag. Indexes are sorted and
    ''' removed from highest to lowest. With tags 2 and 5, task 5 goes first, so removing task 2
    ''' cannot shift the task at 5 to another position before it is deleted.
    ''' </summary>
    Public Sub Tasks_DeleteSelected()

        If lvTasks.SelectedItems.Count = 0 Then
            Return
        End If

        '-------------
        ' Sorting the selection to delete from highest to lowest, out from a stupid problem when deleting more than one task.

        Dim SelectedIndexes() As Integer

        For i As Integer = 0 To lvTasks.SelectedItems.Count - 1

            ReDim Preserve SelectedIndexes(i)
            ' Tag must hold a value CInt can convert, or this throws.
            SelectedIndexes(i) = CInt(lvTasks.SelectedItems(i).Tag)

        Next


        Array.Sort(SelectedIndexes) ' From lowest to highest.

        For i As Integer = SelectedIndexes.Length - 1 To 0 Step -1 ' NOT lvTasks.SelectedItems.count - 1, because length decreases as items are deleted

            Tasks_DeleteTask(SelectedIndexes(i))

        Next

    End Sub

    ''' <summary>
    ''' The last-used control decides whether Delete acts on the selected files or on the current
    ''' folder.
    ''' </summary>
    Public Sub Manager_Delete()

        Select Case Manager.LastControlSelected

            Case ManagerControls.ListView

                Manager_FilesDelete()

            Case ManagerControls.TreeView

                Manager_FolderDelete()

        End Select

    End Sub

    ''' <summary>
    ''' Sends the current folder to the recycle bin and removes its node. It then makes the deleted
    ''' folder's parent the current folder. If the folder is already gone from disk, the delete is
    ''' skipped but the parent is still selected. Cancelling the system dialog leaves everything as
    ''' it was.
    ''' </summary>
    Public Sub Manager_FolderDelete()

        Dim strFolderPath As String = Manager.RecentFolder
        Dim strNewCurFolder As String
        ' The parent is captured before the node is removed, because Remove detaches the node from
        ' its parent.
        Dim NodeFolderToDelParent As TreeNode = Me.tvFolders.SelectedNode.Parent

        If My.Computer.FileSystem.DirectoryExists(strFolderPath) Then

            Try

                ' AllDialogs shows the shell confirmation and progress. A user cancel surfaces as
                ' OperationCanceledException, caught below.
                My.Computer.FileSystem.DeleteDirectory(strFolderPath, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Me.tvFolders.SelectedNode.Remove()

            Catch OpCancEx As OperationCanceledException

                Return

            Catch SystemException As Exception

                ErrorHandler(1045, Err.Number, Err.Description, True, {LocString.ManagerCannotDeleteFolder(AppInfo.LocalLang), "strFolderPath = " & strFolderPath, SystemException.Data.ToString})
                Return

            End Try

        End If

        ' The parent's disk path is rebuilt from its FullPath. With UserBaseDir C:\Data\Base and
        ' parent FullPath "Base\Decks", this names C:\Data\Base\Decks.
        strNewCurFolder = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, ".."), NodeFolderToDelParent.FullPath)

        Manager_SetNewRecentFolder(strNewCurFolder)

    End Sub

    ''' <summary>
    ''' Makes strFolderPath the current folder by searching every root and its descendants for a
    ''' node whose mapped path matches. When found, that node is selected. Otherwise the first root
    ''' and the base directory are used. In both cases Manager_RecentFolder_Changed runs afterwards
    ''' so dependent views follow.
    ''' </summary>
    Public Sub Manager_SetNewRecentFolder(ByVal strFolderPath As String)

        Dim NodeRecentFolder As TreeNode = Nothing
        Dim strNodeFolder As String

        For i As Integer = 0 To Me.tvFolders.Nodes.Count - 1

            strNodeFolder = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & Me.tvFolders.Nodes(i).FullPath)

            If Folders_AreIdentical(strNodeFolder, strFolderPath) Then

                NodeRecentFolder = Me.tvFolders.Nodes(i)
                Exit For

            Else

                ' A root that does not match is searched recursively; the first hit anywhere ends
                ' the loop.
                NodeRecentFolder = Manager_TreeViewFindNode(strFolderPath, Me.tvFolders.Nodes(i))
                If NodeRecentFolder IsNot Nothing Then Exit For

            End If

        Next

        If NodeRecentFolder Is Nothing Then

            ' The fallback needs at least one root node; an empty tree would fail here.
            Me.tvFolders.SelectedNode = Me.tvFolders.Nodes(0)
            Manager.RecentFolder = AppInfo.Paths.UserBaseDir

            Manager_RecentFolder_Changed()

        Else

            Me.tvFolders.SelectedNode = NodeRecentFolder
            Manager.RecentFolder = strFolderPath

            Manager_RecentFolder_Changed()

            Return

        End If

    End Sub

    ''' <summary>
    ''' Depth-first search over the descendants of CurrentTreeNode, not the node itself. It returns
    ''' the first node whose mapped disk path matches strFolderPath, or Nothing when no descendant
    ''' matches.
    ''' </summary>
    Public Function Manager_TreeViewFindNode(ByVal strFolderPath As String, ByVal CurrentTreeNode As TreeNode) As TreeNode

        Dim RecentNode As New TreeNode
        Dim strNodeFolder As String

        If CurrentTreeNode.Nodes.Count = 0 Then Return Nothing

        For i As Integer = 0 To CurrentTreeNode.Nodes.Count - 1

            strNodeFolder = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & CurrentTreeNode.Nodes(i).FullPath)

            If Folders_AreIdentical(strNodeFolder, strFolderPath) = True Then

                Return CurrentTreeNode.Nodes(i)

            Else

                RecentNode = Manager_TreeViewFindNode(strFolderPath, CurrentTreeNode.Nodes(i))
                If RecentNode IsNot Nothing Then Return RecentNode

            End If

        Next

    End Function

    ''' <summary>
    ''' Deletes the selected files to the recycle bin. The folder watcher is switched off meanwhile,
    ''' and the list is refreshed once at the end. Full paths are built up front from RecentFolder
    ''' and each item's text. Read-only files are skipped with a message. A cancel or error on one
    ''' file skips only that file; the loop continues with the rest.
    ''' </summary>
    Public Sub Manager_FilesDelete()

        If Me.lvFiles.SelectedItems.Count = 0 Then
            Return
        End If

        Me.fsWatcherFiles.EnableRaisingEvents = False

        ' The array holds exactly one path per selected item, in selection order.
        Dim strFilesToDelArray(0 To Me.lvFiles.SelectedItems.Count - 1) As String
        Dim FileToDelete As FileInfo

        For i As Integer = 0 To Me.lvFiles.SelectedItems.Count - 1

            strFilesToDelArray(i) = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, Me.lvFiles.SelectedItems(i).Text)

        Next

        For i As Integer = 0 To strFilesToDelArray.Length - 1

            ' Files that no longer exist are skipped without a message.
            If My.Computer.FileSystem.FileExists(strFilesToDelArray(i)) = True Then

                FileToDelete = New FileInfo(strFilesToDelArray(i))

                If FileToDelete.IsReadOnly = True Then
                    ' The localized text carries a %filepath placeholder that is replaced with the
                    ' full path.
                    Dim strMsg As String = LocString.ManagerCannotDeleteFileReadOnly(AppInfo.LocalLang).Replace("%filepath", strFilesToDelArray(i))
                    MsgBox(strMsg, MsgBoxStyle.Critical)
                Else
                    Try

                        ' FileIO.FileSystem directly: Mono's My.Computer.FileSystem.DeleteFile with these options deletes a directory.
                        FileIO.FileSystem.DeleteFile(strFilesToDelArray(i), FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)

                    Catch OpCancEx As OperationCanceledException

                    Catch SystemException As Exception
                        ErrorHandler(1044, Err.Number, Err.Description, True, {LocString.ManagerCannotDeleteFile(AppInfo.LocalLang).Replace("%filepath", strFilesToDelArray(i)), SystemException.Data.ToString})

                    End Try
                End If

            End If

        Next

        ' The watcher is re-enabled before the refresh, so later external changes are seen again.
        Me.fsWatcherFiles.EnableRaisingEvents = True

        Manager_FileListRefresh()

    End Sub

#End Region

#Region "Tasks ToolBar Events"

    Private Sub ctxmnuTaskCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuTaskCreate.Click

        ' Reuses the toolbar handler so the context menu and the toolbar behave the same.
        tsbtnTaskCreate_Click(Nothing, Nothing)

    End Sub

    Private Sub ctxmnuStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuStudy.Click

        ' tsbtnStudyStart_Click does not read its arguments, so Nothing can be passed.
        tsbtnStudyStart_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' In Tasks mode this starts the selected task; in Manager mode it starts studying from the
    ''' file manager.
    ''' </summary>
    Private Sub tsbtnStudyStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnStudyStart.Click, ctxmnuTaskStart.Click

        Select Case AppInfo.Mode

            Case AppModes.Tasks

                Tasks_StartTask()

            Case AppModes.Manager

                Manager_StudyStart()

        End Select

    End Sub

#End Region

#Region "File properties"

    ''' <summary>
    ''' Shows and edits attributes of a single selected file; any other selection count does
    ''' nothing. The dialog shows the path, creation and last-write times, and the size in bytes and
    ''' in KB rounded to two places. On OK, Hidden and ReadOnly are written one after the other.
    ''' </summary>
    Public Sub Manager_FileProperties()

        If Me.lvFiles.SelectedItems.Count <> 1 Then Return

        Dim strFilePath As String = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, Me.lvFiles.SelectedItems(0).Text)
        Dim FileSizeKB As Double
        Dim FileInfo As FileInfo

        If Not My.Computer.FileSystem.FileExists(strFilePath) Then Return

        FileInfo = New FileInfo(strFilePath)

        With frmFileAttributes

            .lblFileName.Text = strFilePath
            .lblDateCreated.Text = FileInfo.CreationTime.ToString
            .lblDateLastChanged.Text = FileInfo.LastWriteTime.ToString
            ' For 1536 bytes this gives 1.5, shown as "1536 (1.5 KB)".
            FileSizeKB = Math.Round(FileInfo.Length / 1024, 2)
            .lblFileSize.Text = FileInfo.Length.ToString & Space(1) & "(" & FileSizeKB & Space(1) & "KB)"
            .chkHidden.Checked = (File.GetAttributes(strFilePath) And FileAttributes.Hidden) = FileAttributes.Hidden
            .chkReadOnly.Checked = (File.GetAttributes(strFilePath) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If .chkHidden.Checked Then
                    ' Each write re-reads the attributes, so the ReadOnly update below keeps the
                    ' Hidden change made here. Clearing with And Not keeps all other flags.
                    File.SetAttributes(strFilePath, File.GetAttributes(strFilePath) Or FileAttributes.Hidden)
                Else
                    File.SetAttributes(strFilePath, File.GetAttributes(strFilePath) And (Not FileAttributes.Hidden))
                End If

                If .chkReadOnly.Checked Then
                    File.SetAttributes(strFilePath, File.GetAttributes(strFilePath) Or FileAttributes.ReadOnly)
                Else
                    File.SetAttributes(strFilePath, File.GetAttributes(strFilePath) And (Not FileAttributes.ReadOnly))
                End If


            End If

        End With

    End Sub

    Public Sub Manager_FolderProperties()


    End Sub

    ''' <summary>
    ''' Properties opens file or folder properties in Manager mode, depending on the last control
    ''' used, and card-file properties in Editor mode.
    ''' </summary>
    Private Sub mnuFileProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileProperties.Click, ctxmnuProperties.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager

                Select Case Manager.LastControlSelected

                    Case ManagerControls.ListView

                        Manager_FileProperties()

                    Case ManagerControls.TreeView

                        Manager_FolderProperties()

                End Select

            Case AppModes.Editor

                Editor_FilePropertiesShow()

        End Select

    End Sub

    ''' <summary>
    ''' Edits title, author and description of the current editor file in a modal dialog. The file
    ''' index is read once, so the same file is shown and written back. The search window and
    ''' on-screen keyboard are closed first, and only the keyboard is reshown, whether or not OK was
    ''' pressed.
    ''' </summary>
    Public Sub Editor_FilePropertiesShow()

        Dim intCurFile As Integer = Editor.CurFileIndex

        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()

        With frmFileProperties

            .txtFileTitle.Text = Editor.Files(intCurFile).TargetFileName
            .txtAuthor.Text = Editor.Files(intCurFile).Author
            .txtDescription.Text = Editor.Files(intCurFile).Description

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Editor.Files(intCurFile).Author = .txtAuthor.Text
                Editor.Files(intCurFile).Description = .txtDescription.Text
                Editor.Files(intCurFile).TargetFileName = .txtFileTitle.Text

                ' The file is marked changed and the tabs are redrawn only after OK; Cancel leaves
                ' the file untouched.
                Editor_CardFile_ChangesMade(intCurFile)

                Editor_TabsRefresh()

            End If

        End With

        Editor_ScreenKeyboard_Reshow()

    End Sub

#End Region

#Region "Tasks Selection Menu"

    ''' <summary>
    ''' The task context menu mirrors the toolbar's enabled state, like the manager context menu
    ''' does.
    ''' </summary>
    Private Sub ctxmenuTasks_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmenuTasks.Opening

        Me.ctxmnuTaskStart.Enabled = Me.tsbtnStudyStart.Enabled
        Me.ctxmnuTaskEdit.Enabled = Me.tsbtnEdit.Enabled
        Me.ctxmnuTaskDelete.Enabled = Me.tsbtnDelete.Enabled
        Me.ctxmnuTaskDeleteAllFinished.Enabled = Me.tsbtnDeleteAllFinishedTasks.Enabled

    End Sub

#End Region

#Region "Manager Refresh"

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager

                ' Refresh acts only in Manager mode.
                Manager_Refresh()

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the folder tree, then the file list, then the toolbar and menu state, in that
    ''' order.
    ''' </summary>
    Public Sub Manager_Refresh()

        Manager_RefreshFolderTreeView()
        Manager_FileListRefresh()
        Manager_ToolBarsAndMenusRefresh()

    End Sub

#End Region


#Region "Manager ToolBar Events 2"

    ''' <summary>
    ''' All four new-folder entry points share this handler and act only in Manager mode.
    ''' </summary>
    Private Sub mnuNewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnFolderCreate.Click, mnuNewFolder.Click, tsmnuNewFolder.Click, ctxmnuFolderCreate.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager

                Manager_FolderCreate()

        End Select

    End Sub

    ''' <summary>
    ''' Creates a subfolder of the current folder and makes it current. Unlike rename, an invalid
    ''' name ends the operation instead of prompting again. CreateDirectory does not fail on an
    ''' existing folder, so entering an existing name simply selects that folder.
    ''' </summary>
    Public Sub Manager_FolderCreate()

        Dim strParentFolder As String = Manager.RecentFolder
        Dim strNewFolder As String = ""
        Dim strNewFolderName As String = ""

        strNewFolderName = InputBox(LocString.ManagerEnterNewFolderName(AppInfo.LocalLang), , strNewFolderName)

        If Len(Trim(strNewFolderName)) = 0 Then Return

        If FileName_IsValid(strNewFolderName) = False Then

            MsgBox(LocString.ManagerFolderNameInvalid(AppInfo.LocalLang), MsgBoxStyle.Critical)
            Return

        End If

        ' For RecentFolder C:\Data\Base\Decks and "Verbs" this gives C:\Data\Base\Decks\Verbs.
        strNewFolder = strParentFolder & "\" & strNewFolderName

        Try

            My.Computer.FileSystem.CreateDirectory(strNewFolder)
            ' The tree must be rebuilt first, or Manager_SetNewRecentFolder would not find the new
            ' node and would fall back to the base directory.
            Manager_RefreshFolderTreeView()

            Manager_SetNewRecentFolder(strNewFolder)

        Catch SystemException As Exception

            ErrorHandler(1047, Err.Number, Err.Description, True, {LocString.ManagerCannotCreateFolder(AppInfo.LocalLang), "strNewFolderPath = " & strNewFolder, SystemException.Data.ToString})

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Applies an in-place label edit as a file rename. e.Label is Nothing when the edit was
    ''' cancelled, and then nothing happens. The item's Text still holds the old name here, which
    ''' gives the source path. If the accepted name differs from what was typed, the built-in edit
    ''' is cancelled and the text is set by hand. For example, typing "cards" yields "cards.spbox".
    ''' A failed rename leaves the accepted name empty, so the old label is restored.
    ''' </summary>
    Private Sub lvFiles_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvFiles.AfterLabelEdit

        Dim strAcceptedNewFileName As String = ""
        Dim strFilePath As String
        Dim strNewFileName As String

        strNewFileName = e.Label
        strFilePath = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, Me.lvFiles.Items(e.Item).Text)

        If strNewFileName Is Nothing = False Then

            Manager_RenameFile(strFilePath, strNewFileName, , strAcceptedNewFileName)

            If strAcceptedNewFileName <> strNewFileName Then

                e.CancelEdit = True

                If strAcceptedNewFileName <> "" Then

                    Me.lvFiles.Items(e.Item).Text = strAcceptedNewFileName

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies an in-place tree edit as a folder rename. Edits of the base folder, or cancelled
    ''' edits, are rejected. A direct success returns the typed name, so the edit stands. If
    ''' Manager_FolderRename had to re-prompt, the accepted name differs: the edit is cancelled and
    ''' the node shows the accepted name instead. An empty accepted name, after a cancel or failure,
    ''' restores the old label.
    ''' </summary>
    Private Sub tvFolders_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvFolders.AfterLabelEdit

        Dim strAcceptedNewFolderName As String = ""
        Dim strFolderPath As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & e.Node.FullPath)
        Dim strNewFolderName As String = e.Label

        If Not Folders_AreIdentical(strFolderPath, AppInfo.Paths.UserBaseDir) And strNewFolderName IsNot Nothing Then

            Manager_FolderRename(strFolderPath, strNewFolderName, strAcceptedNewFolderName)

            If strAcceptedNewFolderName <> strNewFolderName Then

                e.CancelEdit = True

                If strAcceptedNewFolderName <> "" Then

                    e.Node.Text = strAcceptedNewFolderName

                End If

            End If

        Else

            e.CancelEdit = True

        End If

    End Sub

#Region "Drag & Drop Section"

    ''' <summary>
    ''' Only list-view item arrays and tree nodes can be dropped on the tree, both as a move. The
    ''' format strings are the full type names under which those objects are stored in the drag
    ''' data.
    ''' </summary>
    Private Sub tvFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvFolders.DragEnter

        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") _
            Then

            e.Effect = DragDropEffects.Move

        ElseIf e.Data.GetDataPresent("System.Windows.Forms.TreeNode") Then

            e.Effect = DragDropEffects.Move

        Else

            e.Effect = DragDropEffects.None

        End If

    End Sub

    ''' <summary>
    ''' Turns a drop on the tree into a cut-and-paste through Manager_Paste. Drop coordinates are
    ''' screen-based, so they are converted to tree client coordinates before finding the target
    ''' node. A dragged folder goes in as the folder cut, with the destination being the target
    ''' folder plus the dragged folder's name. Dragged files go in as file cuts with full paths from
    ''' RecentFolder, the folder lvFiles shows, and the target folder is the destination.
    ''' </summary>
    Private Sub tvFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvFolders.DragDrop

        Dim TargetNode As TreeNode
        Dim pointTargetNode As Point
        Dim DragNode As TreeNode
        Dim DragListViewItems As ListViewItem()
        Dim ScreenPointNodeDrop As Point

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then

            Dim TargetTreeView As TreeView = CType(sender, TreeView)
            ScreenPointNodeDrop = New Point(e.X, e.Y)
            pointTargetNode = TargetTreeView.PointToClient(ScreenPointNodeDrop)
            TargetNode = CType(sender, TreeView).GetNodeAt(pointTargetNode)
            DragNode = e.Data.GetData("System.Windows.Forms.TreeNode")

            ' A drop on empty space, or a node from another TreeView, is ignored. The other copy
            ' and cut slots are reset, so only this folder counts as cut.
            If TargetNode IsNot Nothing AndAlso TargetNode.TreeView Is DragNode.TreeView Then

                Manager.LastFileCopy = New String(0) {}
                Manager.LastFileCut = New String(0) {}
                Manager.LastFolderCopy = ""
                Manager.LastFolderCut = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & DragNode.FullPath)

                Dim strff As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & TargetNode.FullPath & "\" & My.Computer.FileSystem.GetName(Manager.LastFolderCut))

                Manager_Paste("", strff)

            End If

        ElseIf e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()", False) Then

            Dim TargetListView As TreeView = CType(sender, TreeView)
            ScreenPointNodeDrop = New Point(e.X, e.Y)
            pointTargetNode = TargetListView.PointToClient(ScreenPointNodeDrop)
            TargetNode = CType(sender, TreeView).GetNodeAt(pointTargetNode)
            ' Files dropped on empty tree space are ignored.
            If TargetNode Is Nothing Then Return
            DragListViewItems = e.Data.GetData("System.Windows.Forms.ListViewItem()")

            Dim q As Integer = 0

            ReDim Manager.LastFileCut(0 To DragListViewItems.Length - 1)

            Manager.LastFileCopy = Nothing
            Manager.LastFolderCopy = Nothing
            Manager.LastFolderCut = Nothing

            For q = 0 To DragListViewItems.Length - 1

                Manager.LastFileCut(q) = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, DragListViewItems(q).Text)

            Next

            Dim strff As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..\" & TargetNode.FullPath)

            Manager_Paste(strff, "")

        End If

    End Sub

    ''' <summary>
    ''' This sub start the drag & drop operation.
    ''' </summary>
    Private Sub tvFolders_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvFolders.ItemDrag

        ' Initiate the DragDrop

        Me.tvFolders.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub

#End Region

#Region "ListView Sorting Events"

    ''' <summary>
    ''' Sorts lvFiles by the clicked column and shows the arrow on that header only. A new column
    ''' starts ascending, and repeated clicks on the same column toggle the order. Clicking column 1
    ''' gives ascending, then descending, then ascending again. lvFilesSortColumn keeps the last
    ''' column between clicks.
    ''' </summary>
    Private Sub lvFiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFiles.ColumnClick


        Dim intColumnNumber As Integer = -1

        intColumnNumber = CInt(Val(e.Column.ToString))

        For i As Integer = 0 To Me.lvFiles.Columns.Count - 1

            ' Every header is reset first, so at most one column shows an arrow.
            Me.lvFiles.Columns(i).ImageIndex = CInt(ManagerListViewHeaderImageIndexes.NoSortArrow)

        Next

        If e.Column <> lvFilesSortColumn Then

            lvFilesSortColumn = e.Column
            Me.lvFiles.Sorting = Windows.Forms.SortOrder.Ascending

            If intColumnNumber <> -1 Then

                Me.lvFiles.Columns(intColumnNumber).ImageIndex = CInt(ManagerListViewHeaderImageIndexes.SortUp)

            End If

        ElseIf Me.lvFiles.Sorting = Windows.Forms.SortOrder.Ascending Then

            Me.lvFiles.Sorting = Windows.Forms.SortOrder.Descending

            If intColumnNumber <> -1 Then

                Me.lvFiles.Columns(intColumnNumber).ImageIndex = CInt(ManagerListViewHeaderImageIndexes.SortDown)

            End If

        Else

            Me.lvFiles.Sorting = Windows.Forms.SortOrder.Ascending

            If intColumnNumber <> -1 Then

                Me.lvFiles.Columns(intColumnNumber).ImageIndex = CInt(ManagerListViewHeaderImageIndexes.SortUp)

            End If

        End If

        Me.lvFiles.Sort()
        ' Assigning ListViewItemSorter makes the ListView sort again, so the final order comes
        ' from the new comparer with the column and direction just chosen.
        Me.lvFiles.ListViewItemSorter = New ListViewItemComparer(e.Column, Me.lvFiles.Sorting)

    End Sub

#End Region

End Class
