Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ctxmnuTaskDeleteAllFinished As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxmnuFolderCreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlWelcomeEditor As System.Windows.Forms.Panel
    Friend WithEvents lblCaptionEditor As System.Windows.Forms.Label
    Friend WithEvents lblEditorNewFile As System.Windows.Forms.Label
    Friend WithEvents lblEditorGotoEditor As System.Windows.Forms.Label
    Friend WithEvents lblEditorOpenFile As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading0 As System.Windows.Forms.Label
    Friend WithEvents lblEditorRecentFile4 As System.Windows.Forms.Label
    Friend WithEvents lblEditorRecentFile3 As System.Windows.Forms.Label
    Friend WithEvents lblEditorRecentFile2 As System.Windows.Forms.Label
    Friend WithEvents lblEditorRecentFile1 As System.Windows.Forms.Label
    Friend WithEvents lblEditorRecentFile0 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading1 As System.Windows.Forms.Label
    Friend WithEvents pnlWelcomeStudy As System.Windows.Forms.Panel
    Friend WithEvents lblStudyRecentFile4 As System.Windows.Forms.Label
    Friend WithEvents lblStudyRecentFile3 As System.Windows.Forms.Label
    Friend WithEvents lblStudyRecentFile2 As System.Windows.Forms.Label
    Friend WithEvents lblStudyRecentFile1 As System.Windows.Forms.Label
    Friend WithEvents lblStudyRecentFile0 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading3 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading2 As System.Windows.Forms.Label
    Friend WithEvents lblStudyGotoStudy As System.Windows.Forms.Label
    Friend WithEvents lblStudyOpenFile As System.Windows.Forms.Label
    Friend WithEvents lblCaptionStudy As System.Windows.Forms.Label
    Friend WithEvents pnlWelcomeTasks As System.Windows.Forms.Panel
    Friend WithEvents lvWelcomeTasks As System.Windows.Forms.ListView
    Friend WithEvents lblSubHeading4 As System.Windows.Forms.Label
    Friend WithEvents lblTasksGotoTasks As System.Windows.Forms.Label
    Friend WithEvents lblTasksNew As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTasks As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading5 As System.Windows.Forms.Label
    Friend WithEvents lblEditorGotoSettings As System.Windows.Forms.Label
    Friend WithEvents lblStudyGotoSettings As System.Windows.Forms.Label
End Class
