Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit
    'dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.tslblPlaceholder = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslblAutoSaveTimer = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar
        Me.TSBSchedule = New System.Windows.Forms.ToolStripButton
        Me.TSBManage = New System.Windows.Forms.ToolStripButton
        Me.TSBEdit = New System.Windows.Forms.ToolStripButton
        Me.TSBStudy = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSchedule = New System.Windows.Forms.ToolStripLabel
        Me.btnManager = New System.Windows.Forms.ToolStripLabel
        Me.btnEditor = New System.Windows.Forms.ToolStripLabel
        Me.btnStudy = New System.Windows.Forms.ToolStripLabel
        Me.DateiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖffnenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.DateiToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖffnenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.MSMain = New System.Windows.Forms.MenuStrip
        Me.mnuFileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewCardBox = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewTask = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportSP1File = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportToWord = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportToHTML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuResetFileSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsertSpecialChar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWelcome = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSchedule = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStudy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnlineArchive = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCardBox = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTurnAround = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGoToNextDueCard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGoToRandomCardFromRecentFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNewCard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteCard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShuffleCards = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCardManager = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCardSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegisterMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuWhyGoPro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBuyProOnline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtrasMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.AdminConsoleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFAQ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMailSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBelvaZaontheInternet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMain = New System.Windows.Forms.ToolStrip
        Me.tsbtnNew = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmnuNewFlashCardsFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmnuNewTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmnuNewFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnOpen = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsbtnSave = New System.Windows.Forms.ToolStripButton
        Me.tsbtnSaveAll = New System.Windows.Forms.ToolStripButton
        Me.tsbtnExport = New System.Windows.Forms.ToolStripDropDownButton
        Me.ExportToMicrosoftWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnPrint = New System.Windows.Forms.ToolStripButton
        Me.tsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnCut = New System.Windows.Forms.ToolStripButton
        Me.tsbtnCopy = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPaste = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRename2 = New System.Windows.Forms.ToolStripButton
        Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbtnDeleteAllFinishedTasks = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnFolderCreate = New System.Windows.Forms.ToolStripButton
        Me.tsbtnTaskCreate = New System.Windows.Forms.ToolStripButton
        Me.tsbtnStudyStart = New System.Windows.Forms.ToolStripButton
        Me.tsbtnEdit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnHelp = New System.Windows.Forms.ToolStripButton
        Me.imglstTCMain = New System.Windows.Forms.ImageList(Me.components)
        Me.TSSideBar = New System.Windows.Forms.ToolStrip
        Me.lblWelcome = New System.Windows.Forms.ToolStripButton
        Me.lblSchedule = New System.Windows.Forms.ToolStripButton
        Me.lblManage = New System.Windows.Forms.ToolStripButton
        Me.lblEdit = New System.Windows.Forms.ToolStripButton
        Me.lblStudy = New System.Windows.Forms.ToolStripButton
        Me.lblOnlineArchive = New System.Windows.Forms.ToolStripButton
        Me.pnlTasks = New System.Windows.Forms.Panel
        Me.lvTasks = New System.Windows.Forms.ListView
        Me.colHeaderDate = New System.Windows.Forms.ColumnHeader
        Me.colHeaderFile = New System.Windows.Forms.ColumnHeader
        Me.colHeaderToDo = New System.Windows.Forms.ColumnHeader
        Me.colHeaderFolder = New System.Windows.Forms.ColumnHeader
        Me.colHeaderTaskType = New System.Windows.Forms.ColumnHeader
        Me.colHeaderProgress = New System.Windows.Forms.ColumnHeader
        Me.ctxmenuTasks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmnuTaskNew = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuTaskStart = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuTaskEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuTaskDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuTaskDeleteAllFinished = New System.Windows.Forms.ToolStripMenuItem
        Me.imglstMenus = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlManage = New System.Windows.Forms.Panel
        Me.tbcManageFiles = New System.Windows.Forms.TabControl
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.spContainerManager = New System.Windows.Forms.SplitContainer
        Me.tvFolders = New System.Windows.Forms.TreeView
        Me.ctxmenuManager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuSeparator0 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuTaskCreate = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuStudy = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuFolderCreate = New System.Windows.Forms.ToolStripMenuItem
        Me.imglstFolderTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.FileData = New System.Windows.Forms.GroupBox
        Me.lblFileInfoDesc = New System.Windows.Forms.Label
        Me.lblFileInfoAuthor = New System.Windows.Forms.Label
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.pnlFileStatistics = New System.Windows.Forms.Panel
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lvFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.pnlDownloads = New System.Windows.Forms.Panel
        Me.lblNoDownloadsAvailableMessage = New System.Windows.Forms.Label
        Me.pnlEdit = New System.Windows.Forms.Panel
        Me.PanelCard = New System.Windows.Forms.Panel
        Me.picIconText = New System.Windows.Forms.PictureBox
        Me.picIconTable = New System.Windows.Forms.PictureBox
        Me.picIconReferences = New System.Windows.Forms.PictureBox
        Me.picIconAudio = New System.Windows.Forms.PictureBox
        Me.picIconImage = New System.Windows.Forms.PictureBox
        Me.txtboxTitle = New System.Windows.Forms.TextBox
        Me.tbcCardTabs = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.rtfboxContent = New System.Windows.Forms.RichTextBox
        Me.ctxmenuText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmnuCut2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuCopy2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxmnuPaste2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ImagesSplitContainer = New System.Windows.Forms.SplitContainer
        Me.lblPicSelector = New System.Windows.Forms.Label
        Me.imglstSelector = New System.Windows.Forms.ImageList(Me.components)
        Me.picPicture = New System.Windows.Forms.PictureBox
        Me.tsPictureTools = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddPicture2 = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRename = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRemovePicture2 = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPictureViewer = New System.Windows.Forms.ToolStripButton
        Me.tslblImageName = New System.Windows.Forms.ToolStripLabel
        Me.tscmbImages = New System.Windows.Forms.ToolStripComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.tsAudioTools = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddAudio2 = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRenameAudio = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRemoveAudio = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnPlay = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRecord = New System.Windows.Forms.ToolStripButton
        Me.tsbtnStop = New System.Windows.Forms.ToolStripButton
        Me.tslblRecording = New System.Windows.Forms.ToolStripLabel
        Me.lvAudioFiles = New System.Windows.Forms.ListView
        Me.colFileName = New System.Windows.Forms.ColumnHeader
        Me.colComment = New System.Windows.Forms.ColumnHeader
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Table = New System.Windows.Forms.DataGridView
        Me.lvTables = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.tsTablesTool = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddTable2 = New System.Windows.Forms.ToolStripButton
        Me.tsbtnTableProperties = New System.Windows.Forms.ToolStripButton
        Me.tsbtnDeleteTable = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnSpaceOut = New System.Windows.Forms.ToolStripButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.tsSources = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddReference = New System.Windows.Forms.ToolStripButton
        Me.tsbtnEditReference = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRemoveReference = New System.Windows.Forms.ToolStripButton
        Me.lvSources = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.dtpFolderDroppingDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvTags = New System.Windows.Forms.ListView
        Me.colHeaderTags = New System.Windows.Forms.ColumnHeader
        Me.btnTagsEdit = New System.Windows.Forms.Button
        Me.btnCategoriesEdit = New System.Windows.Forms.Button
        Me.lblTags = New System.Windows.Forms.Label
        Me.cmbCategories = New System.Windows.Forms.ComboBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.cmbShowFirstItem = New System.Windows.Forms.ComboBox
        Me.lblShowFirstItem = New System.Windows.Forms.Label
        Me.lblCardInfo = New System.Windows.Forms.Label
        Me.cmbFolder = New System.Windows.Forms.ComboBox
        Me.pnlCloseButton = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.gbTools = New System.Windows.Forms.GroupBox
        Me.pnlFolderStats = New System.Windows.Forms.Panel
        Me.lblFolderStatsDueTotal = New System.Windows.Forms.Label
        Me.lblFolderStatsFolderTotal = New System.Windows.Forms.Label
        Me.lblFolderStatsFolderNo = New System.Windows.Forms.Label
        Me.pnlCardBox = New System.Windows.Forms.Panel
        Me.lblFolderClick10 = New System.Windows.Forms.Label
        Me.lblFolderClick9 = New System.Windows.Forms.Label
        Me.lblFolderClick8 = New System.Windows.Forms.Label
        Me.lblFolderClick7 = New System.Windows.Forms.Label
        Me.lblFolderClick6 = New System.Windows.Forms.Label
        Me.lblFolderClick5 = New System.Windows.Forms.Label
        Me.lblFolderClick4 = New System.Windows.Forms.Label
        Me.lblFolderClick3 = New System.Windows.Forms.Label
        Me.lblFolderClick2 = New System.Windows.Forms.Label
        Me.lblFolderClick1 = New System.Windows.Forms.Label
        Me.picCardBox = New System.Windows.Forms.PictureBox
        Me.pnlSpacing = New System.Windows.Forms.Panel
        Me.tsQuickSearch = New System.Windows.Forms.ToolStrip
        Me.tstxtQuickSearch = New System.Windows.Forms.ToolStripTextBox
        Me.tsbtnQuickSearch = New System.Windows.Forms.ToolStripButton
        Me.tsNavigation0 = New System.Windows.Forms.ToolStrip
        Me.tscmbCards = New System.Windows.Forms.ToolStripComboBox
        Me.tsbtnGoTo = New System.Windows.Forms.ToolStripButton
        Me.tsFormatSub2 = New System.Windows.Forms.ToolStrip
        Me.tscmbFont = New System.Windows.Forms.ToolStripComboBox
        Me.tscmbFontSize = New System.Windows.Forms.ToolStripComboBox
        Me.tsFormatSub = New System.Windows.Forms.ToolStrip
        Me.tsbtnAlignLeft = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAlignCenter = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAlignRight = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnBullets = New System.Windows.Forms.ToolStripButton
        Me.tsbtnIndent = New System.Windows.Forms.ToolStripButton
        Me.tsbtnOutdent = New System.Windows.Forms.ToolStripButton
        Me.tsFormatMain = New System.Windows.Forms.ToolStrip
        Me.tsbtnBold = New System.Windows.Forms.ToolStripButton
        Me.tsbtnItalics = New System.Windows.Forms.ToolStripButton
        Me.tsbtnUnderline = New System.Windows.Forms.ToolStripButton
        Me.tsbtnStrikThrough = New System.Windows.Forms.ToolStripButton
        Me.tsbtnFontColor = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsbtnColorBlack = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorRed = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorGreen = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorBlue = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorYellow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorMagenta = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnColorCustom = New System.Windows.Forms.ToolStripMenuItem
        Me.tsToolsMain3 = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddPicture = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAddAudio = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAddTable = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAddReference2 = New System.Windows.Forms.ToolStripButton
        Me.tsToolsMain4 = New System.Windows.Forms.ToolStrip
        Me.tsbtnDropIntoFirstFolder = New System.Windows.Forms.ToolStripButton
        Me.tsbtnDropIntoNextFolder = New System.Windows.Forms.ToolStripButton
        Me.tsbtnNextDueCard = New System.Windows.Forms.ToolStripButton
        Me.tsToolsMain2 = New System.Windows.Forms.ToolStrip
        Me.tsbtnAddCard = New System.Windows.Forms.ToolStripButton
        Me.tsbtnDeleteCard = New System.Windows.Forms.ToolStripButton
        Me.tsbtnManager = New System.Windows.Forms.ToolStripButton
        Me.tsbtnSpecialChars = New System.Windows.Forms.ToolStripButton
        Me.tsNavigation1 = New System.Windows.Forms.ToolStrip
        Me.tsbtnNavLast = New System.Windows.Forms.ToolStripButton
        Me.tsbtnNavNext = New System.Windows.Forms.ToolStripButton
        Me.tsbtnNavTurn = New System.Windows.Forms.ToolStripButton
        Me.tsbtnSearchDocuments = New System.Windows.Forms.ToolStripButton
        Me.tcFileTabs = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lblFileLoad = New System.Windows.Forms.Label
        Me.pnlStudy = New System.Windows.Forms.Panel
        Me.pnlWelcome = New System.Windows.Forms.Panel
        Me.pnlWelcomeDownloads = New System.Windows.Forms.Panel
        Me.lblDownloadsGotoOnlineArchive = New System.Windows.Forms.Label
        Me.lblDownloadsGotoDownloads = New System.Windows.Forms.Label
        Me.lblSubHeading7 = New System.Windows.Forms.Label
        Me.lblRecentDownload4 = New System.Windows.Forms.Label
        Me.lblRecentDownload3 = New System.Windows.Forms.Label
        Me.lblRecentDownload2 = New System.Windows.Forms.Label
        Me.lblRecentDownload1 = New System.Windows.Forms.Label
        Me.lblSubHeading6 = New System.Windows.Forms.Label
        Me.lblRecentDownload0 = New System.Windows.Forms.Label
        Me.lblCaptionRecentDownloads = New System.Windows.Forms.Label
        Me.pnlWelcomeProVersion = New System.Windows.Forms.Panel
        Me.lblProStartTrial = New System.Windows.Forms.Label
        Me.lblProEnterLicenseKey = New System.Windows.Forms.Label
        Me.lblProOrderOnline = New System.Windows.Forms.Label
        Me.lblProFAQ = New System.Windows.Forms.Label
        Me.lblProWhy = New System.Windows.Forms.Label
        Me.lblCaptionProVersion = New System.Windows.Forms.Label
        Me.pnlWelcomeHelp = New System.Windows.Forms.Panel
        Me.lblHelpGotoWebSite = New System.Windows.Forms.Label
        Me.lblHelpFAQ = New System.Windows.Forms.Label
        Me.lblHelpGetStarted = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.pnlWelcomeNews = New System.Windows.Forms.Panel
        Me.lblWebBrowserOffline = New System.Windows.Forms.Label
        Me.webbrowsernews = New System.Windows.Forms.WebBrowser
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlWelcomeTasks = New System.Windows.Forms.Panel
        Me.lblTasksEditSettings = New System.Windows.Forms.Label
        Me.lblSubHeading5 = New System.Windows.Forms.Label
        Me.lvWelcomeTasks = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.lblSubHeading4 = New System.Windows.Forms.Label
        Me.lblTasksGotoTasks = New System.Windows.Forms.Label
        Me.lblTasksNew = New System.Windows.Forms.Label
        Me.lblCaptionTasks = New System.Windows.Forms.Label
        Me.pnlWelcomeStudy = New System.Windows.Forms.Panel
        Me.lblStudyGotoSettings = New System.Windows.Forms.Label
        Me.lblStudyRecentFile4 = New System.Windows.Forms.Label
        Me.lblStudyRecentFile3 = New System.Windows.Forms.Label
        Me.lblStudyRecentFile2 = New System.Windows.Forms.Label
        Me.lblStudyRecentFile1 = New System.Windows.Forms.Label
        Me.lblStudyRecentFile0 = New System.Windows.Forms.Label
        Me.lblSubHeading3 = New System.Windows.Forms.Label
        Me.lblSubHeading2 = New System.Windows.Forms.Label
        Me.lblStudyGotoStudy = New System.Windows.Forms.Label
        Me.lblStudyOpenFile = New System.Windows.Forms.Label
        Me.lblCaptionStudy = New System.Windows.Forms.Label
        Me.pnlWelcomeEditor = New System.Windows.Forms.Panel
        Me.lblEditorGotoSettings = New System.Windows.Forms.Label
        Me.lblEditorRecentFile4 = New System.Windows.Forms.Label
        Me.lblEditorRecentFile3 = New System.Windows.Forms.Label
        Me.lblEditorRecentFile2 = New System.Windows.Forms.Label
        Me.lblEditorRecentFile1 = New System.Windows.Forms.Label
        Me.lblEditorRecentFile0 = New System.Windows.Forms.Label
        Me.lblSubHeading1 = New System.Windows.Forms.Label
        Me.lblSubHeading0 = New System.Windows.Forms.Label
        Me.lblEditorGotoEditor = New System.Windows.Forms.Label
        Me.lblEditorOpenFile = New System.Windows.Forms.Label
        Me.lblEditorNewFile = New System.Windows.Forms.Label
        Me.lblCaptionEditor = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.pnlOnlineArchive = New System.Windows.Forms.Panel
        Me.webbrowser = New System.Windows.Forms.WebBrowser
        Me.TimerRecording = New System.Windows.Forms.Timer(Me.components)
        Me.imglstCardBox = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstDownloads = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.fsWatcherFiles = New System.IO.FileSystemWatcher
        Me.fsWatcherFolders = New System.IO.FileSystemWatcher
        Me.imglstDownloads32 = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.StatusStrip.SuspendLayout()
        Me.MSMain.SuspendLayout()
        Me.TSMain.SuspendLayout()
        Me.TSSideBar.SuspendLayout()
        Me.pnlTasks.SuspendLayout()
        Me.ctxmenuTasks.SuspendLayout()
        Me.pnlManage.SuspendLayout()
        Me.tbcManageFiles.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.spContainerManager.Panel1.SuspendLayout()
        Me.spContainerManager.Panel2.SuspendLayout()
        Me.spContainerManager.SuspendLayout()
        Me.ctxmenuManager.SuspendLayout()
        Me.FileData.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.pnlDownloads.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.PanelCard.SuspendLayout()
        CType(Me.picIconText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconReferences, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconAudio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbcCardTabs.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ctxmenuText.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ImagesSplitContainer.Panel1.SuspendLayout()
        Me.ImagesSplitContainer.Panel2.SuspendLayout()
        Me.ImagesSplitContainer.SuspendLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsPictureTools.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tsAudioTools.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.Table, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsTablesTool.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tsSources.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlCloseButton.SuspendLayout()
        Me.gbTools.SuspendLayout()
        Me.pnlFolderStats.SuspendLayout()
        Me.pnlCardBox.SuspendLayout()
        CType(Me.picCardBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsQuickSearch.SuspendLayout()
        Me.tsNavigation0.SuspendLayout()
        Me.tsFormatSub2.SuspendLayout()
        Me.tsFormatSub.SuspendLayout()
        Me.tsFormatMain.SuspendLayout()
        Me.tsToolsMain3.SuspendLayout()
        Me.tsToolsMain4.SuspendLayout()
        Me.tsToolsMain2.SuspendLayout()
        Me.tsNavigation1.SuspendLayout()
        Me.tcFileTabs.SuspendLayout()
        Me.pnlWelcome.SuspendLayout()
        Me.pnlWelcomeDownloads.SuspendLayout()
        Me.pnlWelcomeProVersion.SuspendLayout()
        Me.pnlWelcomeHelp.SuspendLayout()
        Me.pnlWelcomeNews.SuspendLayout()
        Me.pnlWelcomeTasks.SuspendLayout()
        Me.pnlWelcomeStudy.SuspendLayout()
        Me.pnlWelcomeEditor.SuspendLayout()
        Me.pnlOnlineArchive.SuspendLayout()
        CType(Me.fsWatcherFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fsWatcherFolders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'StatusStrip
        Me.StatusStrip.BackgroundImage = CType(resources.GetObject("StatusStrip.BackgroundImage"), System.Drawing.Image)
        Me.StatusStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblPlaceholder, Me.tslblStatus, Me.tslblAutoSaveTimer, Me.tsProgBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 682)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(961, 22)
        Me.StatusStrip.TabIndex = 0
        Me.StatusStrip.Text = "StatusStrip1"
        'tslblPlaceholder
        Me.tslblPlaceholder.AutoSize = False
        Me.tslblPlaceholder.BackColor = System.Drawing.Color.Transparent
        Me.tslblPlaceholder.Name = "tslblPlaceholder"
        Me.tslblPlaceholder.Size = New System.Drawing.Size(50, 17)
        'tslblStatus
        Me.tslblStatus.AutoSize = False
        Me.tslblStatus.Name = "tslblStatus"
        Me.tslblStatus.Size = New System.Drawing.Size(794, 17)
        Me.tslblStatus.Spring = True
        Me.tslblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'tslblAutoSaveTimer
        Me.tslblAutoSaveTimer.Name = "tslblAutoSaveTimer"
        Me.tslblAutoSaveTimer.Size = New System.Drawing.Size(0, 17)
        'tsProgBar
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(100, 16)
        'TSBSchedule
        Me.TSBSchedule.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBSchedule.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBSchedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBSchedule.Name = "TSBSchedule"
        Me.TSBSchedule.Padding = New System.Windows.Forms.Padding(5)
        Me.TSBSchedule.Size = New System.Drawing.Size(45, 104)
        Me.TSBSchedule.Text = "Kalender"
        Me.TSBSchedule.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TSBSchedule.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.TSBSchedule.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'TSBManage
        Me.TSBManage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBManage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBManage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBManage.Name = "TSBManage"
        Me.TSBManage.Padding = New System.Windows.Forms.Padding(5)
        Me.TSBManage.Size = New System.Drawing.Size(45, 112)
        Me.TSBManage.Text = "Verwalten"
        Me.TSBManage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TSBManage.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.TSBManage.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'TSBEdit
        Me.TSBEdit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBEdit.Name = "TSBEdit"
        Me.TSBEdit.Padding = New System.Windows.Forms.Padding(5)
        Me.TSBEdit.Size = New System.Drawing.Size(45, 115)
        Me.TSBEdit.Text = "Bearbeiten"
        Me.TSBEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TSBEdit.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.TSBEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'TSBStudy
        Me.TSBStudy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBStudy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBStudy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBStudy.Name = "TSBStudy"
        Me.TSBStudy.Padding = New System.Windows.Forms.Padding(5)
        Me.TSBStudy.Size = New System.Drawing.Size(45, 93)
        Me.TSBStudy.Text = "Lernen"
        Me.TSBStudy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TSBStudy.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.TSBStudy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        'DateiToolStripMenuItem
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÖffnenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        'NeuToolStripMenuItem
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        'ÖffnenToolStripMenuItem
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen..."
        'BearbeitenToolStripMenuItem
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        'btnSchedule
        Me.btnSchedule.Name = "btnSchedule"
        Me.btnSchedule.Size = New System.Drawing.Size(31, 81)
        Me.btnSchedule.Text = "Kalender"
        Me.btnSchedule.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.btnSchedule.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'btnManager
        Me.btnManager.Name = "btnManager"
        Me.btnManager.Size = New System.Drawing.Size(31, 87)
        Me.btnManager.Text = "Verwalten"
        Me.btnManager.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.btnManager.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'btnEditor
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Size = New System.Drawing.Size(31, 91)
        Me.btnEditor.Text = "Bearbeiten"
        Me.btnEditor.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.btnEditor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'btnStudy
        Me.btnStudy.Name = "btnStudy"
        Me.btnStudy.Size = New System.Drawing.Size(31, 72)
        Me.btnStudy.Text = "Lernen"
        Me.btnStudy.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.btnStudy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'DateiToolStripMenuItem1
        Me.DateiToolStripMenuItem1.Name = "DateiToolStripMenuItem1"
        Me.DateiToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem1.Text = "Datei"
        'NeuToolStripMenuItem1
        Me.NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        Me.NeuToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.NeuToolStripMenuItem1.Text = "Neu..."
        'ÖffnenToolStripMenuItem1
        Me.ÖffnenToolStripMenuItem1.Name = "ÖffnenToolStripMenuItem1"
        Me.ÖffnenToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ÖffnenToolStripMenuItem1.Text = "Öffnen..."
        'BearbeitenToolStripMenuItem1
        Me.BearbeitenToolStripMenuItem1.Name = "BearbeitenToolStripMenuItem1"
        Me.BearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem1.Text = "Bearbeiten"
        'ToolStripButton2
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        'DateiToolStripMenuItem2
        Me.DateiToolStripMenuItem2.Name = "DateiToolStripMenuItem2"
        Me.DateiToolStripMenuItem2.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem2.Text = "Datei"
        'NeuToolStripMenuItem2
        Me.NeuToolStripMenuItem2.Name = "NeuToolStripMenuItem2"
        Me.NeuToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.NeuToolStripMenuItem2.Text = "Neu..."
        'ÖffnenToolStripMenuItem2
        Me.ÖffnenToolStripMenuItem2.Name = "ÖffnenToolStripMenuItem2"
        Me.ÖffnenToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ÖffnenToolStripMenuItem2.Text = "Öffnen..."
        'BearbeitenToolStripMenuItem2
        Me.BearbeitenToolStripMenuItem2.Name = "BearbeitenToolStripMenuItem2"
        Me.BearbeitenToolStripMenuItem2.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem2.Text = "Bearbeiten"
        'ToolStripLabel1
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(31, 81)
        Me.ToolStripLabel1.Text = "Kalender"
        Me.ToolStripLabel1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.ToolStripLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'ToolStripButton3
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Silver
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        'MSMain
        Me.MSMain.BackgroundImage = CType(resources.GetObject("MSMain.BackgroundImage"), System.Drawing.Image)
        Me.MSMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MSMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileMenu, Me.mnuEditMenu, Me.mnuViewMenu, Me.mnuCardBox, Me.mnuRegisterMenu, Me.mnuExtrasMenu, Me.mnuHelpMenu})
        Me.MSMain.Location = New System.Drawing.Point(0, 0)
        Me.MSMain.Name = "MSMain"
        Me.MSMain.Size = New System.Drawing.Size(961, 24)
        Me.MSMain.TabIndex = 1
        Me.MSMain.Text = "MenuStrip1"
        'mnuFileMenu
        Me.mnuFileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.mnuSaveAll, Me.mnuImport, Me.mnuExport, Me.mnuPrint, Me.ToolStripMenuItem7, Me.mnuFileClose, Me.mnuCloseAll, Me.ToolStripMenuItem1, Me.mnuRename, Me.mnuDelete, Me.mnuFileProperties, Me.mnuResetFileSettings, Me.mnuSeparator8, Me.mnuExit})
        Me.mnuFileMenu.Name = "mnuFileMenu"
        Me.mnuFileMenu.Size = New System.Drawing.Size(35, 20)
        Me.mnuFileMenu.Text = "File"
        'mnuNew
        Me.mnuNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewCardBox, Me.mnuNewTask, Me.mnuNewFolder})
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        Me.mnuNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Size = New System.Drawing.Size(180, 22)
        Me.mnuNew.Text = "New"
        'mnuNewCardBox
        Me.mnuNewCardBox.Image = CType(resources.GetObject("mnuNewCardBox.Image"), System.Drawing.Image)
        Me.mnuNewCardBox.Name = "mnuNewCardBox"
        Me.mnuNewCardBox.Size = New System.Drawing.Size(146, 22)
        Me.mnuNewCardBox.Text = "FlashCards File"
        'mnuNewTask
        Me.mnuNewTask.Image = CType(resources.GetObject("mnuNewTask.Image"), System.Drawing.Image)
        Me.mnuNewTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNewTask.Name = "mnuNewTask"
        Me.mnuNewTask.Size = New System.Drawing.Size(146, 22)
        Me.mnuNewTask.Text = "Task..."
        'mnuNewFolder
        Me.mnuNewFolder.Image = CType(resources.GetObject("mnuNewFolder.Image"), System.Drawing.Image)
        Me.mnuNewFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNewFolder.Name = "mnuNewFolder"
        Me.mnuNewFolder.Size = New System.Drawing.Size(146, 22)
        Me.mnuNewFolder.Text = "Folder..."
        'mnuOpen
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpen.Text = "Open"
        'mnuSave
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(180, 22)
        Me.mnuSave.Text = "&Save"
        'mnuSaveAs
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(180, 22)
        Me.mnuSaveAs.Text = "Save &As..."
        'mnuSaveAll
        Me.mnuSaveAll.Image = CType(resources.GetObject("mnuSaveAll.Image"), System.Drawing.Image)
        Me.mnuSaveAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSaveAll.Name = "mnuSaveAll"
        Me.mnuSaveAll.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveAll.Size = New System.Drawing.Size(180, 22)
        Me.mnuSaveAll.Text = "Save A&ll"
        'mnuImport
        Me.mnuImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportSP1File})
        Me.mnuImport.Image = CType(resources.GetObject("mnuImport.Image"), System.Drawing.Image)
        Me.mnuImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(180, 22)
        Me.mnuImport.Text = "Import"
        'mnuImportSP1File
        Me.mnuImportSP1File.Name = "mnuImportSP1File"
        Me.mnuImportSP1File.Size = New System.Drawing.Size(172, 22)
        Me.mnuImportSP1File.Text = "BelvaZa 1.0 File..."
        'mnuExport
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportToWord, Me.mnuExportToHTML})
        Me.mnuExport.Image = CType(resources.GetObject("mnuExport.Image"), System.Drawing.Image)
        Me.mnuExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(180, 22)
        Me.mnuExport.Text = "Export"
        'mnuExportToWord
        Me.mnuExportToWord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuExportToWord.Name = "mnuExportToWord"
        Me.mnuExportToWord.Size = New System.Drawing.Size(184, 22)
        Me.mnuExportToWord.Text = "To Microsoft Word®..."
        'mnuExportToHTML
        Me.mnuExportToHTML.Name = "mnuExportToHTML"
        Me.mnuExportToHTML.Size = New System.Drawing.Size(184, 22)
        Me.mnuExportToHTML.Text = "To HTML..."
        'mnuPrint
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(180, 22)
        Me.mnuPrint.Text = "&Print..."
        'ToolStripMenuItem7
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(177, 6)
        'mnuFileClose
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileClose.Text = "Close"
        'mnuCloseAll
        Me.mnuCloseAll.Name = "mnuCloseAll"
        Me.mnuCloseAll.Size = New System.Drawing.Size(180, 22)
        Me.mnuCloseAll.Text = "Close All"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 6)
        'mnuRename
        Me.mnuRename.Image = CType(resources.GetObject("mnuRename.Image"), System.Drawing.Image)
        Me.mnuRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuRename.Name = "mnuRename"
        Me.mnuRename.Size = New System.Drawing.Size(180, 22)
        Me.mnuRename.Text = "Rename"
        'mnuDelete
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(180, 22)
        Me.mnuDelete.Text = "Delete"
        'mnuFileProperties
        Me.mnuFileProperties.Image = CType(resources.GetObject("mnuFileProperties.Image"), System.Drawing.Image)
        Me.mnuFileProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuFileProperties.Name = "mnuFileProperties"
        Me.mnuFileProperties.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileProperties.Text = "Properties..."
        'mnuResetFileSettings
        Me.mnuResetFileSettings.Name = "mnuResetFileSettings"
        Me.mnuResetFileSettings.Size = New System.Drawing.Size(180, 22)
        Me.mnuResetFileSettings.Text = "Reset File Settings..."
        'mnuSeparator8
        Me.mnuSeparator8.Name = "mnuSeparator8"
        Me.mnuSeparator8.Size = New System.Drawing.Size(177, 6)
        'mnuExit
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(180, 22)
        Me.mnuExit.Text = "Exit"
        'mnuEditMenu
        Me.mnuEditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuSeparator5, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuSeparator6, Me.mnuSelectAll, Me.ToolStripMenuItem8, Me.mnuInsertSpecialChar})
        Me.mnuEditMenu.Name = "mnuEditMenu"
        Me.mnuEditMenu.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuEditMenu.ShowShortcutKeys = False
        Me.mnuEditMenu.Size = New System.Drawing.Size(37, 20)
        Me.mnuEditMenu.Text = "Edit"
        'mnuUndo
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(202, 22)
        Me.mnuUndo.Text = "Undo"
        'mnuSeparator5
        Me.mnuSeparator5.Name = "mnuSeparator5"
        Me.mnuSeparator5.Size = New System.Drawing.Size(199, 6)
        'mnuCut
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(202, 22)
        Me.mnuCut.Text = "Cut"
        'mnuCopy
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(202, 22)
        Me.mnuCopy.Text = "Copy"
        'mnuPaste
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"), System.Drawing.Image)
        Me.mnuPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(202, 22)
        Me.mnuPaste.Text = "Paste"
        'mnuSeparator6
        Me.mnuSeparator6.Name = "mnuSeparator6"
        Me.mnuSeparator6.Size = New System.Drawing.Size(199, 6)
        'mnuSelectAll
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(202, 22)
        Me.mnuSelectAll.Text = "Select All"
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(199, 6)
        'mnuInsertSpecialChar
        Me.mnuInsertSpecialChar.Image = CType(resources.GetObject("mnuInsertSpecialChar.Image"), System.Drawing.Image)
        Me.mnuInsertSpecialChar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuInsertSpecialChar.Name = "mnuInsertSpecialChar"
        Me.mnuInsertSpecialChar.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsertSpecialChar.Text = "Insert Special Character..."
        'mnuViewMenu
        Me.mnuViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWelcome, Me.mnuSchedule, Me.mnuManage, Me.mnuEdit, Me.mnuStudy, Me.mnuOnlineArchive, Me.ToolStripMenuItem4, Me.mnuRefresh})
        Me.mnuViewMenu.Name = "mnuViewMenu"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
