Imports System.ComponentModel
Imports System.IO
Imports System.Security
Imports System.Security.Permissions
Imports System.Security.Policy
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>Saves a Downloads file - newly downloaded files attached</summary>
    Public Sub Downloads_DownloadsFile_Save()
        Dim xmlDownloads As String = "<belvaza_downloads>" & vbLf

        'If no downloads file check exists, exit sub
        If Downloads.Download Is Nothing Then Exit Sub
        ' An empty list returns before the delete below, so the downloads file already on disk is
        ' left unchanged rather than emptied.
        If Downloads.Download.Length = 0 Then Exit Sub

        'Parse out the downloads and put into XML form
        For i As Integer = 0 To Downloads.Download.Length - 1
            'If the file was downloaded
            If My.Computer.FileSystem.FileExists(Downloads.Download(i).LocalFilePath) And Not Downloads.Download(i).Removed Then
                'Compose the XML string
                xmlDownloads &= "<file>" & vbLf
                xmlDownloads &= ("weburl=" & Downloads.Download(i).WebURL) & vbLf
                ' Only the file name is stored, not its folder, so the full path must be rebuilt
                ' from a known folder when the list is read back.
                xmlDownloads &= ("localfile=" & My.Computer.FileSystem.GetName(Downloads.Download(i).LocalFilePath)) & vbLf
                xmlDownloads &= ("filename=" & Downloads.Download(i).SuggestedFileName) & vbLf
                xmlDownloads &= ("downloadtype=" & Downloads.Download(i).intDownloadType) & vbLf
                xmlDownloads &= "</file>" & vbLf
            End If
        Next
        xmlDownloads &= "</belvaza_downloads>"

        'Delete current downloads file if exists
        If My.Computer.FileSystem.FileExists(AppInfo.Paths.DownloadsFile) Then
            Try
                My.Computer.FileSystem.DeleteFile(AppInfo.Paths.DownloadsFile)
            Catch ex As Exception
                ErrorHandler(1060, Err.Number, Err.Description, True, My.Resources.MessageStrings.frmMain_Error_CannotSaveDownloadsFile)
                Exit Sub
            End Try
        End If
        Try
            ' If this write fails, the old file has already been deleted above, so no downloads
            ' file is left on disk.
            My.Computer.FileSystem.WriteAllText(AppInfo.Paths.DownloadsFile, xmlDownloads, False)
        Catch ex As Exception
            ErrorHandler(1060, Err.Number, Err.Description, True, My.Resources.MessageStrings.frmMain_Error_CannotSaveDownloadsFile, "AppInfo.Paths.DownloadsFile = " & AppInfo.Paths.DownloadsFile)
            'XML file could not be written
            Exit Sub
        End Try


    End Sub

    ''' <summary>Saves a copy of the selected downloaded file into a chosen destination</summary>
    Public Sub Downloads_SaveDownload(ByVal intDownloadIndex As Integer, Optional ByVal strTargetFilePath As String = "")
        ' Slot 1 of FileDialogSettings holds the remembered folder and cancel state for saves
        ' started from the browser.
        Const FROM_WEBBROWSER As Integer = 1

        'Check index validity

        If intDownloadIndex = -1 Or intDownloadIndex > Downloads.Download.Length - 1 Then Exit Sub

        'Dialog to set new file path (if strTargetFilePath isn't already set)
        If strTargetFilePath = "" Then
            'Show the save dialog
            With SaveFileDialog
                .DefaultExt = "spbox" 'Default extension
                .AddExtension = True
                .Filter = LocString.FilesBelvaZa(AppInfo.LocalLang) & " (*.spbox)|*.spbox" 'Filter to .spbox files
                .OverwritePrompt = True 'Should the user confirm file overwrite
                ' Falls back to My Documents when the remembered folder no longer exists.
                If My.Computer.FileSystem.DirectoryExists(FileDialogSettings(FROM_WEBBROWSER).Path) Then
                    .InitialDirectory = FileDialogSettings(FROM_WEBBROWSER).Path 'Determine initial path
                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments  'Determine initial path
                End If
                .ValidateNames = True 'Check for invalid name characters
                If .ShowDialog = DialogResult.OK Then 'If clicked ok
                    Dim strSavedAsPath As String = .FileName
                    Dim strSavedAsPathParentDirectory As String = My.Computer.FileSystem.GetParentPath(.FileName)
                    strTargetFilePath = strSavedAsPath
                    ' The parent folder is remembered so the next browser save opens in the same
                    ' place.
                    FileDialogSettings(FROM_WEBBROWSER).Path = strSavedAsPathParentDirectory
                    FileDialogSettings(FROM_WEBBROWSER).Cancelled = False
                Else
                    'Clicked cancel
                    FileDialogSettings(FROM_WEBBROWSER).Cancelled = True
                    ' On cancel nothing is deleted or moved and the download stays listed.
                    Exit Sub
                End If
            End With
        End If

        'If exists, delete
        If My.Computer.FileSystem.FileExists(strTargetFilePath) Then
            ' MoveFile without an overwrite flag throws when the destination exists. A path passed
            ' in by the caller is replaced here without any prompt; only the dialog path was
            ' confirmed through OverwritePrompt.
            Try
                My.Computer.FileSystem.DeleteFile(strTargetFilePath)
            Catch ex As Exception
                ErrorHandler(1011, Err.Number, Err.Description, True, LocString.Error1011(AppInfo.LocalLang), "strTargetFilePath = " & strTargetFilePath)
                ' If the old target cannot be deleted, the download stays in the temp folder and
                ' in the list.
                Exit Sub
            End Try
        End If

        'Now save to disc
        Try
            'Move the file from temp dir to destination
            My.Computer.FileSystem.MoveFile(Downloads.Download(intDownloadIndex).LocalFilePath, strTargetFilePath)
        Catch ex As Exception
            ErrorHandler(1031, Err.Number, Err.Description, True, LocString.DownloadsCannotMoveDownload(AppInfo.LocalLang), "Downloads.Download(" & intDownloadIndex & ").LocalFilePath = " & Downloads.Download(intDownloadIndex).LocalFilePath, "strTargetFilePath = " & strTargetFilePath)
            ' On a failed move the source file and its list entry are kept, so the user can try
            ' again.
            Exit Sub
        End Try

        'Remove it from the list
        Downloads_RemoveDownload(intDownloadIndex)

    End Sub

    ''' <summary>Removes a file from the Downloads GUI, and marks the Downloads Structure accordingly</summary>
    Public Sub Downloads_RemoveDownload(ByVal intDownloadIndex As Integer)

        ' A download still running is stopped first; restored entries never are.
        If Downloads.Download(intDownloadIndex).Downloading Then DownloadWorkers(intDownloadIndex).Downloads_Cancel()

        'Check the file doesn't exist
        If My.Computer.FileSystem.FileExists(Downloads.Download(intDownloadIndex).LocalFilePath) Then
            ' After a successful save the file has already been moved away, so this delete is
            ' skipped and only the list entry is cleared.
            Try
                My.Computer.FileSystem.DeleteFile(Downloads.Download(intDownloadIndex).LocalFilePath)
            Catch ex As Exception
                ErrorHandler(1030, Err.Number, Err.Description, True, LocString.Error1030(AppInfo.LocalLang), "Downloads.Download(" & intDownloadIndex & ").LocalFilePath = " & Downloads.Download(intDownloadIndex).LocalFilePath)
                ' If the local file cannot be deleted, its controls stay and the entry is not
                ' flagged, so it remains listed.
                Exit Sub
            End Try
        End If

        ' The array slot is kept and only flagged Removed, so the other downloads keep their
        ' indexes. The index is not range-checked here, so callers must pass a valid one.
        With Downloads.Download(intDownloadIndex)


            'Dispose off associated controls
            .Controls.btnOpen.Dispose()
            .Controls.btnRemove.Dispose()
            .Controls.btnSave.Dispose()
            .Controls.Icon.Dispose()
            .Controls.lblDesc.Dispose()
            .Controls.lblTitle.Dispose()
            .Controls.pbProgress.Dispose()

        End With

        'Mark the index item as removed
        Downloads.Download(intDownloadIndex).Removed = True

        'Refresh UI and memory
        Downloads_RefreshList()

    End Sub

    Private Sub webbrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webbrowser.DocumentCompleted
        'If the main site deals with authentication, attach to website appropriate variables and call function
        If webbrowser.Url.Host = AppInfo.URLs.Home Then
            ' Runs only when the host matches AppInfo.URLs.Home exactly; a subdomain does not
            ' match. The page script receives one string, "BelvaZa v" followed by
            ' Application.ProductVersion.
            webbrowser.Document.InvokeScript("UserAgentAuthenticate", New String() {"BelvaZa" & Space(1) & "v" & System.Windows.Forms.Application.ProductVersion})
        End If
    End Sub

    Private Sub lvFiles_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvFiles.ItemDrag
        ' The array is sized to the selection count so it holds every selected item in order.
        Dim lviDragged(sender.SelectedItems.Count - 1) As ListViewItem

        Dim intCounter As Integer = 0
        For Each lviDragged_Temp As ListViewItem In sender.SelectedItems
            lviDragged(intCounter) = lviDragged_Temp
            intCounter += 1
        Next

        ' Drop targets must ask for this exact format string to get the ListViewItem array back.
        ' Only a move is offered.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", lviDragged), DragDropEffects.Move)
    End Sub

    Private Sub lvFiles_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFiles.Resize
        ' Widths follow the right panel, less 25 pixels. Example: a 525-pixel panel gives 500, so
        ' column 0 is 100, columns 1 and 2 are 50, column 4 is 100 and the rest are 50 each.
        Dim intRealWidth As Integer = spContainerManager.Panel2.Width - 25
        For intColumnIndex As Integer = 0 To lvFiles.Columns.Count - 1
            If intColumnIndex = 0 Then
                lvFiles.Columns(intColumnIndex).Width = 0.2 * intRealWidth
            ElseIf intColumnIndex = 1 Or intColumnIndex = 2 Then
                lvFiles.Columns(intColumnIndex).Width = 0.1 * intRealWidth
            ElseIf intColumnIndex = 4 Then
                lvFiles.Columns(intColumnIndex).Width = 0.2 * intRealWidth
            Else
                lvFiles.Columns(intColumnIndex).Width = 0.1 * intRealWidth
            End If
        Next
    End Sub


    Public Sub Welcome_StatusRefresh()
        'Update task numbers on status bar
        App_StatusSet(False, "")
    End Sub


    Public Sub Manager_StatusRefresh()
        'Update task numbers and all file details
        App_StatusSet(False, "")
    End Sub

    ''' <summary>
    ''' The toolbar button and the context menu entry both run the same routine.
    ''' </summary>
    Private Sub tsbtnDeleteAllFinishedTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDeleteAllFinishedTasks.Click, ctxmnuTaskDeleteAllFinished.Click
        Tasks_DeleteAllFinishedTasks()
    End Sub


    Public Sub Register_GUI_Refresh()
        ' The Pro panel and the register menu are shown only in the LITE edition.
        pnlWelcomeProVersion.Visible = (AppInfo.Edition = AppEditions.Free)
        mnuRegisterMenu.Visible = AppInfo.Edition = AppEditions.Free
    End Sub

    Private Sub lblNoDownloadsAvailableMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNoDownloadsAvailableMessage.Click
        App_ModeChange(5, False)
    End Sub

    Private Sub tvFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect

        'Set the remembered node's iconindex back to 0 before change
        If Manager.LastNodeSelected IsNot Nothing Then
            ' ImageIndex 0 is the normal folder icon and 1 the highlighted one; only one node
            ' carries the highlight at a time.
            Manager.LastNodeSelected.ImageIndex = 0
        End If
        'Set the remembered node value
        Manager.LastNodeSelected = e.Node
        'Set highlight
        e.Node.ImageIndex = 1

        'Set the recent-folder-selector
        Dim strNewRecentFolder As String = My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, "..")
        ' TreeNode.FullPath starts with the root node's text, so the base directory's parent is
        ' joined with it. Example: UserBaseDir C:\Data\Study and FullPath Study\Biology give
        ' C:\Data\Study\..\Study\Biology.
        strNewRecentFolder = My.Computer.FileSystem.CombinePath(strNewRecentFolder, Me.tvFolders.SelectedNode.FullPath)
        Manager.RecentFolder = strNewRecentFolder

        'Do the things that are supposed to happen when a Manager.recentFolder changes
        Manager_RecentFolder_Changed()
        'Refresh the contents of the file list
        Manager_FileListRefresh()

        'Refresh menus and toolbar
        Manager_ToolBarsAndMenusRefresh()
    End Sub

    ''' <summary>
    ''' FileSystemWatcher.Path throws ArgumentException when the folder does not exist, so
    ''' RecentFolder must point to an existing directory.
    ''' </summary>
    Private Sub Manager_RecentFolder_Changed()
        'Changes for the change a Manager.recentFolder
        fsWatcherFiles.Path = Manager.RecentFolder
    End Sub

    Private Sub tvFolders_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tvFolders.Enter
        'Set it so when tree view is active so any new task is based on selected item in tree view
        Manager.LastControlSelected = ManagerControls.TreeView
        'Refresh the state of the toolbar icons/ and toolstripmenuitems
        Manager_ToolBarsAndMenusRefresh()
    End Sub



    Public Sub Manager_ToolBarsAndMenusRefresh()
        'Refresh the state of the toolbar icons/ and toolstripmenuitems
        Select Case Manager.LastControlSelected

            ' The base directory itself may be copied but not deleted, cut or renamed; those stay
            ' disabled when RecentFolder is the base directory.
            Case ManagerControls.TreeView
                'Buttons
                Me.tsbtnDelete.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                Me.tsbtnFolderCreate.Enabled = Me.tvFolders.SelectedNode IsNot Nothing
                Me.tsbtnTaskCreate.Enabled = False
                Me.tsbtnStudyStart.Enabled = False
                Me.tsbtnEdit.Enabled = False
                Me.tsbtnCut.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                Me.tsbtnCopy.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing)
                ' Paste depends only on what was cut or copied still existing, not on the current
                ' selection.
                Me.tsbtnPaste.Enabled = Manager_CanPasteFileOrFolder()
                Me.tsbtnRename2.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                'Dropdowns
                Me.tsmnuNewFolder.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing)

                'Context Menu
                Me.mnuNewFolder.Enabled = Me.tvFolders.SelectedNode IsNot Nothing
                Me.mnuDelete.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                Me.mnuFileProperties.Enabled = False
                Me.mnuCut.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                Me.mnuCopy.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing)
                Me.mnuPaste.Enabled = Manager_CanPasteFileOrFolder()
                Me.mnuRename.Enabled = (Me.tvFolders.SelectedNode IsNot Nothing) And Not Folders_AreIdentical(Manager.RecentFolder, AppInfo.Paths.UserBaseDir)
                Me.mnuSelectAll.Enabled = False

            ' Rename, task creation and properties need exactly one selected file; the other file
            ' actions need at least one.
            Case ManagerControls.ListView
                '-Buttons
                Me.tsbtnDelete.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.tsbtnFolderCreate.Enabled = False
                Me.tsbtnTaskCreate.Enabled = Me.lvFiles.SelectedItems.Count = 1
                Me.tsbtnStudyStart.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.tsbtnEdit.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.tsbtnCut.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.tsbtnCopy.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.tsbtnPaste.Enabled = Manager_CanPasteFileOrFolder()
                Me.tsbtnRename2.Enabled = Me.lvFiles.SelectedItems.Count = 1
                '-Dropdowns
                Me.tsmnuNewFolder.Enabled = False

                '-Context Menu

                Me.mnuNewFolder.Enabled = False
                Me.mnuDelete.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.mnuFileProperties.Enabled = Me.lvFiles.SelectedItems.Count = 1
                Me.mnuCut.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.mnuCopy.Enabled = Me.lvFiles.SelectedItems.Count > 0
                Me.mnuPaste.Enabled = Manager_CanPasteFileOrFolder()
                Me.mnuRename.Enabled = Me.lvFiles.SelectedItems.Count = 1
                Me.mnuSelectAll.Enabled = True

            ' Every item is disabled here. Values not listed in this Select Case leave all items
            ' as they were.
            Case ManagerControls.DownloadsTab
                Me.tsbtnDelete.Enabled = False
                Me.tsbtnFolderCreate.Enabled = False
                Me.tsbtnStudyStart.Enabled = False
                Me.tsbtnTaskCreate.Enabled = False
                Me.tsbtnEdit.Enabled = False
                Me.tsbtnCut.Enabled = False
                Me.tsbtnCopy.Enabled = False
                Me.tsbtnPaste.Enabled = False
                Me.tsbtnRename2.Enabled = False
                Me.tsmnuNewFolder.Enabled = False


                Me.mnuNewFolder.Enabled = False
                Me.mnuDelete.Enabled = False
                Me.mnuFileProperties.Enabled = False
                Me.mnuCut.Enabled = False
                Me.mnuCopy.Enabled = False
                Me.mnuPaste.Enabled = False
                Me.mnuRename.Enabled = False
                Me.mnuSelectAll.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' True when any cut or copied file still exists, or a cut or copied folder still exists. Files
    ''' deleted since the cut or copy no longer enable Paste.
    ''' </summary>
    Public Function Manager_CanPasteFileOrFolder() As Boolean
        If Manager.LastFileCopy IsNot Nothing Then
            ' Index 0 being Nothing is taken to mean no files are held.
            If Manager.LastFileCopy(0) IsNot Nothing Then
                For intCounter As Integer = 0 To Manager.LastFileCopy.Length - 1
                    If My.Computer.FileSystem.FileExists(Manager.LastFileCopy(intCounter)) Then
                        Return True
                    End If
                Next
            End If
        End If
        If Manager.LastFileCut IsNot Nothing Then
            If Manager.LastFileCut(0) IsNot Nothing Then
                For intCounter As Integer = 0 To Manager.LastFileCut.Length - 1
                    If My.Computer.FileSystem.FileExists(Manager.LastFileCut(intCounter)) Then
                        Return True
                    End If
                Next
            End If
        End If

        ' An unset folder path is reported as not existing, so it counts as nothing to paste.
        If My.Computer.FileSystem.DirectoryExists(Manager.LastFolderCopy) Then Return True
        If My.Computer.FileSystem.DirectoryExists(Manager.LastFolderCut) Then Return True

        Return False
    End Function

    Private Sub lvFiles_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFiles.Enter
        'Set it so when File view is active so any new task is based on selected item in File view
        Manager.LastControlSelected = ManagerControls.ListView
        'Refresh the state of the toolbar icons/ and toolstripmenuitems
        Manager_ToolBarsAndMenusRefresh()
    End Sub


    Private Sub lvFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFiles.SelectedIndexChanged
        Manager_ToolBarsAndMenusRefresh()
        ' The argument is True when no item or several items are selected, and False for exactly
        ' one.
        Manager_LoadSelectedFileDetails(lvFiles.SelectedItems.Count = 0 Or lvFiles.SelectedItems.Count > 1)
    End Sub
End Class
