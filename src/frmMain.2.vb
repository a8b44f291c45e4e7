Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "InitializeComponent()"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuViewMenu.Size = New System.Drawing.Size(41, 20)
        Me.mnuViewMenu.Text = "View"
        Me.mnuWelcome.Image = CType(resources.GetObject("mnuWelcome.Image"), System.Drawing.Image)
        Me.mnuWelcome.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuWelcome.Name = "mnuWelcome"
        Me.mnuWelcome.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuWelcome.Size = New System.Drawing.Size(177, 22)
        Me.mnuWelcome.Text = "Welcome"
        Me.mnuSchedule.Image = CType(resources.GetObject("mnuSchedule.Image"), System.Drawing.Image)
        Me.mnuSchedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSchedule.Name = "mnuSchedule"
        Me.mnuSchedule.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuSchedule.Size = New System.Drawing.Size(177, 22)
        Me.mnuSchedule.Text = "Tasks"
        Me.mnuManage.Image = CType(resources.GetObject("mnuManage.Image"), System.Drawing.Image)
        Me.mnuManage.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuManage.Name = "mnuManage"
        Me.mnuManage.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuManage.Size = New System.Drawing.Size(177, 22)
        Me.mnuManage.Text = "Manage Files"
        Me.mnuEdit.Image = CType(resources.GetObject("mnuEdit.Image"), System.Drawing.Image)
        Me.mnuEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuEdit.Size = New System.Drawing.Size(177, 22)
        Me.mnuEdit.Text = "Edit FlashCards"
        Me.mnuStudy.Image = CType(resources.GetObject("mnuStudy.Image"), System.Drawing.Image)
        Me.mnuStudy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuStudy.Name = "mnuStudy"
        Me.mnuStudy.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuStudy.Size = New System.Drawing.Size(177, 22)
        Me.mnuStudy.Text = "Study FlashCards"
        Me.mnuOnlineArchive.Image = CType(resources.GetObject("mnuOnlineArchive.Image"), System.Drawing.Image)
        Me.mnuOnlineArchive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuOnlineArchive.Name = "mnuOnlineArchive"
        Me.mnuOnlineArchive.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOnlineArchive.Size = New System.Drawing.Size(177, 22)
        Me.mnuOnlineArchive.Text = "Online Archive"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(174, 6)
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuRefresh.Size = New System.Drawing.Size(177, 22)
        Me.mnuRefresh.Text = "Refresh"
        Me.mnuCardBox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrevious, Me.mnuNext, Me.mnuTurnAround, Me.mnuGoToNextDueCard, Me.mnuGoToRandomCardFromRecentFolder, Me.mnuSeparator4, Me.mnuNewCard, Me.mnuDeleteCard, Me.mnuShuffleCards, Me.ToolStripMenuItem9, Me.mnuCardManager, Me.mnuCardSearch})
        Me.mnuCardBox.Name = "mnuCardBox"
        Me.mnuCardBox.Size = New System.Drawing.Size(72, 20)
        Me.mnuCardBox.Text = "FlashCards"
        Me.mnuPrevious.Image = CType(resources.GetObject("mnuPrevious.Image"), System.Drawing.Image)
        Me.mnuPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnuPrevious.Size = New System.Drawing.Size(313, 22)
        Me.mnuPrevious.Text = "Previous Card"
        Me.mnuNext.Image = CType(resources.GetObject("mnuNext.Image"), System.Drawing.Image)
        Me.mnuNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuNext.Size = New System.Drawing.Size(313, 22)
        Me.mnuNext.Text = "Next Card"
        Me.mnuTurnAround.Name = "mnuTurnAround"
        Me.mnuTurnAround.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuTurnAround.Size = New System.Drawing.Size(313, 22)
        Me.mnuTurnAround.Text = "Flip Card"
        Me.mnuGoToNextDueCard.Image = CType(resources.GetObject("mnuGoToNextDueCard.Image"), System.Drawing.Image)
        Me.mnuGoToNextDueCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuGoToNextDueCard.Name = "mnuGoToNextDueCard"
        Me.mnuGoToNextDueCard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuGoToNextDueCard.Size = New System.Drawing.Size(313, 22)
        Me.mnuGoToNextDueCard.Text = "Go to Next Due Card"
        Me.mnuGoToRandomCardFromRecentFolder.Image = CType(resources.GetObject("mnuGoToRandomCardFromRecentFolder.Image"), System.Drawing.Image)
        Me.mnuGoToRandomCardFromRecentFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuGoToRandomCardFromRecentFolder.Name = "mnuGoToRandomCardFromRecentFolder"
        Me.mnuGoToRandomCardFromRecentFolder.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.mnuGoToRandomCardFromRecentFolder.Size = New System.Drawing.Size(313, 22)
        Me.mnuGoToRandomCardFromRecentFolder.Text = "Go to Random Card from Recent Folder"
        Me.mnuSeparator4.Name = "mnuSeparator4"
        Me.mnuSeparator4.Size = New System.Drawing.Size(310, 6)
        Me.mnuNewCard.Name = "mnuNewCard"
        Me.mnuNewCard.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuNewCard.Size = New System.Drawing.Size(313, 22)
        Me.mnuNewCard.Text = "Add New Card"
        Me.mnuDeleteCard.Name = "mnuDeleteCard"
        Me.mnuDeleteCard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuDeleteCard.Size = New System.Drawing.Size(313, 22)
        Me.mnuDeleteCard.Text = "Delete Card"
        Me.mnuShuffleCards.Name = "mnuShuffleCards"
        Me.mnuShuffleCards.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShuffleCards.Size = New System.Drawing.Size(313, 22)
        Me.mnuShuffleCards.Text = "Shuffle Cards"
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(310, 6)
        Me.mnuCardManager.Name = "mnuCardManager"
        Me.mnuCardManager.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuCardManager.Size = New System.Drawing.Size(313, 22)
        Me.mnuCardManager.Text = "FlashCards Manager..."
        Me.mnuCardSearch.Image = CType(resources.GetObject("mnuCardSearch.Image"), System.Drawing.Image)
        Me.mnuCardSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuCardSearch.Name = "mnuCardSearch"
        Me.mnuCardSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuCardSearch.Size = New System.Drawing.Size(313, 22)
        Me.mnuCardSearch.Text = "Find..."
        Me.mnuRegisterMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegister, Me.ToolStripMenuItem2, Me.mnuWhyGoPro, Me.mnuBuyProOnline})
        Me.mnuRegisterMenu.Name = "mnuRegisterMenu"
        Me.mnuRegisterMenu.Size = New System.Drawing.Size(59, 20)
        Me.mnuRegisterMenu.Text = "Register"
        Me.mnuRegister.Image = CType(resources.GetObject("mnuRegister.Image"), System.Drawing.Image)
        Me.mnuRegister.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuRegister.Name = "mnuRegister"
        Me.mnuRegister.Size = New System.Drawing.Size(204, 22)
        Me.mnuRegister.Text = "Enter License Key..."
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 6)
        Me.mnuWhyGoPro.Name = "mnuWhyGoPro"
        Me.mnuWhyGoPro.Size = New System.Drawing.Size(204, 22)
        Me.mnuWhyGoPro.Text = "Why Go Pro?"
        Me.mnuBuyProOnline.Image = CType(resources.GetObject("mnuBuyProOnline.Image"), System.Drawing.Image)
        Me.mnuBuyProOnline.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuBuyProOnline.Name = "mnuBuyProOnline"
        Me.mnuBuyProOnline.Size = New System.Drawing.Size(204, 22)
        Me.mnuBuyProOnline.Text = "Order Pro Version Online..."
        Me.mnuExtrasMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.AdminConsoleToolStripMenuItem})
        Me.mnuExtrasMenu.Name = "mnuExtrasMenu"
        Me.mnuExtrasMenu.Size = New System.Drawing.Size(50, 20)
        Me.mnuExtrasMenu.Text = "Extras"
        Me.mnuSettings.Image = CType(resources.GetObject("mnuSettings.Image"), System.Drawing.Image)
        Me.mnuSettings.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(242, 22)
        Me.mnuSettings.Text = "Settings..."
        Me.AdminConsoleToolStripMenuItem.Name = "AdminConsoleToolStripMenuItem"
        Me.AdminConsoleToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.AdminConsoleToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.AdminConsoleToolStripMenuItem.Text = "AdminConsole"
        Me.AdminConsoleToolStripMenuItem.Visible = False
        Me.mnuHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuFAQ, Me.mnuMailSupport, Me.mnuBelvaZaontheInternet, Me.mnuSeparator3, Me.mnuAbout})
        Me.mnuHelpMenu.Name = "mnuHelpMenu"
        Me.mnuHelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelpMenu.Text = "Help"
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelp.Size = New System.Drawing.Size(222, 22)
        Me.mnuHelp.Text = "Help..."
        Me.mnuFAQ.Name = "mnuFAQ"
        Me.mnuFAQ.Size = New System.Drawing.Size(222, 22)
        Me.mnuFAQ.Text = "Frequently Asked Questions..."
        Me.mnuMailSupport.Image = CType(resources.GetObject("mnuMailSupport.Image"), System.Drawing.Image)
        Me.mnuMailSupport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuMailSupport.Name = "mnuMailSupport"
        Me.mnuMailSupport.Size = New System.Drawing.Size(222, 22)
        Me.mnuMailSupport.Text = "E-Mail Support..."
        Me.mnuBelvaZaontheInternet.Name = "mnuBelvaZaontheInternet"
        Me.mnuBelvaZaontheInternet.Size = New System.Drawing.Size(222, 22)
        Me.mnuBelvaZaontheInternet.Text = "BelvaZa on the Internet..."
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(219, 6)
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(222, 22)
        Me.mnuAbout.Text = "About BelvaZa FlashCards..."
        Me.TSMain.BackgroundImage = CType(resources.GetObject("TSMain.BackgroundImage"), System.Drawing.Image)
        Me.TSMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TSMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnNew, Me.tsbtnOpen, Me.tsbtnSave, Me.tsbtnSaveAll, Me.tsbtnExport, Me.tsbtnPrint, Me.tsSeparator, Me.tsbtnCut, Me.tsbtnCopy, Me.tsbtnPaste, Me.tsbtnRename2, Me.tsbtnDelete, Me.tsbtnDeleteAllFinishedTasks, Me.ToolStripSeparator5, Me.tsbtnFolderCreate, Me.tsbtnTaskCreate, Me.tsbtnStudyStart, Me.tsbtnEdit, Me.ToolStripSeparator4, Me.tsbtnHelp})
        Me.TSMain.Location = New System.Drawing.Point(0, 24)
        Me.TSMain.Name = "TSMain"
        Me.TSMain.Size = New System.Drawing.Size(961, 25)
        Me.TSMain.TabIndex = 2
        Me.tsbtnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmnuNewFlashCardsFile, Me.tsmnuNewTask, Me.tsmnuNewFolder})
        Me.tsbtnNew.Image = CType(resources.GetObject("tsbtnNew.Image"), System.Drawing.Image)
        Me.tsbtnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNew.Name = "tsbtnNew"
        Me.tsbtnNew.Size = New System.Drawing.Size(29, 22)
        Me.tsbtnNew.Text = "ToolStripButton4"
        Me.tsbtnNew.ToolTipText = "Create new flashcards file"
        Me.tsmnuNewFlashCardsFile.Image = CType(resources.GetObject("tsmnuNewFlashCardsFile.Image"), System.Drawing.Image)
        Me.tsmnuNewFlashCardsFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmnuNewFlashCardsFile.Name = "tsmnuNewFlashCardsFile"
        Me.tsmnuNewFlashCardsFile.Size = New System.Drawing.Size(149, 22)
        Me.tsmnuNewFlashCardsFile.Text = "Flash Cards File"
        Me.tsmnuNewTask.Image = CType(resources.GetObject("tsmnuNewTask.Image"), System.Drawing.Image)
        Me.tsmnuNewTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmnuNewTask.Name = "tsmnuNewTask"
        Me.tsmnuNewTask.Size = New System.Drawing.Size(149, 22)
        Me.tsmnuNewTask.Text = "Task..."
        Me.tsmnuNewFolder.Image = CType(resources.GetObject("tsmnuNewFolder.Image"), System.Drawing.Image)
        Me.tsmnuNewFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmnuNewFolder.Name = "tsmnuNewFolder"
        Me.tsmnuNewFolder.Size = New System.Drawing.Size(149, 22)
        Me.tsmnuNewFolder.Text = "Folder..."
        Me.tsbtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnOpen.Image = CType(resources.GetObject("tsbtnOpen.Image"), System.Drawing.Image)
        Me.tsbtnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnOpen.Name = "tsbtnOpen"
        Me.tsbtnOpen.Size = New System.Drawing.Size(29, 22)
        Me.tsbtnOpen.Text = "ToolStripButton5"
        Me.tsbtnOpen.ToolTipText = "Open file..."
        Me.tsbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSave.Image = CType(resources.GetObject("tsbtnSave.Image"), System.Drawing.Image)
        Me.tsbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSave.Name = "tsbtnSave"
        Me.tsbtnSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSave.Text = "ToolStripButton5"
        Me.tsbtnSave.ToolTipText = "Save file"
        Me.tsbtnSaveAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSaveAll.Image = CType(resources.GetObject("tsbtnSaveAll.Image"), System.Drawing.Image)
        Me.tsbtnSaveAll.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbtnSaveAll.Name = "tsbtnSaveAll"
        Me.tsbtnSaveAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSaveAll.Text = "Alle geöffneten Lernkarteien speichern"
        Me.tsbtnSaveAll.ToolTipText = "Save all files"
        Me.tsbtnExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToMicrosoftWordToolStripMenuItem})
        Me.tsbtnExport.Image = CType(resources.GetObject("tsbtnExport.Image"), System.Drawing.Image)
        Me.tsbtnExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnExport.Name = "tsbtnExport"
        Me.tsbtnExport.Size = New System.Drawing.Size(29, 22)
        Me.tsbtnExport.Text = "Export"
        Me.ExportToMicrosoftWordToolStripMenuItem.Name = "ExportToMicrosoftWordToolStripMenuItem"
        Me.ExportToMicrosoftWordToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.ExportToMicrosoftWordToolStripMenuItem.Text = "Export to Microsoft Word®..."
        Me.tsbtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPrint.Image = CType(resources.GetObject("tsbtnPrint.Image"), System.Drawing.Image)
        Me.tsbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPrint.Name = "tsbtnPrint"
        Me.tsbtnPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPrint.Text = "ToolStripButton5"
        Me.tsbtnPrint.ToolTipText = "Print..."
        Me.tsSeparator.Name = "tsSeparator"
        Me.tsSeparator.Size = New System.Drawing.Size(6, 25)
        Me.tsbtnCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCut.Image = CType(resources.GetObject("tsbtnCut.Image"), System.Drawing.Image)
        Me.tsbtnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnCut.Name = "tsbtnCut"
        Me.tsbtnCut.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnCut.Text = "ToolStripButton4"
        Me.tsbtnCut.ToolTipText = "Cut"
        Me.tsbtnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCopy.Image = CType(resources.GetObject("tsbtnCopy.Image"), System.Drawing.Image)
        Me.tsbtnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnCopy.Name = "tsbtnCopy"
        Me.tsbtnCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnCopy.Text = "ToolStripButton4"
        Me.tsbtnCopy.ToolTipText = "Copy"
        Me.tsbtnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPaste.Image = CType(resources.GetObject("tsbtnPaste.Image"), System.Drawing.Image)
        Me.tsbtnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPaste.Name = "tsbtnPaste"
        Me.tsbtnPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPaste.Text = "ToolStripButton4"
        Me.tsbtnPaste.ToolTipText = "Paste"
        Me.tsbtnRename2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRename2.Image = CType(resources.GetObject("tsbtnRename2.Image"), System.Drawing.Image)
        Me.tsbtnRename2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRename2.Name = "tsbtnRename2"
        Me.tsbtnRename2.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRename2.Text = "ToolStripButton4"
        Me.tsbtnRename2.ToolTipText = "Rename"
        Me.tsbtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDelete.Image = CType(resources.GetObject("tsbtnDelete.Image"), System.Drawing.Image)
        Me.tsbtnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDelete.Name = "tsbtnDelete"
        Me.tsbtnDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnDelete.Text = "ToolStripButton4"
        Me.tsbtnDelete.ToolTipText = "Delete"
        Me.tsbtnDeleteAllFinishedTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDeleteAllFinishedTasks.Image = CType(resources.GetObject("tsbtnDeleteAllFinishedTasks.Image"), System.Drawing.Image)
        Me.tsbtnDeleteAllFinishedTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDeleteAllFinishedTasks.Name = "tsbtnDeleteAllFinishedTasks"
        Me.tsbtnDeleteAllFinishedTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnDeleteAllFinishedTasks.Text = "ToolStripButton4"
        Me.tsbtnDeleteAllFinishedTasks.ToolTipText = "Delete All Finished Tasks"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        Me.tsbtnFolderCreate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnFolderCreate.Image = CType(resources.GetObject("tsbtnFolderCreate.Image"), System.Drawing.Image)
        Me.tsbtnFolderCreate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFolderCreate.Name = "tsbtnFolderCreate"
        Me.tsbtnFolderCreate.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnFolderCreate.Text = "ToolStripButton4"
        Me.tsbtnFolderCreate.ToolTipText = "Create new folder..."
        Me.tsbtnTaskCreate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnTaskCreate.Image = CType(resources.GetObject("tsbtnTaskCreate.Image"), System.Drawing.Image)
        Me.tsbtnTaskCreate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnTaskCreate.Name = "tsbtnTaskCreate"
        Me.tsbtnTaskCreate.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnTaskCreate.Text = "ToolStripButton4"
        Me.tsbtnTaskCreate.ToolTipText = "Create Task from File"
        Me.tsbtnStudyStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnStudyStart.Image = CType(resources.GetObject("tsbtnStudyStart.Image"), System.Drawing.Image)
        Me.tsbtnStudyStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnStudyStart.Name = "tsbtnStudyStart"
        Me.tsbtnStudyStart.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnStudyStart.Text = "ToolStripButton4"
        Me.tsbtnStudyStart.ToolTipText = "Study"
        Me.tsbtnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnEdit.Image = CType(resources.GetObject("tsbtnEdit.Image"), System.Drawing.Image)
        Me.tsbtnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnEdit.Name = "tsbtnEdit"
        Me.tsbtnEdit.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnEdit.Text = "ToolStripButton4"
        Me.tsbtnEdit.ToolTipText = "Edit"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.tsbtnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnHelp.Image = CType(resources.GetObject("tsbtnHelp.Image"), System.Drawing.Image)
        Me.tsbtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnHelp.Name = "tsbtnHelp"
        Me.tsbtnHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnHelp.Text = "ToolStripButton4"
        Me.tsbtnHelp.ToolTipText = "Help"
        Me.imglstTCMain.ImageStream = CType(resources.GetObject("imglstTCMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstTCMain.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstTCMain.Images.SetKeyName(0, "icon_schedule.gif")
        Me.imglstTCMain.Images.SetKeyName(1, "icon_manager.gif")
        Me.imglstTCMain.Images.SetKeyName(2, "icon_edit.gif")
        Me.imglstTCMain.Images.SetKeyName(3, "icon_study.gif")
        Me.TSSideBar.AutoSize = False
        Me.TSSideBar.BackgroundImage = CType(resources.GetObject("TSSideBar.BackgroundImage"), System.Drawing.Image)
        Me.TSSideBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSSideBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSSideBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblWelcome, Me.lblSchedule, Me.lblManage, Me.lblEdit, Me.lblStudy, Me.lblOnlineArchive})
        Me.TSSideBar.Location = New System.Drawing.Point(0, 49)
        Me.TSSideBar.Name = "TSSideBar"
        Me.TSSideBar.Size = New System.Drawing.Size(38, 633)
        Me.TSSideBar.TabIndex = 3
        Me.TSSideBar.Text = "ToolStrip1"
        Me.TSSideBar.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblWelcome.AutoSize = False
        Me.lblWelcome.Image = CType(resources.GetObject("lblWelcome.Image"), System.Drawing.Image)
        Me.lblWelcome.ImageTransparentColor = System.Drawing.Color.Black
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(37, 70)
        Me.lblWelcome.Text = "Welcome"
        Me.lblWelcome.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblWelcome.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblSchedule.AutoSize = False
        Me.lblSchedule.Image = CType(resources.GetObject("lblSchedule.Image"), System.Drawing.Image)
        Me.lblSchedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblSchedule.Name = "lblSchedule"
        Me.lblSchedule.Size = New System.Drawing.Size(37, 54)
        Me.lblSchedule.Text = "Tasks"
        Me.lblSchedule.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblSchedule.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblManage.AutoSize = False
        Me.lblManage.Image = CType(resources.GetObject("lblManage.Image"), System.Drawing.Image)
        Me.lblManage.ImageTransparentColor = System.Drawing.Color.Black
        Me.lblManage.Name = "lblManage"
        Me.lblManage.Size = New System.Drawing.Size(37, 89)
        Me.lblManage.Text = "Manage Files"
        Me.lblManage.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblManage.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblEdit.AutoSize = False
        Me.lblEdit.Image = CType(resources.GetObject("lblEdit.Image"), System.Drawing.Image)
        Me.lblEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(37, 101)
        Me.lblEdit.Text = "Edit FlashCards"
        Me.lblEdit.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblStudy.AutoSize = False
        Me.lblStudy.Image = CType(resources.GetObject("lblStudy.Image"), System.Drawing.Image)
        Me.lblStudy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblStudy.Name = "lblStudy"
        Me.lblStudy.Size = New System.Drawing.Size(37, 111)
        Me.lblStudy.Text = "Study FlashCards"
        Me.lblStudy.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblStudy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblOnlineArchive.AutoSize = False
        Me.lblOnlineArchive.Image = CType(resources.GetObject("lblOnlineArchive.Image"), System.Drawing.Image)
        Me.lblOnlineArchive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblOnlineArchive.Name = "lblOnlineArchive"
        Me.lblOnlineArchive.Size = New System.Drawing.Size(37, 96)
        Me.lblOnlineArchive.Text = "Online Archive"
        Me.lblOnlineArchive.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical270
        Me.lblOnlineArchive.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.lblOnlineArchive.ToolTipText = "Online Archive"
        Me.pnlTasks.Controls.Add(Me.lvTasks)
        Me.pnlTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTasks.Location = New System.Drawing.Point(38, 49)
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Size = New System.Drawing.Size(923, 633)
        Me.pnlTasks.TabIndex = 4
        Me.pnlTasks.Visible = False
        Me.lvTasks.BackgroundImage = CType(resources.GetObject("lvTasks.BackgroundImage"), System.Drawing.Image)
        Me.lvTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvTasks.CheckBoxes = True
        Me.lvTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHeaderDate, Me.colHeaderFile, Me.colHeaderToDo, Me.colHeaderFolder, Me.colHeaderTaskType, Me.colHeaderProgress})
        Me.lvTasks.ContextMenuStrip = Me.ctxmenuTasks
        Me.lvTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvTasks.FullRowSelect = True
        Me.lvTasks.HideSelection = False
        Me.lvTasks.Location = New System.Drawing.Point(0, 0)
        Me.lvTasks.Name = "lvTasks"
        Me.lvTasks.Size = New System.Drawing.Size(923, 633)
        Me.lvTasks.SmallImageList = Me.imglstMenus
        Me.lvTasks.TabIndex = 0
        Me.lvTasks.UseCompatibleStateImageBehavior = False
        Me.lvTasks.View = System.Windows.Forms.View.Details
        Me.colHeaderDate.Text = "Date"
        Me.colHeaderFile.Text = "File"
        Me.colHeaderToDo.Text = "To Do"
        Me.colHeaderFolder.Text = "Folder"
        Me.colHeaderTaskType.Text = "Task Type"
        Me.colHeaderProgress.Text = "Progress"
        Me.ctxmenuTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmnuTaskNew, Me.ToolStripMenuItem5, Me.ctxmnuTaskStart, Me.ctxmnuTaskEdit, Me.ToolStripMenuItem3, Me.ctxmnuTaskDelete, Me.ctxmnuTaskDeleteAllFinished})
        Me.ctxmenuTasks.Name = "ctxmenuTasks"
        Me.ctxmenuTasks.Size = New System.Drawing.Size(192, 126)
        Me.ctxmnuTaskNew.Image = CType(resources.GetObject("ctxmnuTaskNew.Image"), System.Drawing.Image)
        Me.ctxmnuTaskNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskNew.Name = "ctxmnuTaskNew"
        Me.ctxmnuTaskNew.Size = New System.Drawing.Size(191, 22)
        Me.ctxmnuTaskNew.Text = "New Task..."
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(188, 6)
        Me.ctxmnuTaskStart.Image = CType(resources.GetObject("ctxmnuTaskStart.Image"), System.Drawing.Image)
        Me.ctxmnuTaskStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskStart.Name = "ctxmnuTaskStart"
        Me.ctxmnuTaskStart.Size = New System.Drawing.Size(191, 22)
        Me.ctxmnuTaskStart.Text = "Start Task"
        Me.ctxmnuTaskEdit.Image = CType(resources.GetObject("ctxmnuTaskEdit.Image"), System.Drawing.Image)
        Me.ctxmnuTaskEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskEdit.Name = "ctxmnuTaskEdit"
        Me.ctxmnuTaskEdit.Size = New System.Drawing.Size(191, 22)
        Me.ctxmnuTaskEdit.Text = "Edit Task..."
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(188, 6)
        Me.ctxmnuTaskDelete.Image = CType(resources.GetObject("ctxmnuTaskDelete.Image"), System.Drawing.Image)
        Me.ctxmnuTaskDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskDelete.Name = "ctxmnuTaskDelete"
        Me.ctxmnuTaskDelete.Size = New System.Drawing.Size(191, 22)
        Me.ctxmnuTaskDelete.Text = "Delete"
        Me.ctxmnuTaskDeleteAllFinished.Image = CType(resources.GetObject("ctxmnuTaskDeleteAllFinished.Image"), System.Drawing.Image)
        Me.ctxmnuTaskDeleteAllFinished.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskDeleteAllFinished.Name = "ctxmnuTaskDeleteAllFinished"
        Me.ctxmnuTaskDeleteAllFinished.Size = New System.Drawing.Size(191, 22)
        Me.ctxmnuTaskDeleteAllFinished.Text = "Delete All Finished Tasks"
        Me.imglstMenus.ImageStream = CType(resources.GetObject("imglstMenus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstMenus.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstMenus.Images.SetKeyName(0, "NewDocument_sp.bmp")
        Me.imglstMenus.Images.SetKeyName(1, "Task.bmp")
        Me.imglstMenus.Images.SetKeyName(2, "Task_recurrent.bmp")
        Me.imglstMenus.Images.SetKeyName(3, "col_ascending.bmp")
        Me.imglstMenus.Images.SetKeyName(4, "col_descending.bmp")
        Me.imglstMenus.Images.SetKeyName(5, "col_reset.bmp")
        Me.imglstMenus.Images.SetKeyName(6, "OpenFolder.bmp")
        Me.imglstMenus.Images.SetKeyName(7, "Web.bmp")
        Me.imglstMenus.Images.SetKeyName(8, "16x16 cardbox file.bmp")
        Me.imglstMenus.Images.SetKeyName(9, "NewDocument.bmp")
        Me.imglstMenus.Images.SetKeyName(10, "Comment.bmp")
        Me.imglstMenus.Images.SetKeyName(11, "study.bmp")
        Me.imglstMenus.Images.SetKeyName(12, "Options.bmp")
        Me.imglstMenus.Images.SetKeyName(13, "Help.bmp")
        Me.imglstMenus.Images.SetKeyName(14, "keys.bmp")
        Me.imglstMenus.Images.SetKeyName(15, "Control_Timer.bmp")
        Me.pnlManage.AutoScroll = True
        Me.pnlManage.Controls.Add(Me.tbcManageFiles)
        Me.pnlManage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManage.Location = New System.Drawing.Point(38, 49)
        Me.pnlManage.Name = "pnlManage"
        Me.pnlManage.Size = New System.Drawing.Size(923, 633)
        Me.pnlManage.TabIndex = 5
        Me.pnlManage.Visible = False
        Me.tbcManageFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcManageFiles.Controls.Add(Me.TabPage8)
        Me.tbcManageFiles.Controls.Add(Me.TabPage9)
        Me.tbcManageFiles.ImageList = Me.imglstMenus
        Me.tbcManageFiles.Location = New System.Drawing.Point(3, 3)
        Me.tbcManageFiles.Name = "tbcManageFiles"
        Me.tbcManageFiles.SelectedIndex = 0
        Me.tbcManageFiles.Size = New System.Drawing.Size(917, 627)
        Me.tbcManageFiles.TabIndex = 0
        Me.TabPage8.Controls.Add(Me.spContainerManager)
        Me.TabPage8.ImageIndex = 6
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(909, 600)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "User Directory"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.spContainerManager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spContainerManager.Location = New System.Drawing.Point(3, 3)
        Me.spContainerManager.Name = "spContainerManager"
        Me.spContainerManager.Panel1.Controls.Add(Me.tvFolders)
        Me.spContainerManager.Panel2.Controls.Add(Me.FileData)
        Me.spContainerManager.Panel2.Controls.Add(Me.lvFiles)
        Me.spContainerManager.Size = New System.Drawing.Size(903, 594)
        Me.spContainerManager.SplitterDistance = 211
        Me.spContainerManager.TabIndex = 0
        Me.tvFolders.AllowDrop = True
        Me.tvFolders.ContextMenuStrip = Me.ctxmenuManager
        Me.tvFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFolders.HideSelection = False
        Me.tvFolders.HotTracking = True
        Me.tvFolders.ImageIndex = 0
        Me.tvFolders.ImageList = Me.imglstFolderTreeView
        Me.tvFolders.LabelEdit = True
        Me.tvFolders.Location = New System.Drawing.Point(0, 0)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.SelectedImageIndex = 0
        Me.tvFolders.Size = New System.Drawing.Size(211, 594)
        Me.tvFolders.TabIndex = 0
        Me.ctxmenuManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmnuCut, Me.ctxmnuCopy, Me.ctxmnuPaste, Me.ctxmnuSeparator0, Me.ctxmnuRename, Me.ctxmnuDelete, Me.ctxmnuProperties, Me.ctxmnuSeparator1, Me.ctxmnuTaskCreate, Me.ctxmnuStudy, Me.ctxmnuEdit, Me.ctxmnuSeparator2, Me.ctxmnuFolderCreate})
        Me.ctxmenuManager.Name = "ctxmenuTasks"
        Me.ctxmenuManager.Size = New System.Drawing.Size(189, 242)
        Me.ctxmnuCut.Image = CType(resources.GetObject("ctxmnuCut.Image"), System.Drawing.Image)
        Me.ctxmnuCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuCut.Name = "ctxmnuCut"
        Me.ctxmnuCut.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuCut.Text = "Cut"
        Me.ctxmnuCopy.Image = CType(resources.GetObject("ctxmnuCopy.Image"), System.Drawing.Image)
        Me.ctxmnuCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuCopy.Name = "ctxmnuCopy"
        Me.ctxmnuCopy.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuCopy.Text = "Copy"
        Me.ctxmnuPaste.Image = CType(resources.GetObject("ctxmnuPaste.Image"), System.Drawing.Image)
        Me.ctxmnuPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuPaste.Name = "ctxmnuPaste"
        Me.ctxmnuPaste.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuPaste.Text = "Paste"
        Me.ctxmnuSeparator0.Name = "ctxmnuSeparator0"
        Me.ctxmnuSeparator0.Size = New System.Drawing.Size(185, 6)
        Me.ctxmnuRename.Image = CType(resources.GetObject("ctxmnuRename.Image"), System.Drawing.Image)
        Me.ctxmnuRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuRename.Name = "ctxmnuRename"
        Me.ctxmnuRename.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuRename.Text = "Rename"
        Me.ctxmnuDelete.Image = CType(resources.GetObject("ctxmnuDelete.Image"), System.Drawing.Image)
        Me.ctxmnuDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuDelete.Name = "ctxmnuDelete"
        Me.ctxmnuDelete.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuDelete.Text = "Delete"
        Me.ctxmnuProperties.Image = CType(resources.GetObject("ctxmnuProperties.Image"), System.Drawing.Image)
        Me.ctxmnuProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuProperties.Name = "ctxmnuProperties"
        Me.ctxmnuProperties.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuProperties.Text = "Properties"
        Me.ctxmnuSeparator1.Name = "ctxmnuSeparator1"
        Me.ctxmnuSeparator1.Size = New System.Drawing.Size(185, 6)
        Me.ctxmnuTaskCreate.Image = CType(resources.GetObject("ctxmnuTaskCreate.Image"), System.Drawing.Image)
        Me.ctxmnuTaskCreate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuTaskCreate.Name = "ctxmnuTaskCreate"
        Me.ctxmnuTaskCreate.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuTaskCreate.Text = "Create Task from File..."
        Me.ctxmnuStudy.Image = CType(resources.GetObject("ctxmnuStudy.Image"), System.Drawing.Image)
        Me.ctxmnuStudy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuStudy.Name = "ctxmnuStudy"
        Me.ctxmnuStudy.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuStudy.Text = "Study"
        Me.ctxmnuEdit.Image = CType(resources.GetObject("ctxmnuEdit.Image"), System.Drawing.Image)
        Me.ctxmnuEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuEdit.Name = "ctxmnuEdit"
        Me.ctxmnuEdit.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuEdit.Text = "Edit"
        Me.ctxmnuSeparator2.Name = "ctxmnuSeparator2"
        Me.ctxmnuSeparator2.Size = New System.Drawing.Size(185, 6)
        Me.ctxmnuFolderCreate.Image = CType(resources.GetObject("ctxmnuFolderCreate.Image"), System.Drawing.Image)
        Me.ctxmnuFolderCreate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuFolderCreate.Name = "ctxmnuFolderCreate"
        Me.ctxmnuFolderCreate.Size = New System.Drawing.Size(188, 22)
        Me.ctxmnuFolderCreate.Text = "New Folder"
        Me.imglstFolderTreeView.ImageStream = CType(resources.GetObject("imglstFolderTreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstFolderTreeView.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstFolderTreeView.Images.SetKeyName(0, "Folder.bmp")
        Me.imglstFolderTreeView.Images.SetKeyName(1, "FolderOpen.bmp")
        Me.FileData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FileData.Controls.Add(Me.lblFileInfoDesc)
        Me.FileData.Controls.Add(Me.lblFileInfoAuthor)
        Me.FileData.Controls.Add(Me.lblAuthor)
        Me.FileData.Controls.Add(Me.pnlFileStatistics)
        Me.FileData.Controls.Add(Me.lblDescription)
        Me.FileData.Location = New System.Drawing.Point(2, 379)
        Me.FileData.Name = "FileData"
        Me.FileData.Size = New System.Drawing.Size(686, 212)
        Me.FileData.TabIndex = 1
        Me.FileData.TabStop = False
        Me.FileData.Text = "File Information"
        Me.lblFileInfoDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileInfoDesc.AutoEllipsis = True
        Me.lblFileInfoDesc.Location = New System.Drawing.Point(9, 35)
        Me.lblFileInfoDesc.Name = "lblFileInfoDesc"
        Me.lblFileInfoDesc.Size = New System.Drawing.Size(127, 53)
        Me.lblFileInfoDesc.TabIndex = 2
        Me.lblFileInfoAuthor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileInfoAuthor.AutoEllipsis = True
        Me.lblFileInfoAuthor.Location = New System.Drawing.Point(9, 117)
        Me.lblFileInfoAuthor.Name = "lblFileInfoAuthor"
        Me.lblFileInfoAuthor.Size = New System.Drawing.Size(127, 53)
        Me.lblFileInfoAuthor.TabIndex = 3
        Me.lblAuthor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthor.Location = New System.Drawing.Point(9, 98)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(48, 13)
        Me.lblAuthor.TabIndex = 2
        Me.lblAuthor.Text = "Author:"
        Me.pnlFileStatistics.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFileStatistics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFileStatistics.Location = New System.Drawing.Point(142, 17)
        Me.pnlFileStatistics.Name = "pnlFileStatistics"
        Me.pnlFileStatistics.Size = New System.Drawing.Size(538, 194)
        Me.pnlFileStatistics.TabIndex = 0
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(9, 19)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(75, 13)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "Description:"
        Me.lvFiles.AllowDrop = True
        Me.lvFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader9, Me.ColumnHeader16, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.lvFiles.ContextMenuStrip = Me.ctxmenuManager
        Me.lvFiles.FullRowSelect = True
        Me.lvFiles.HideSelection = False
        Me.lvFiles.LabelEdit = True
        Me.lvFiles.Location = New System.Drawing.Point(0, 0)
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.ShowItemToolTips = True
        Me.lvFiles.Size = New System.Drawing.Size(687, 373)
        Me.lvFiles.SmallImageList = Me.imglstMenus
        Me.lvFiles.TabIndex = 0
        Me.lvFiles.UseCompatibleStateImageBehavior = False
        Me.lvFiles.View = System.Windows.Forms.View.Details
        Me.ColumnHeader12.Text = "File"
        Me.ColumnHeader9.Text = "Cards #"
        Me.ColumnHeader16.Text = "Cards Due"
        Me.ColumnHeader10.Text = "Created"
        Me.ColumnHeader11.Text = "Author"
        Me.ColumnHeader13.Text = "Edited"
        Me.ColumnHeader14.Text = "Studied"
        Me.ColumnHeader15.Text = "Progress"
        Me.TabPage9.Controls.Add(Me.pnlDownloads)
        Me.TabPage9.ImageKey = "Web.bmp"
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(909, 600)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Downloads"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.pnlDownloads.Controls.Add(Me.lblNoDownloadsAvailableMessage)
        Me.pnlDownloads.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDownloads.Location = New System.Drawing.Point(3, 3)
        Me.pnlDownloads.Name = "pnlDownloads"
        Me.pnlDownloads.Size = New System.Drawing.Size(903, 594)
        Me.pnlDownloads.TabIndex = 0
        Me.lblNoDownloadsAvailableMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNoDownloadsAvailableMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDownloadsAvailableMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblNoDownloadsAvailableMessage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNoDownloadsAvailableMessage.ImageKey = "Web.bmp"
        Me.lblNoDownloadsAvailableMessage.ImageList = Me.imglstMenus
        Me.lblNoDownloadsAvailableMessage.Location = New System.Drawing.Point(15, 12)
        Me.lblNoDownloadsAvailableMessage.Name = "lblNoDownloadsAvailableMessage"
        Me.lblNoDownloadsAvailableMessage.Size = New System.Drawing.Size(857, 20)
        Me.lblNoDownloadsAvailableMessage.TabIndex = 0
        Me.lblNoDownloadsAvailableMessage.Text = "     No files downloaded yet. Click here to go to the Online Archive and download f" & _
            "lashcard files from a wide range of subjects."
        Me.lblNoDownloadsAvailableMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlEdit.AutoScroll = True
        Me.pnlEdit.Controls.Add(Me.PanelCard)
        Me.pnlEdit.Controls.Add(Me.pnlCloseButton)
        Me.pnlEdit.Controls.Add(Me.gbTools)
        Me.pnlEdit.Controls.Add(Me.tcFileTabs)
        Me.pnlEdit.Controls.Add(Me.lblFileLoad)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEdit.Location = New System.Drawing.Point(38, 49)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(923, 633)
        Me.pnlEdit.TabIndex = 6
        Me.pnlEdit.Visible = False
        Me.PanelCard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.PanelCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCard.Controls.Add(Me.picIconText)
        Me.PanelCard.Controls.Add(Me.picIconTable)
        Me.PanelCard.Controls.Add(Me.picIconReferences)
        Me.PanelCard.Controls.Add(Me.picIconAudio)
        Me.PanelCard.Controls.Add(Me.picIconImage)
        Me.PanelCard.Controls.Add(Me.txtboxTitle)
        Me.PanelCard.Controls.Add(Me.tbcCardTabs)
        Me.PanelCard.Controls.Add(Me.lblCardInfo)
        Me.PanelCard.Controls.Add(Me.cmbFolder)
        Me.PanelCard.Location = New System.Drawing.Point(176, 31)
        Me.PanelCard.MinimumSize = New System.Drawing.Size(350, 350)
        Me.PanelCard.Name = "PanelCard"
        Me.PanelCard.Size = New System.Drawing.Size(740, 592)
        Me.PanelCard.TabIndex = 1
        Me.picIconText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub
#End Region

End Class
