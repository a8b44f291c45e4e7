Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Manager statistics and watchers"

    ''' <summary>
    ''' Shows the bands that Manager_LoadSelectedFileDetails paints into bmpDrawingArea.
    ''' </summary>
    Private Sub pnlFileStatistics_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlFileStatistics.Paint
        ' The panel repaints only from the cached bitmap, so the drawing must already be in
        ' bmpDrawingArea.
        e.Graphics.DrawImage(bmpDrawingArea, 0, 0)
    End Sub

    ''' <summary>
    ''' Renamed fits this handler because RenamedEventArgs derives from FileSystemEventArgs; content
    ''' changes are not handled here.
    ''' </summary>
    Private Sub fsWatcherFiles_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsWatcherFiles.Created, fsWatcherFiles.Deleted, fsWatcherFiles.Renamed
        ' Any file creation, deletion or rename rebuilds the whole file list.
        Manager_FileListRefresh()
    End Sub

    Private Sub fsWatcherFolders_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsWatcherFolders.Created, fsWatcherFolders.Deleted, fsWatcherFolders.Renamed
        ' Folder creations, deletions and renames rebuild the folder tree.
        Manager_RefreshFolderTreeView()
    End Sub

#End Region

End Class
