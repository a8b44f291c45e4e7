Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'picIconText
        '
        Me.picIconText.Image = CType(resources.GetObject("picIconText.Image"), System.Drawing.Image)
        Me.picIconText.Location = New System.Drawing.Point(469, 7)
        Me.picIconText.Name = "picIconText"
        Me.picIconText.Size = New System.Drawing.Size(20, 20)
        Me.picIconText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIconText.TabIndex = 10
        Me.picIconText.TabStop = False
        Me.picIconText.Visible = False
        '
        'picIconTable
        '
        Me.picIconTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picIconTable.Image = CType(resources.GetObject("picIconTable.Image"), System.Drawing.Image)
        Me.picIconTable.Location = New System.Drawing.Point(525, 7)
        Me.picIconTable.Name = "picIconTable"
        Me.picIconTable.Size = New System.Drawing.Size(20, 20)
        Me.picIconTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIconTable.TabIndex = 9
        Me.picIconTable.TabStop = False
        Me.picIconTable.Visible = False
        '
        'picIconReferences
        '
        Me.picIconReferences.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picIconReferences.Image = CType(resources.GetObject("picIconReferences.Image"), System.Drawing.Image)
        Me.picIconReferences.Location = New System.Drawing.Point(545, 7)
        Me.picIconReferences.Name = "picIconReferences"
        Me.picIconReferences.Size = New System.Drawing.Size(20, 20)
        Me.picIconReferences.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIconReferences.TabIndex = 8
        Me.picIconReferences.TabStop = False
        Me.picIconReferences.Visible = False
        '
        'picIconAudio
        '
        Me.picIconAudio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picIconAudio.Image = CType(resources.GetObject("picIconAudio.Image"), System.Drawing.Image)
        Me.picIconAudio.Location = New System.Drawing.Point(505, 7)
        Me.picIconAudio.Name = "picIconAudio"
        Me.picIconAudio.Size = New System.Drawing.Size(20, 20)
        Me.picIconAudio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIconAudio.TabIndex = 7
        Me.picIconAudio.TabStop = False
        Me.picIconAudio.Visible = False
        '
        'picIconImage
        '
        Me.picIconImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picIconImage.Image = CType(resources.GetObject("picIconImage.Image"), System.Drawing.Image)
        Me.picIconImage.Location = New System.Drawing.Point(487, 7)
        Me.picIconImage.Name = "picIconImage"
        Me.picIconImage.Size = New System.Drawing.Size(20, 20)
        Me.picIconImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIconImage.TabIndex = 6
        Me.picIconImage.TabStop = False
        Me.picIconImage.Visible = False
        '
        'txtboxTitle
        '
        Me.txtboxTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtboxTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.txtboxTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxTitle.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtboxTitle.Location = New System.Drawing.Point(3, 3)
        Me.txtboxTitle.Multiline = True
        Me.txtboxTitle.Name = "txtboxTitle"
        Me.txtboxTitle.ShortcutsEnabled = False
        Me.txtboxTitle.Size = New System.Drawing.Size(460, 54)
        Me.txtboxTitle.TabIndex = 1
        '
        'tbcCardTabs
        '
        Me.tbcCardTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcCardTabs.Controls.Add(Me.TabPage1)
        Me.tbcCardTabs.Controls.Add(Me.TabPage2)
        Me.tbcCardTabs.Controls.Add(Me.TabPage4)
        Me.tbcCardTabs.Controls.Add(Me.TabPage7)
        Me.tbcCardTabs.Controls.Add(Me.TabPage5)
        Me.tbcCardTabs.Controls.Add(Me.TabPage6)
        Me.tbcCardTabs.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.tbcCardTabs.Location = New System.Drawing.Point(3, 63)
        Me.tbcCardTabs.Multiline = True
        Me.tbcCardTabs.Name = "tbcCardTabs"
        Me.tbcCardTabs.SelectedIndex = 0
        Me.tbcCardTabs.Size = New System.Drawing.Size(732, 524)
        Me.tbcCardTabs.TabIndex = 4
        Me.tbcCardTabs.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.rtfboxContent)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(724, 498)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Text"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'rtfboxContent
        '
        Me.rtfboxContent.AcceptsTab = True
        Me.rtfboxContent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.rtfboxContent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfboxContent.ContextMenuStrip = Me.ctxmenuText
        Me.rtfboxContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfboxContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfboxContent.HideSelection = False
        Me.rtfboxContent.ImeMode = System.Windows.Forms.ImeMode.HangulFull
        Me.rtfboxContent.Location = New System.Drawing.Point(3, 3)
        Me.rtfboxContent.Name = "rtfboxContent"
        Me.rtfboxContent.ShortcutsEnabled = False
        Me.rtfboxContent.Size = New System.Drawing.Size(718, 492)
        Me.rtfboxContent.TabIndex = 2
        Me.rtfboxContent.Text = " "
        '
        'ctxmenuText
        '
        Me.ctxmenuText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmnuCut2, Me.ctxmnuCopy2, Me.ctxmnuPaste2, Me.ToolStripMenuItem6, Me.ctxmnuSelectAll})
        Me.ctxmenuText.Name = "ctxmenuText"
        Me.ctxmenuText.Size = New System.Drawing.Size(118, 98)
        '
        'ctxmnuCut2
        '
        Me.ctxmnuCut2.Image = CType(resources.GetObject("ctxmnuCut2.Image"), System.Drawing.Image)
        Me.ctxmnuCut2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuCut2.Name = "ctxmnuCut2"
        Me.ctxmnuCut2.Size = New System.Drawing.Size(117, 22)
        Me.ctxmnuCut2.Text = "Cut"
        '
        'ctxmnuCopy2
        '
        Me.ctxmnuCopy2.Image = CType(resources.GetObject("ctxmnuCopy2.Image"), System.Drawing.Image)
        Me.ctxmnuCopy2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuCopy2.Name = "ctxmnuCopy2"
        Me.ctxmnuCopy2.Size = New System.Drawing.Size(117, 22)
        Me.ctxmnuCopy2.Text = "Copy"
        '
        'ctxmnuPaste2
        '
        Me.ctxmnuPaste2.Image = CType(resources.GetObject("ctxmnuPaste2.Image"), System.Drawing.Image)
        Me.ctxmnuPaste2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ctxmnuPaste2.Name = "ctxmnuPaste2"
        Me.ctxmnuPaste2.Size = New System.Drawing.Size(117, 22)
        Me.ctxmnuPaste2.Text = "Paste"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(114, 6)
        '
        'ctxmnuSelectAll
        '
        Me.ctxmnuSelectAll.Name = "ctxmnuSelectAll"
        Me.ctxmnuSelectAll.Size = New System.Drawing.Size(117, 22)
        Me.ctxmnuSelectAll.Text = "Select All"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.ImagesSplitContainer)
        Me.TabPage2.Controls.Add(Me.tsPictureTools)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(724, 498)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Images"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ImagesSplitContainer
        '
        Me.ImagesSplitContainer.BackColor = System.Drawing.Color.White
        Me.ImagesSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImagesSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ImagesSplitContainer.IsSplitterFixed = True
        Me.ImagesSplitContainer.Location = New System.Drawing.Point(3, 28)
        Me.ImagesSplitContainer.Name = "ImagesSplitContainer"
        '
        'ImagesSplitContainer.Panel1
        '
        Me.ImagesSplitContainer.Panel1.AutoScroll = True
        Me.ImagesSplitContainer.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.ImagesSplitContainer.Panel1.BackColor = System.Drawing.Color.White
        Me.ImagesSplitContainer.Panel1.Controls.Add(Me.lblPicSelector)
        '
        'ImagesSplitContainer.Panel2
        '
        Me.ImagesSplitContainer.Panel2.Controls.Add(Me.picPicture)
        Me.ImagesSplitContainer.Size = New System.Drawing.Size(718, 467)
        Me.ImagesSplitContainer.SplitterDistance = 93
        Me.ImagesSplitContainer.TabIndex = 2
        '
        'lblPicSelector
        '
        Me.lblPicSelector.ImageIndex = 0
        Me.lblPicSelector.ImageList = Me.imglstSelector
        Me.lblPicSelector.Location = New System.Drawing.Point(11, 134)
        Me.lblPicSelector.Name = "lblPicSelector"
        Me.lblPicSelector.Size = New System.Drawing.Size(17, 17)
        Me.lblPicSelector.TabIndex = 0
        '
        'imglstSelector
        '
        Me.imglstSelector.ImageStream = CType(resources.GetObject("imglstSelector.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstSelector.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstSelector.Images.SetKeyName(0, "Thumbnail_Selector17x17.bmp")
        '
        'picPicture
        '
        Me.picPicture.BackColor = System.Drawing.Color.White
        Me.picPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPicture.Location = New System.Drawing.Point(0, 0)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(621, 467)
        Me.picPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPicture.TabIndex = 1
        Me.picPicture.TabStop = False
        '
        'tsPictureTools
        '
        Me.tsPictureTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddPicture2, Me.tsbtnRename, Me.tsbtnRemovePicture2, Me.tsbtnPictureViewer, Me.tslblImageName, Me.tscmbImages})
        Me.tsPictureTools.Location = New System.Drawing.Point(3, 3)
        Me.tsPictureTools.Name = "tsPictureTools"
        Me.tsPictureTools.Size = New System.Drawing.Size(718, 25)
        Me.tsPictureTools.TabIndex = 1
        Me.tsPictureTools.Text = "ToolStrip1"
        '
        'tsbtnAddPicture2
        '
        Me.tsbtnAddPicture2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddPicture2.Image = CType(resources.GetObject("tsbtnAddPicture2.Image"), System.Drawing.Image)
        Me.tsbtnAddPicture2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddPicture2.Name = "tsbtnAddPicture2"
        Me.tsbtnAddPicture2.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAddPicture2.ToolTipText = "Add Image File..."
        '
        'tsbtnRename
        '
        Me.tsbtnRename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRename.Image = CType(resources.GetObject("tsbtnRename.Image"), System.Drawing.Image)
        Me.tsbtnRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRename.Name = "tsbtnRename"
        Me.tsbtnRename.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRename.Text = "ToolStripButton4"
        Me.tsbtnRename.ToolTipText = "Rename Image File..."
        '
        'tsbtnRemovePicture2
        '
        Me.tsbtnRemovePicture2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRemovePicture2.Image = CType(resources.GetObject("tsbtnRemovePicture2.Image"), System.Drawing.Image)
        Me.tsbtnRemovePicture2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRemovePicture2.Name = "tsbtnRemovePicture2"
        Me.tsbtnRemovePicture2.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRemovePicture2.ToolTipText = "Remove Image File"
        '
        'tsbtnPictureViewer
        '
        Me.tsbtnPictureViewer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPictureViewer.Image = CType(resources.GetObject("tsbtnPictureViewer.Image"), System.Drawing.Image)
        Me.tsbtnPictureViewer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPictureViewer.Name = "tsbtnPictureViewer"
        Me.tsbtnPictureViewer.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPictureViewer.ToolTipText = "Show Image File in Image Viewer..."
        '
        'tslblImageName
        '
        Me.tslblImageName.Name = "tslblImageName"
        Me.tslblImageName.Size = New System.Drawing.Size(41, 22)
        Me.tslblImageName.Text = "Image:"
        '
        'tscmbImages
        '
        Me.tscmbImages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbImages.Name = "tscmbImages"
        Me.tscmbImages.Size = New System.Drawing.Size(200, 25)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.tsAudioTools)
        Me.TabPage4.Controls.Add(Me.lvAudioFiles)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(724, 498)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Audio"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'tsAudioTools
        '
        Me.tsAudioTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddAudio2, Me.tsbtnRenameAudio, Me.tsbtnRemoveAudio, Me.ToolStripSeparator1, Me.tsbtnPlay, Me.tsbtnRecord, Me.tsbtnStop, Me.tslblRecording})
        Me.tsAudioTools.Location = New System.Drawing.Point(0, 0)
        Me.tsAudioTools.Name = "tsAudioTools"
        Me.tsAudioTools.Size = New System.Drawing.Size(724, 25)
        Me.tsAudioTools.TabIndex = 0
        Me.tsAudioTools.Text = "ToolStrip1"
        '
        'tsbtnAddAudio2
        '
        Me.tsbtnAddAudio2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddAudio2.Image = CType(resources.GetObject("tsbtnAddAudio2.Image"), System.Drawing.Image)
        Me.tsbtnAddAudio2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddAudio2.Name = "tsbtnAddAudio2"
        Me.tsbtnAddAudio2.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAddAudio2.Text = "ToolStripButton4"
        Me.tsbtnAddAudio2.ToolTipText = "Add Audio File..."
        '
        'tsbtnRenameAudio
        '
        Me.tsbtnRenameAudio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRenameAudio.Image = CType(resources.GetObject("tsbtnRenameAudio.Image"), System.Drawing.Image)
        Me.tsbtnRenameAudio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRenameAudio.Name = "tsbtnRenameAudio"
        Me.tsbtnRenameAudio.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRenameAudio.Text = "ToolStripButton4"
        Me.tsbtnRenameAudio.ToolTipText = "Change Audio File Properties..."
        '
        'tsbtnRemoveAudio
        '
        Me.tsbtnRemoveAudio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRemoveAudio.Image = CType(resources.GetObject("tsbtnRemoveAudio.Image"), System.Drawing.Image)
        Me.tsbtnRemoveAudio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRemoveAudio.Name = "tsbtnRemoveAudio"
        Me.tsbtnRemoveAudio.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRemoveAudio.Text = "ToolStripButton4"
        Me.tsbtnRemoveAudio.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbtnRemoveAudio.ToolTipText = "Remove Audio File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnPlay
        '
        Me.tsbtnPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnPlay.Image = CType(resources.GetObject("tsbtnPlay.Image"), System.Drawing.Image)
        Me.tsbtnPlay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnPlay.Name = "tsbtnPlay"
        Me.tsbtnPlay.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnPlay.Text = "ToolStripButton4"
        Me.tsbtnPlay.ToolTipText = "Play Audio"
        '
        'tsbtnRecord
        '
        Me.tsbtnRecord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRecord.Image = CType(resources.GetObject("tsbtnRecord.Image"), System.Drawing.Image)
        Me.tsbtnRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRecord.Name = "tsbtnRecord"
        Me.tsbtnRecord.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRecord.Text = "ToolStripButton4"
        Me.tsbtnRecord.ToolTipText = "Record Audio"
        '
        'tsbtnStop
        '
        Me.tsbtnStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnStop.Image = CType(resources.GetObject("tsbtnStop.Image"), System.Drawing.Image)
        Me.tsbtnStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnStop.Name = "tsbtnStop"
        Me.tsbtnStop.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnStop.Text = "ToolStripButton4"
        Me.tsbtnStop.ToolTipText = "Stop Audio"
        '
        'tslblRecording
        '
        Me.tslblRecording.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslblRecording.ForeColor = System.Drawing.Color.Red
        Me.tslblRecording.Name = "tslblRecording"
        Me.tslblRecording.Size = New System.Drawing.Size(73, 22)
        Me.tslblRecording.Text = "Recording..."
        Me.tslblRecording.Visible = False
        '
        'lvAudioFiles
        '
        Me.lvAudioFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAudioFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFileName, Me.colComment})
        Me.lvAudioFiles.FullRowSelect = True
        Me.lvAudioFiles.HideSelection = False
        Me.lvAudioFiles.Location = New System.Drawing.Point(3, 28)
        Me.lvAudioFiles.MultiSelect = False
        Me.lvAudioFiles.Name = "lvAudioFiles"
        Me.lvAudioFiles.Size = New System.Drawing.Size(716, 409)
        Me.lvAudioFiles.TabIndex = 1
        Me.lvAudioFiles.UseCompatibleStateImageBehavior = False
        Me.lvAudioFiles.View = System.Windows.Forms.View.Details
        '
        'colFileName
        '
        Me.colFileName.Text = "File"
        Me.colFileName.Width = 200
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 400
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Table)
        Me.TabPage7.Controls.Add(Me.lvTables)
        Me.TabPage7.Controls.Add(Me.tsTablesTool)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(724, 498)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Tables"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Table
        '
        Me.Table.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Table.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Table.BackgroundColor = System.Drawing.Color.White
        Me.Table.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Table.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Table.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Table.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Table.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Table.DefaultCellStyle = DataGridViewCellStyle2
        Me.Table.Location = New System.Drawing.Point(135, 28)
        Me.Table.Name = "Table"
        Me.Table.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Table.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Table.RowHeadersVisible = False
        Me.Table.Size = New System.Drawing.Size(584, 409)
        Me.Table.TabIndex = 2
        '
        'lvTables
        '
        Me.lvTables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvTables.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8})
        Me.lvTables.FullRowSelect = True
        Me.lvTables.HideSelection = False
        Me.lvTables.Location = New System.Drawing.Point(3, 28)
        Me.lvTables.MultiSelect = False
        Me.lvTables.Name = "lvTables"
        Me.lvTables.Size = New System.Drawing.Size(126, 409)
        Me.lvTables.TabIndex = 1
        Me.lvTables.UseCompatibleStateImageBehavior = False
        Me.lvTables.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Table"
        Me.ColumnHeader8.Width = 104
        '
        'tsTablesTool
        '
        Me.tsTablesTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddTable2, Me.tsbtnTableProperties, Me.tsbtnDeleteTable, Me.ToolStripSeparator3, Me.tsbtnSpaceOut})
        Me.tsTablesTool.Location = New System.Drawing.Point(0, 0)
        Me.tsTablesTool.Name = "tsTablesTool"
        Me.tsTablesTool.Size = New System.Drawing.Size(724, 25)
        Me.tsTablesTool.TabIndex = 0
        Me.tsTablesTool.Text = "ToolStrip1"
        '
        'tsbtnAddTable2
        '
        Me.tsbtnAddTable2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddTable2.Image = CType(resources.GetObject("tsbtnAddTable2.Image"), System.Drawing.Image)
        Me.tsbtnAddTable2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddTable2.Name = "tsbtnAddTable2"
        Me.tsbtnAddTable2.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAddTable2.Text = "Add Table..."
        '
        'tsbtnTableProperties
        '
        Me.tsbtnTableProperties.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnTableProperties.Image = CType(resources.GetObject("tsbtnTableProperties.Image"), System.Drawing.Image)
        Me.tsbtnTableProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnTableProperties.Name = "tsbtnTableProperties"
        Me.tsbtnTableProperties.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnTableProperties.Text = "Edit Table Properties..."
        '
        'tsbtnDeleteTable
        '
        Me.tsbtnDeleteTable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDeleteTable.Image = CType(resources.GetObject("tsbtnDeleteTable.Image"), System.Drawing.Image)
        Me.tsbtnDeleteTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDeleteTable.Name = "tsbtnDeleteTable"
        Me.tsbtnDeleteTable.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnDeleteTable.Text = "Delete Table"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnSpaceOut
        '
        Me.tsbtnSpaceOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSpaceOut.Image = CType(resources.GetObject("tsbtnSpaceOut.Image"), System.Drawing.Image)
        Me.tsbtnSpaceOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSpaceOut.Name = "tsbtnSpaceOut"
        Me.tsbtnSpaceOut.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSpaceOut.Text = "Space Columns out evenly"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tsSources)
        Me.TabPage5.Controls.Add(Me.lvSources)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(724, 498)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "References"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tsSources
        '
        Me.tsSources.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddReference, Me.tsbtnEditReference, Me.tsbtnRemoveReference})
        Me.tsSources.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tsSources.Location = New System.Drawing.Point(0, 0)
        Me.tsSources.Name = "tsSources"
        Me.tsSources.Size = New System.Drawing.Size(724, 25)
        Me.tsSources.TabIndex = 1
        '
        'tsbtnAddReference
        '
        Me.tsbtnAddReference.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddReference.Image = CType(resources.GetObject("tsbtnAddReference.Image"), System.Drawing.Image)
        Me.tsbtnAddReference.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnAddReference.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddReference.Name = "tsbtnAddReference"
        Me.tsbtnAddReference.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAddReference.ToolTipText = "Add Reference..."
        '
        'tsbtnEditReference
        '
        Me.tsbtnEditReference.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnEditReference.Image = CType(resources.GetObject("tsbtnEditReference.Image"), System.Drawing.Image)
        Me.tsbtnEditReference.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnEditReference.Name = "tsbtnEditReference"
        Me.tsbtnEditReference.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnEditReference.Text = "ToolStripButton4"
        Me.tsbtnEditReference.ToolTipText = "Edit Reference..."
        '
        'tsbtnRemoveReference
        '
        Me.tsbtnRemoveReference.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRemoveReference.Image = CType(resources.GetObject("tsbtnRemoveReference.Image"), System.Drawing.Image)
        Me.tsbtnRemoveReference.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRemoveReference.Name = "tsbtnRemoveReference"
        Me.tsbtnRemoveReference.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnRemoveReference.Text = "ToolStripButton4"
        Me.tsbtnRemoveReference.ToolTipText = "Delete Reference"
        '
        'lvSources
        '
        Me.lvSources.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSources.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvSources.FullRowSelect = True
        Me.lvSources.HideSelection = False
        Me.lvSources.Location = New System.Drawing.Point(3, 28)
        Me.lvSources.MultiSelect = False
        Me.lvSources.Name = "lvSources"
        Me.lvSources.Size = New System.Drawing.Size(716, 409)
        Me.lvSources.TabIndex = 0
        Me.lvSources.UseCompatibleStateImageBehavior = False
        Me.lvSources.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "RefKey"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Author / Editor"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Title"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Edition"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Publisher"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Page / Address"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.dtpFolderDroppingDate)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.lvTags)
        Me.TabPage6.Controls.Add(Me.btnTagsEdit)
        Me.TabPage6.Controls.Add(Me.btnCategoriesEdit)
        Me.TabPage6.Controls.Add(Me.lblTags)
        Me.TabPage6.Controls.Add(Me.cmbCategories)
        Me.TabPage6.Controls.Add(Me.lblCategory)
        Me.TabPage6.Controls.Add(Me.cmbShowFirstItem)
        Me.TabPage6.Controls.Add(Me.lblShowFirstItem)
        Me.TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(724, 498)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "Properties"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dtpFolderDroppingDate
        '
        Me.dtpFolderDroppingDate.Location = New System.Drawing.Point(145, 12)
        Me.dtpFolderDroppingDate.Name = "dtpFolderDroppingDate"
        Me.dtpFolderDroppingDate.Size = New System.Drawing.Size(215, 20)
        Me.dtpFolderDroppingDate.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Folder Dropping Date:"
        '
        'lvTags
        '
        Me.lvTags.CheckBoxes = True
        Me.lvTags.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHeaderTags})
        Me.lvTags.FullRowSelect = True
        Me.lvTags.Location = New System.Drawing.Point(145, 102)
        Me.lvTags.MultiSelect = False
        Me.lvTags.Name = "lvTags"
        Me.lvTags.Size = New System.Drawing.Size(214, 242)
        Me.lvTags.TabIndex = 9
        Me.lvTags.UseCompatibleStateImageBehavior = False
        Me.lvTags.View = System.Windows.Forms.View.Details
        '
        'colHeaderTags
        '
        Me.colHeaderTags.Text = "Tags"
        Me.colHeaderTags.Width = 180
        '
        'btnTagsEdit
        '
        Me.btnTagsEdit.Location = New System.Drawing.Point(369, 100)
        Me.btnTagsEdit.Name = "btnTagsEdit"
        Me.btnTagsEdit.Size = New System.Drawing.Size(87, 21)
        Me.btnTagsEdit.TabIndex = 8
        Me.btnTagsEdit.Text = "Edit..."
        Me.btnTagsEdit.UseVisualStyleBackColor = True
        '
        'btnCategoriesEdit
        '
        Me.btnCategoriesEdit.Location = New System.Drawing.Point(369, 68)
        Me.btnCategoriesEdit.Name = "btnCategoriesEdit"
        Me.btnCategoriesEdit.Size = New System.Drawing.Size(87, 21)
        Me.btnCategoriesEdit.TabIndex = 6
        Me.btnCategoriesEdit.Text = "Edit..."
        Me.btnCategoriesEdit.UseVisualStyleBackColor = True
        '
        'lblTags
        '
        Me.lblTags.AutoSize = True
        Me.lblTags.Location = New System.Drawing.Point(10, 104)
        Me.lblTags.Name = "lblTags"
        Me.lblTags.Size = New System.Drawing.Size(34, 13)
        Me.lblTags.TabIndex = 4
        Me.lblTags.Text = "Tags:"
        '
        'cmbCategories
        '
        Me.cmbCategories.DropDownHeight = 300
        Me.cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategories.FormattingEnabled = True
        Me.cmbCategories.IntegralHeight = False
        Me.cmbCategories.Location = New System.Drawing.Point(145, 68)
        Me.cmbCategories.MaxDropDownItems = 4
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.Size = New System.Drawing.Size(215, 21)
        Me.cmbCategories.Sorted = True
        Me.cmbCategories.TabIndex = 3
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(10, 78)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(52, 13)
        Me.lblCategory.TabIndex = 2
        Me.lblCategory.Text = "Category:"
        '
        'cmbShowFirstItem
        '
        Me.cmbShowFirstItem.DropDownHeight = 150
        Me.cmbShowFirstItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowFirstItem.FormattingEnabled = True
        Me.cmbShowFirstItem.IntegralHeight = False
        Me.cmbShowFirstItem.Items.AddRange(New Object() {"Text", "Images", "Audio", "Tables", "References"})
        Me.cmbShowFirstItem.Location = New System.Drawing.Point(145, 41)
        Me.cmbShowFirstItem.MaxDropDownItems = 4
        Me.cmbShowFirstItem.Name = "cmbShowFirstItem"
        Me.cmbShowFirstItem.Size = New System.Drawing.Size(215, 21)
        Me.cmbShowFirstItem.TabIndex = 1
        '
        'lblShowFirstItem
        '
        Me.lblShowFirstItem.AutoSize = True
        Me.lblShowFirstItem.Location = New System.Drawing.Point(10, 49)
        Me.lblShowFirstItem.Name = "lblShowFirstItem"
        Me.lblShowFirstItem.Size = New System.Drawing.Size(56, 13)
        Me.lblShowFirstItem.TabIndex = 0
        Me.lblShowFirstItem.Text = "Show first:"
        '
        'lblCardInfo
        '
        Me.lblCardInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCardInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardInfo.Location = New System.Drawing.Point(555, 3)
        Me.lblCardInfo.Name = "lblCardInfo"
        Me.lblCardInfo.Size = New System.Drawing.Size(180, 24)
        Me.lblCardInfo.TabIndex = 3
        Me.lblCardInfo.Text = "Kartei #0001 Vorne"
        Me.lblCardInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbFolder
        '
        Me.cmbFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFolder.DropDownHeight = 250
        Me.cmbFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFolder.FormattingEnabled = True
        Me.cmbFolder.IntegralHeight = False
        Me.cmbFolder.Location = New System.Drawing.Point(469, 29)
        Me.cmbFolder.Name = "cmbFolder"
        Me.cmbFolder.Size = New System.Drawing.Size(266, 28)
        Me.cmbFolder.TabIndex = 5
        Me.cmbFolder.TabStop = False
        '
        'pnlCloseButton
        '
        Me.pnlCloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCloseButton.BackColor = System.Drawing.Color.White
        Me.pnlCloseButton.BackgroundImage = CType(resources.GetObject("pnlCloseButton.BackgroundImage"), System.Drawing.Image)
        Me.pnlCloseButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlCloseButton.Controls.Add(Me.lblClose)
        Me.pnlCloseButton.Location = New System.Drawing.Point(898, 3)
        Me.pnlCloseButton.Name = "pnlCloseButton"
        Me.pnlCloseButton.Size = New System.Drawing.Size(18, 18)
        Me.pnlCloseButton.TabIndex = 3
        Me.pnlCloseButton.Visible = False
        '
        'lblClose
        '
        Me.lblClose.AutoSize = True
        Me.lblClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose.Location = New System.Drawing.Point(1, 0)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(14, 15)
        Me.lblClose.TabIndex = 0
        Me.lblClose.Text = "x"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbTools
        '
        Me.gbTools.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbTools.Controls.Add(Me.pnlFolderStats)
        Me.gbTools.Controls.Add(Me.pnlCardBox)
        Me.gbTools.Controls.Add(Me.pnlSpacing)
        Me.gbTools.Controls.Add(Me.tsQuickSearch)
        Me.gbTools.Controls.Add(Me.tsNavigation0)
        Me.gbTools.Controls.Add(Me.tsFormatSub2)
        Me.gbTools.Controls.Add(Me.tsFormatSub)
        Me.gbTools.Controls.Add(Me.tsFormatMain)
        Me.gbTools.Controls.Add(Me.tsToolsMain3)
        Me.gbTools.Controls.Add(Me.tsToolsMain4)
        Me.gbTools.Controls.Add(Me.tsToolsMain2)
        Me.gbTools.Controls.Add(Me.tsNavigation1)
        Me.gbTools.Location = New System.Drawing.Point(7, 25)
        Me.gbTools.Name = "gbTools"
        Me.gbTools.Size = New System.Drawing.Size(163, 598)
        Me.gbTools.TabIndex = 0
        Me.gbTools.TabStop = False
        '
        'pnlFolderStats
        '
        Me.pnlFolderStats.Controls.Add(Me.lblFolderStatsDueTotal)
        Me.pnlFolderStats.Controls.Add(Me.lblFolderStatsFolderTotal)
        Me.pnlFolderStats.Controls.Add(Me.lblFolderStatsFolderNo)
        Me.pnlFolderStats.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFolderStats.Location = New System.Drawing.Point(3, 513)
        Me.pnlFolderStats.Name = "pnlFolderStats"
        Me.pnlFolderStats.Size = New System.Drawing.Size(157, 73)
        Me.pnlFolderStats.TabIndex = 11
        Me.pnlFolderStats.Visible = False
        '
        'lblFolderStatsDueTotal
        '
        Me.lblFolderStatsDueTotal.AutoSize = True
        Me.lblFolderStatsDueTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderStatsDueTotal.ForeColor = System.Drawing.Color.Red
        Me.lblFolderStatsDueTotal.Location = New System.Drawing.Point(9, 45)
        Me.lblFolderStatsDueTotal.Name = "lblFolderStatsDueTotal"
        Me.lblFolderStatsDueTotal.Size = New System.Drawing.Size(0, 13)
        Me.lblFolderStatsDueTotal.TabIndex = 2
        '
        'lblFolderStatsFolderTotal
        '
        Me.lblFolderStatsFolderTotal.AutoSize = True
        Me.lblFolderStatsFolderTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderStatsFolderTotal.Location = New System.Drawing.Point(9, 27)
        Me.lblFolderStatsFolderTotal.Name = "lblFolderStatsFolderTotal"
        Me.lblFolderStatsFolderTotal.Size = New System.Drawing.Size(0, 13)
        Me.lblFolderStatsFolderTotal.TabIndex = 1
        '
        'lblFolderStatsFolderNo
        '
        Me.lblFolderStatsFolderNo.AutoSize = True
        Me.lblFolderStatsFolderNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderStatsFolderNo.Location = New System.Drawing.Point(9, 8)
        Me.lblFolderStatsFolderNo.Name = "lblFolderStatsFolderNo"
        Me.lblFolderStatsFolderNo.Size = New System.Drawing.Size(0, 13)
        Me.lblFolderStatsFolderNo.TabIndex = 0
        '
        'pnlCardBox
        '
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick10)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick9)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick8)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick7)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick6)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick5)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick4)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick3)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick2)
        Me.pnlCardBox.Controls.Add(Me.lblFolderClick1)
        Me.pnlCardBox.Controls.Add(Me.picCardBox)
        Me.pnlCardBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCardBox.Location = New System.Drawing.Point(3, 307)
        Me.pnlCardBox.Name = "pnlCardBox"
        Me.pnlCardBox.Size = New System.Drawing.Size(157, 206)
        Me.pnlCardBox.TabIndex = 8
        '
        'lblFolderClick10
        '
        Me.lblFolderClick10.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick10.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick10.Location = New System.Drawing.Point(42, 6)
        Me.lblFolderClick10.Name = "lblFolderClick10"
        Me.lblFolderClick10.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick10.TabIndex = 23
        Me.lblFolderClick10.Text = "10"
        Me.lblFolderClick10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick9
        '
        Me.lblFolderClick9.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick9.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick9.Location = New System.Drawing.Point(116, 12)
        Me.lblFolderClick9.Name = "lblFolderClick9"
        Me.lblFolderClick9.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick9.TabIndex = 22
        Me.lblFolderClick9.Text = "9"
        Me.lblFolderClick9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick8
        '
        Me.lblFolderClick8.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick8.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick8.Location = New System.Drawing.Point(73, 28)
        Me.lblFolderClick8.Name = "lblFolderClick8"
        Me.lblFolderClick8.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick8.TabIndex = 21
        Me.lblFolderClick8.Text = "8"
        Me.lblFolderClick8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick7
        '
        Me.lblFolderClick7.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick7.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick7.Location = New System.Drawing.Point(31, 45)
        Me.lblFolderClick7.Name = "lblFolderClick7"
        Me.lblFolderClick7.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick7.TabIndex = 20
        Me.lblFolderClick7.Text = "7"
        Me.lblFolderClick7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick6
        '
        Me.lblFolderClick6.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick6.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick6.Location = New System.Drawing.Point(107, 51)
        Me.lblFolderClick6.Name = "lblFolderClick6"
        Me.lblFolderClick6.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick6.TabIndex = 19
        Me.lblFolderClick6.Text = "6"
        Me.lblFolderClick6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick5
        '
        Me.lblFolderClick5.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick5.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick5.Location = New System.Drawing.Point(64, 66)
        Me.lblFolderClick5.Name = "lblFolderClick5"
        Me.lblFolderClick5.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick5.TabIndex = 18
        Me.lblFolderClick5.Text = "5"
        Me.lblFolderClick5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick4
        '
        Me.lblFolderClick4.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick4.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick4.Location = New System.Drawing.Point(22, 83)
        Me.lblFolderClick4.Name = "lblFolderClick4"
        Me.lblFolderClick4.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick4.TabIndex = 17
        Me.lblFolderClick4.Text = "4"
        Me.lblFolderClick4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick3
        '
        Me.lblFolderClick3.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick3.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick3.Location = New System.Drawing.Point(94, 89)
        Me.lblFolderClick3.Name = "lblFolderClick3"
        Me.lblFolderClick3.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick3.TabIndex = 16
        Me.lblFolderClick3.Text = "3"
        Me.lblFolderClick3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick2
        '
        Me.lblFolderClick2.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick2.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick2.Location = New System.Drawing.Point(51, 105)
        Me.lblFolderClick2.Name = "lblFolderClick2"
        Me.lblFolderClick2.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick2.TabIndex = 15
        Me.lblFolderClick2.Text = "2"
        Me.lblFolderClick2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFolderClick1
        '
        Me.lblFolderClick1.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblFolderClick1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFolderClick1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderClick1.ForeColor = System.Drawing.Color.White
        Me.lblFolderClick1.Location = New System.Drawing.Point(9, 122)
        Me.lblFolderClick1.Name = "lblFolderClick1"
        Me.lblFolderClick1.Size = New System.Drawing.Size(28, 16)
        Me.lblFolderClick1.TabIndex = 14
        Me.lblFolderClick1.Text = "1"
        Me.lblFolderClick1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picCardBox
        '
        Me.picCardBox.Image = CType(resources.GetObject("picCardBox.Image"), System.Drawing.Image)
        Me.picCardBox.Location = New System.Drawing.Point(0, 0)
    End Sub

End Class
