Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTasksEditSettings As System.Windows.Forms.Label
    Friend WithEvents pnlWelcomeNews As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents webbrowsernews As System.Windows.Forms.WebBrowser
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblWebBrowserOffline As System.Windows.Forms.Label
    Friend WithEvents pnlWelcomeHelp As System.Windows.Forms.Panel
    Friend WithEvents lblHelpGotoWebSite As System.Windows.Forms.Label
    Friend WithEvents lblHelpFAQ As System.Windows.Forms.Label
    Friend WithEvents lblHelpGetStarted As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlWelcomeProVersion As System.Windows.Forms.Panel
    Friend WithEvents lblProEnterLicenseKey As System.Windows.Forms.Label
    Friend WithEvents lblProOrderOnline As System.Windows.Forms.Label
    Friend WithEvents lblProFAQ As System.Windows.Forms.Label
    Friend WithEvents lblProWhy As System.Windows.Forms.Label
    Friend WithEvents lblCaptionProVersion As System.Windows.Forms.Label
    Friend WithEvents tsbtnNextDueCard As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuGoToNextDueCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFileInfoDesc As System.Windows.Forms.Label
    Friend WithEvents lblPicSelector As System.Windows.Forms.Label
    Friend WithEvents ctxmnuTaskNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGoToRandomCardFromRecentFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmenuText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmnuCut2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuCopy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuPaste2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxmnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tsbtnExport As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExportToMicrosoftWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResetFileSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlWelcomeDownloads As System.Windows.Forms.Panel
    Friend WithEvents lblRecentDownload4 As System.Windows.Forms.Label
    Friend WithEvents lblRecentDownload3 As System.Windows.Forms.Label
    Friend WithEvents lblRecentDownload2 As System.Windows.Forms.Label
    Friend WithEvents lblRecentDownload1 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading6 As System.Windows.Forms.Label
End Class
