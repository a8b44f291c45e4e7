' Declares the field half of the application's main window, a designer-generated partial class
' holding the form's toolbars, menu items, list views, panels, picture boxes, dialogs, timer and
' file watchers, plus a few private fields for thumbnails, sorting, fonts and drawing. Each
' control field is Friend WithEvents, so any method in the partial class can attach to its events
' with a Handles clause, and Visual Basic moves those handlers automatically whenever a field is
' reassigned. Every field here is Nothing until the controls are constructed and assigned. The
' class is marked ComVisible(True), which the WebBrowser control requires of any object assigned
' to its ObjectForScripting property.
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.IO


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), System.Runtime.InteropServices.ComVisible(True)> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses bind to these fields by name, so renaming any WithEvents field here without
    ''' updating its handlers breaks that binding at compile time.
    ''' </summary>
    Friend WithEvents tsbtnIndent As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnOutdent As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsFormatSub2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tscmbFont As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' ColorDialog only yields a meaningful Color when ShowDialog returns OK; after a cancel its
    ''' Color keeps its previous value, so a caller must test the result before applying it.
    ''' </summary>
    Friend WithEvents tsbtnColorYellow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnColorMagenta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnColorCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents tscmbFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbtnSearchDocuments As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSources As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddReference As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvSources As System.Windows.Forms.ListView
    ''' <summary>
    ''' Despite its prefix, lblOnlineArchive is a ToolStripButton, so it raises Click and behaves
    ''' like the other toolbar buttons rather than like a Label.
    ''' </summary>
    Friend WithEvents lblOnlineArchive As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuOnlineArchive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlOnlineArchive As System.Windows.Forms.Panel
    ''' <summary>
    ''' WebBrowser loads pages asynchronously, so the document and its elements are only ready to
    ''' read or script once DocumentCompleted has fired.
    ''' </summary>
    Friend WithEvents webbrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents mnuFileProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImagesSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents picPicture As System.Windows.Forms.PictureBox
    Friend WithEvents tsbtnAddReference2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRename As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscmbImages As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblImageName As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnEditReference As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRemoveReference As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvAudioFiles As System.Windows.Forms.ListView
    Friend WithEvents colFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsAudioTools As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddAudio2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRenameAudio As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRemoveAudio As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblRecording As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update labels such
    ''' as tslblRecording directly; it raises nothing until Enabled is True or Start is called.
    ''' </summary>
    Friend WithEvents TimerRecording As System.Windows.Forms.Timer
    Friend WithEvents picIconAudio As System.Windows.Forms.PictureBox
    Friend WithEvents picIconImage As System.Windows.Forms.PictureBox
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportToWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnOpen As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents imglstMenus As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picIconReferences As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents tsTablesTool As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddTable2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnTableProperties As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDeleteTable As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAddTable As System.Windows.Forms.ToolStripButton
    Friend WithEvents Table As System.Windows.Forms.DataGridView
    Friend WithEvents lvTables As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picIconTable As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnSpaceOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFolderDroppingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents imglstCardBox As System.Windows.Forms.ImageList
    Friend WithEvents pnlCardBox As System.Windows.Forms.Panel
    ''' <summary>
    ''' These labels are numbered 1 to 10 but declared out of order; the order has no effect,
    ''' because layout and event binding go by each field's name, not its position in the class.
    ''' </summary>
    Friend WithEvents lblFolderClick3 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick2 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick1 As System.Windows.Forms.Label
    Friend WithEvents picCardBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblFolderClick4 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick10 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick9 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick8 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick7 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick6 As System.Windows.Forms.Label
    Friend WithEvents lblFolderClick5 As System.Windows.Forms.Label
    Friend WithEvents picIconText As System.Windows.Forms.PictureBox
    Friend WithEvents tsToolsMain4 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnDropIntoFirstFolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDropIntoNextFolder As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The task list gets six named column headers below, in contrast to the numbered ColumnHeader
    ''' fields above, whose names say nothing about their list.
    ''' </summary>
    Friend WithEvents lvTasks As System.Windows.Forms.ListView
    Friend WithEvents colHeaderDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderToDo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderFolder As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderTaskType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderProgress As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' For a ToolStripDropDownButton the useful events come from its child items, so choices from
    ''' this drop-down arrive as Click events of items such as tsmnuNewFlashCardsFile and
    ''' tsmnuNewTask.
    ''' </summary>
    Friend WithEvents tsbtnNew As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmnuNewFlashCardsFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmnuNewTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnStudyStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbcManageFiles As System.Windows.Forms.TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents pnlDownloads As System.Windows.Forms.Panel
    Friend WithEvents imglstDownloads As System.Windows.Forms.ImageList
    Friend WithEvents lblRecentDownload0 As System.Windows.Forms.Label
    Friend WithEvents lblCaptionRecentDownloads As System.Windows.Forms.Label
    Friend WithEvents lblDownloadsGotoOnlineArchive As System.Windows.Forms.Label
    Friend WithEvents lblDownloadsGotoDownloads As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading7 As System.Windows.Forms.Label
    ''' <summary>
    ''' FileSystemWatcher raises Created, Changed, Deleted and Renamed on a worker thread unless
    ''' SynchronizingObject is set, so any handler that touches controls depends on that property; a
    ''' single file operation can also raise several events in a row.
    ''' </summary>
    Friend WithEvents fsWatcherFiles As System.IO.FileSystemWatcher
    Friend WithEvents fsWatcherFolders As System.IO.FileSystemWatcher
    Friend WithEvents lblFileInfoAuthor As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents pnlSpacing As System.Windows.Forms.Panel
    Friend WithEvents AdminConsoleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblProStartTrial As System.Windows.Forms.Label
    Friend WithEvents lblFileLoad As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlFolderStats As System.Windows.Forms.Panel
    Friend WithEvents lblFolderStatsDueTotal As System.Windows.Forms.Label
    Friend WithEvents lblFolderStatsFolderTotal As System.Windows.Forms.Label
    Friend WithEvents lblFolderStatsFolderNo As System.Windows.Forms.Label
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportSP1File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBelvaZaontheInternet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imglstDownloads32 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' HelpProvider only supplies help for controls that have been given a help string, keyword or
    ''' navigator through it; controls without those get no help from it.
    ''' </summary>
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents tsbtnSpecialChars As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInsertSpecialChar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShuffleCards As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExportToHTML As System.Windows.Forms.ToolStripMenuItem

#Region "Declarations"

    '--------- Normal Declarations --------
    'more than one picture in Picture Array
    Private ThumbnailPics() As PictureBox
    ''' <summary>
    ''' Integer fields start at 0, so until assigned both sort indexes point at the first column of
    ''' their list.
    ''' </summary>
    Private lvTasksSortColumn As Integer 'sortcolumn nr. for lvTasks
    Private lvFilesSortColumn As Integer 'sortcolumn nr. for lvFiles
    ''' <summary>
    ''' Inside this class the name SystemFonts refers to this array, not to
    ''' System.Drawing.SystemFonts, so reaching the framework class here needs its full name; the
    ''' array is Nothing until it is assigned.
    ''' </summary>
    Private SystemFonts() As String 'contains all system fonts

    ''' <summary>
    ''' Graphics and Bitmap both hold unmanaged GDI+ resources that stay allocated until Dispose is
    ''' called, so a replaced instance should be disposed; if this Graphics was created from
    ''' bmpDrawingArea, the bitmap must not be disposed while the Graphics is still drawing on it.
    ''' </summary>
    Private StatBackDrawingArea As Graphics 'drawing area
    Private bmpDrawingArea As Bitmap 'bitmap that is drawn to this area

#End Region


End Class
