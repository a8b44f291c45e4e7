Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'picCardBox
        '
        Me.picCardBox.Name = "picCardBox"
        Me.picCardBox.Size = New System.Drawing.Size(160, 209)
        Me.picCardBox.TabIndex = 13
        Me.picCardBox.TabStop = False
        '
        'pnlSpacing
        '
        Me.pnlSpacing.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSpacing.Location = New System.Drawing.Point(3, 297)
        Me.pnlSpacing.Name = "pnlSpacing"
        Me.pnlSpacing.Size = New System.Drawing.Size(157, 10)
        Me.pnlSpacing.TabIndex = 10
        '
        'tsQuickSearch
        '
        Me.tsQuickSearch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsQuickSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstxtQuickSearch, Me.tsbtnQuickSearch})
        Me.tsQuickSearch.Location = New System.Drawing.Point(3, 272)
        Me.tsQuickSearch.Name = "tsQuickSearch"
        Me.tsQuickSearch.Size = New System.Drawing.Size(157, 25)
        Me.tsQuickSearch.TabIndex = 4
        Me.tsQuickSearch.Text = "ToolStrip1"
        '
        'tstxtQuickSearch
        '
        Me.tstxtQuickSearch.ForeColor = System.Drawing.Color.Gray
        Me.tstxtQuickSearch.Name = "tstxtQuickSearch"
        Me.tstxtQuickSearch.Size = New System.Drawing.Size(125, 25)
        Me.tstxtQuickSearch.Text = "Enter Keyword..."
        '
        'tsbtnQuickSearch
        '
        Me.tsbtnQuickSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnQuickSearch.Image = CType(resources.GetObject("tsbtnQuickSearch.Image"), System.Drawing.Image)
        Me.tsbtnQuickSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnQuickSearch.Name = "tsbtnQuickSearch"
        Me.tsbtnQuickSearch.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnQuickSearch.Text = "ToolStripButton4"
        Me.tsbtnQuickSearch.ToolTipText = "Start Quick Search..."
        '
        'tsNavigation0
        '
        Me.tsNavigation0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNavigation0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscmbCards, Me.tsbtnGoTo})
        Me.tsNavigation0.Location = New System.Drawing.Point(3, 247)
        Me.tsNavigation0.Name = "tsNavigation0"
        Me.tsNavigation0.Size = New System.Drawing.Size(157, 25)
        Me.tsNavigation0.TabIndex = 3
        Me.tsNavigation0.Text = "ToolStrip1"
        '
        'tscmbCards
        '
        Me.tscmbCards.DropDownHeight = 600
        Me.tscmbCards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbCards.DropDownWidth = 800
        Me.tscmbCards.IntegralHeight = False
        Me.tscmbCards.Name = "tscmbCards"
        Me.tscmbCards.Size = New System.Drawing.Size(125, 25)
        '
        'tsbtnGoTo
        '
        Me.tsbtnGoTo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnGoTo.Image = CType(resources.GetObject("tsbtnGoTo.Image"), System.Drawing.Image)
        Me.tsbtnGoTo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnGoTo.Name = "tsbtnGoTo"
        Me.tsbtnGoTo.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnGoTo.Text = "ToolStripButton4"
        Me.tsbtnGoTo.ToolTipText = "Go to Card"
        '
        'tsFormatSub2
        '
        Me.tsFormatSub2.Enabled = False
        Me.tsFormatSub2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFormatSub2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscmbFont, Me.tscmbFontSize})
        Me.tsFormatSub2.Location = New System.Drawing.Point(3, 222)
        Me.tsFormatSub2.Name = "tsFormatSub2"
        Me.tsFormatSub2.Size = New System.Drawing.Size(157, 25)
        Me.tsFormatSub2.TabIndex = 7
        Me.tsFormatSub2.Text = "ToolStrip1"
        '
        'tscmbFont
        '
        Me.tscmbFont.AutoSize = False
        Me.tscmbFont.DropDownHeight = 200
        Me.tscmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbFont.DropDownWidth = 250
        Me.tscmbFont.IntegralHeight = False
        Me.tscmbFont.Name = "tscmbFont"
        Me.tscmbFont.Size = New System.Drawing.Size(110, 21)
        '
        'tscmbFontSize
        '
        Me.tscmbFontSize.AutoSize = False
        Me.tscmbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbFontSize.Name = "tscmbFontSize"
        Me.tscmbFontSize.Size = New System.Drawing.Size(40, 21)
        '
        'tsFormatSub
        '
        Me.tsFormatSub.Enabled = False
        Me.tsFormatSub.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFormatSub.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAlignLeft, Me.tsbtnAlignCenter, Me.tsbtnAlignRight, Me.ToolStripSeparator2, Me.tsbtnBullets, Me.tsbtnIndent, Me.tsbtnOutdent})
        Me.tsFormatSub.Location = New System.Drawing.Point(3, 197)
        Me.tsFormatSub.Name = "tsFormatSub"
        Me.tsFormatSub.Size = New System.Drawing.Size(157, 25)
        Me.tsFormatSub.TabIndex = 6
        Me.tsFormatSub.Text = "ToolStrip1"
        '
        'tsbtnAlignLeft
        '
        Me.tsbtnAlignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAlignLeft.Image = CType(resources.GetObject("tsbtnAlignLeft.Image"), System.Drawing.Image)
        Me.tsbtnAlignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAlignLeft.Name = "tsbtnAlignLeft"
        Me.tsbtnAlignLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAlignLeft.ToolTipText = "Left Alignment"
        '
        'tsbtnAlignCenter
        '
        Me.tsbtnAlignCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAlignCenter.Image = CType(resources.GetObject("tsbtnAlignCenter.Image"), System.Drawing.Image)
        Me.tsbtnAlignCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAlignCenter.Name = "tsbtnAlignCenter"
        Me.tsbtnAlignCenter.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAlignCenter.Text = "ToolStripButton4"
        Me.tsbtnAlignCenter.ToolTipText = "Center Alignment"
        '
        'tsbtnAlignRight
        '
        Me.tsbtnAlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAlignRight.Image = CType(resources.GetObject("tsbtnAlignRight.Image"), System.Drawing.Image)
        Me.tsbtnAlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAlignRight.Name = "tsbtnAlignRight"
        Me.tsbtnAlignRight.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnAlignRight.ToolTipText = "Right Alignment"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnBullets
        '
        Me.tsbtnBullets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnBullets.Image = CType(resources.GetObject("tsbtnBullets.Image"), System.Drawing.Image)
        Me.tsbtnBullets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnBullets.Name = "tsbtnBullets"
        Me.tsbtnBullets.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnBullets.ToolTipText = "Bullets"
        '
        'tsbtnIndent
        '
        Me.tsbtnIndent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnIndent.Image = CType(resources.GetObject("tsbtnIndent.Image"), System.Drawing.Image)
        Me.tsbtnIndent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnIndent.Name = "tsbtnIndent"
        Me.tsbtnIndent.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnIndent.Text = "ToolStripButton4"
        Me.tsbtnIndent.ToolTipText = "Indent"
        '
        'tsbtnOutdent
        '
        Me.tsbtnOutdent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnOutdent.Image = CType(resources.GetObject("tsbtnOutdent.Image"), System.Drawing.Image)
        Me.tsbtnOutdent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnOutdent.Name = "tsbtnOutdent"
        Me.tsbtnOutdent.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnOutdent.ToolTipText = "Ausrücken"
        '
        'tsFormatMain
        '
        Me.tsFormatMain.Enabled = False
        Me.tsFormatMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFormatMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnBold, Me.tsbtnItalics, Me.tsbtnUnderline, Me.tsbtnStrikThrough, Me.tsbtnFontColor})
        Me.tsFormatMain.Location = New System.Drawing.Point(3, 172)
        Me.tsFormatMain.Name = "tsFormatMain"
        Me.tsFormatMain.Size = New System.Drawing.Size(157, 25)
        Me.tsFormatMain.TabIndex = 5
        Me.tsFormatMain.Text = "ToolStrip1"
        '
        'tsbtnBold
        '
        Me.tsbtnBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnBold.Image = CType(resources.GetObject("tsbtnBold.Image"), System.Drawing.Image)
        Me.tsbtnBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnBold.Name = "tsbtnBold"
        Me.tsbtnBold.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnBold.ToolTipText = "Bold"
        '
        'tsbtnItalics
        '
        Me.tsbtnItalics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnItalics.Image = CType(resources.GetObject("tsbtnItalics.Image"), System.Drawing.Image)
        Me.tsbtnItalics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnItalics.Name = "tsbtnItalics"
        Me.tsbtnItalics.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnItalics.ToolTipText = "Italic"
        '
        'tsbtnUnderline
        '
        Me.tsbtnUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnUnderline.Image = CType(resources.GetObject("tsbtnUnderline.Image"), System.Drawing.Image)
        Me.tsbtnUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnUnderline.Name = "tsbtnUnderline"
        Me.tsbtnUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnUnderline.ToolTipText = "Underline"
        '
        'tsbtnStrikThrough
        '
        Me.tsbtnStrikThrough.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnStrikThrough.Image = CType(resources.GetObject("tsbtnStrikThrough.Image"), System.Drawing.Image)
        Me.tsbtnStrikThrough.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnStrikThrough.Name = "tsbtnStrikThrough"
        Me.tsbtnStrikThrough.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnStrikThrough.ToolTipText = "Strike Out"
        '
        'tsbtnFontColor
        '
        Me.tsbtnFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnFontColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnColorBlack, Me.tsbtnColorRed, Me.tsbtnColorGreen, Me.tsbtnColorBlue, Me.tsbtnColorYellow, Me.tsbtnColorMagenta, Me.tsbtnColorCustom})
        Me.tsbtnFontColor.Image = CType(resources.GetObject("tsbtnFontColor.Image"), System.Drawing.Image)
        Me.tsbtnFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFontColor.Name = "tsbtnFontColor"
        Me.tsbtnFontColor.Size = New System.Drawing.Size(29, 22)
        Me.tsbtnFontColor.ToolTipText = "Color"
        '
        'tsbtnColorBlack
        '
        Me.tsbtnColorBlack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorBlack.Image = CType(resources.GetObject("tsbtnColorBlack.Image"), System.Drawing.Image)
        Me.tsbtnColorBlack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorBlack.Name = "tsbtnColorBlack"
        Me.tsbtnColorBlack.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorBlack.Text = "Schwarz"
        '
        'tsbtnColorRed
        '
        Me.tsbtnColorRed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorRed.ForeColor = System.Drawing.Color.Red
        Me.tsbtnColorRed.Image = CType(resources.GetObject("tsbtnColorRed.Image"), System.Drawing.Image)
        Me.tsbtnColorRed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorRed.Name = "tsbtnColorRed"
        Me.tsbtnColorRed.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorRed.Text = "Rot"
        '
        'tsbtnColorGreen
        '
        Me.tsbtnColorGreen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorGreen.ForeColor = System.Drawing.Color.Green
        Me.tsbtnColorGreen.Image = CType(resources.GetObject("tsbtnColorGreen.Image"), System.Drawing.Image)
        Me.tsbtnColorGreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorGreen.Name = "tsbtnColorGreen"
        Me.tsbtnColorGreen.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorGreen.Text = "Grün"
        Me.tsbtnColorGreen.ToolTipText = "Grün"
        '
        'tsbtnColorBlue
        '
        Me.tsbtnColorBlue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorBlue.ForeColor = System.Drawing.Color.Blue
        Me.tsbtnColorBlue.Image = CType(resources.GetObject("tsbtnColorBlue.Image"), System.Drawing.Image)
        Me.tsbtnColorBlue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorBlue.Name = "tsbtnColorBlue"
        Me.tsbtnColorBlue.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorBlue.Text = "Blau"
        Me.tsbtnColorBlue.ToolTipText = "Blau"
        '
        'tsbtnColorYellow
        '
        Me.tsbtnColorYellow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorYellow.ForeColor = System.Drawing.Color.Yellow
        Me.tsbtnColorYellow.Image = CType(resources.GetObject("tsbtnColorYellow.Image"), System.Drawing.Image)
        Me.tsbtnColorYellow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorYellow.Name = "tsbtnColorYellow"
        Me.tsbtnColorYellow.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorYellow.Text = "Gelb"
        '
        'tsbtnColorMagenta
        '
        Me.tsbtnColorMagenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnColorMagenta.ForeColor = System.Drawing.Color.Magenta
        Me.tsbtnColorMagenta.Image = CType(resources.GetObject("tsbtnColorMagenta.Image"), System.Drawing.Image)
        Me.tsbtnColorMagenta.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbtnColorMagenta.Name = "tsbtnColorMagenta"
        Me.tsbtnColorMagenta.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorMagenta.Text = "Magenta"
        '
        'tsbtnColorCustom
        '
        Me.tsbtnColorCustom.Image = CType(resources.GetObject("tsbtnColorCustom.Image"), System.Drawing.Image)
        Me.tsbtnColorCustom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnColorCustom.Name = "tsbtnColorCustom"
        Me.tsbtnColorCustom.Size = New System.Drawing.Size(124, 22)
        Me.tsbtnColorCustom.Text = "Beliebig..."
        '
        'tsToolsMain3
        '
        Me.tsToolsMain3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsToolsMain3.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsToolsMain3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddPicture, Me.tsbtnAddAudio, Me.tsbtnAddTable, Me.tsbtnAddReference2})
        Me.tsToolsMain3.Location = New System.Drawing.Point(3, 133)
        Me.tsToolsMain3.Name = "tsToolsMain3"
        Me.tsToolsMain3.Size = New System.Drawing.Size(157, 39)
        Me.tsToolsMain3.TabIndex = 2
        Me.tsToolsMain3.Text = "ToolStrip1"
        '
        'tsbtnAddPicture
        '
        Me.tsbtnAddPicture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddPicture.Image = CType(resources.GetObject("tsbtnAddPicture.Image"), System.Drawing.Image)
        Me.tsbtnAddPicture.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddPicture.Name = "tsbtnAddPicture"
        Me.tsbtnAddPicture.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnAddPicture.Text = "Add an Image..."
        Me.tsbtnAddPicture.ToolTipText = "Add an Image..."
        '
        'tsbtnAddAudio
        '
        Me.tsbtnAddAudio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddAudio.Image = CType(resources.GetObject("tsbtnAddAudio.Image"), System.Drawing.Image)
        Me.tsbtnAddAudio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddAudio.Name = "tsbtnAddAudio"
        Me.tsbtnAddAudio.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnAddAudio.Text = "Add an Audio File..."
        Me.tsbtnAddAudio.ToolTipText = "Add an Audio File..."
        '
        'tsbtnAddTable
        '
        Me.tsbtnAddTable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddTable.Image = CType(resources.GetObject("tsbtnAddTable.Image"), System.Drawing.Image)
        Me.tsbtnAddTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddTable.Name = "tsbtnAddTable"
        Me.tsbtnAddTable.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnAddTable.Text = "Add a Table..."
        '
        'tsbtnAddReference2
        '
        Me.tsbtnAddReference2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddReference2.Image = CType(resources.GetObject("tsbtnAddReference2.Image"), System.Drawing.Image)
        Me.tsbtnAddReference2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddReference2.Name = "tsbtnAddReference2"
        Me.tsbtnAddReference2.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnAddReference2.Text = "Symbol"
        Me.tsbtnAddReference2.ToolTipText = "Add Reference..."
        '
        'tsToolsMain4
        '
        Me.tsToolsMain4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsToolsMain4.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsToolsMain4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnDropIntoFirstFolder, Me.tsbtnDropIntoNextFolder, Me.tsbtnNextDueCard})
        Me.tsToolsMain4.Location = New System.Drawing.Point(3, 94)
        Me.tsToolsMain4.Name = "tsToolsMain4"
        Me.tsToolsMain4.Size = New System.Drawing.Size(157, 39)
        Me.tsToolsMain4.TabIndex = 9
        Me.tsToolsMain4.Text = "ToolStrip1"
        '
        'tsbtnDropIntoFirstFolder
        '
        Me.tsbtnDropIntoFirstFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDropIntoFirstFolder.Image = CType(resources.GetObject("tsbtnDropIntoFirstFolder.Image"), System.Drawing.Image)
        Me.tsbtnDropIntoFirstFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDropIntoFirstFolder.Name = "tsbtnDropIntoFirstFolder"
        Me.tsbtnDropIntoFirstFolder.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnDropIntoFirstFolder.Text = "ToolStripButton4"
        Me.tsbtnDropIntoFirstFolder.ToolTipText = "Drop Into First Folder"
        '
        'tsbtnDropIntoNextFolder
        '
        Me.tsbtnDropIntoNextFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDropIntoNextFolder.Image = CType(resources.GetObject("tsbtnDropIntoNextFolder.Image"), System.Drawing.Image)
        Me.tsbtnDropIntoNextFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDropIntoNextFolder.Name = "tsbtnDropIntoNextFolder"
        Me.tsbtnDropIntoNextFolder.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnDropIntoNextFolder.Text = "ToolStripButton4"
        Me.tsbtnDropIntoNextFolder.ToolTipText = "Drop Into Next Folder"
        '
        'tsbtnNextDueCard
        '
        Me.tsbtnNextDueCard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNextDueCard.Image = CType(resources.GetObject("tsbtnNextDueCard.Image"), System.Drawing.Image)
        Me.tsbtnNextDueCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNextDueCard.Name = "tsbtnNextDueCard"
        Me.tsbtnNextDueCard.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnNextDueCard.Text = "ToolStripButton4"
        Me.tsbtnNextDueCard.ToolTipText = "Go to Next Due Card (CTRL + F11)"
        '
        'tsToolsMain2
        '
        Me.tsToolsMain2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsToolsMain2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsToolsMain2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddCard, Me.tsbtnDeleteCard, Me.tsbtnManager, Me.tsbtnSpecialChars})
        Me.tsToolsMain2.Location = New System.Drawing.Point(3, 55)
        Me.tsToolsMain2.Name = "tsToolsMain2"
        Me.tsToolsMain2.Size = New System.Drawing.Size(157, 39)
        Me.tsToolsMain2.TabIndex = 1
        Me.tsToolsMain2.Text = "ToolStrip1"
        '
        'tsbtnAddCard
        '
        Me.tsbtnAddCard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnAddCard.Image = CType(resources.GetObject("tsbtnAddCard.Image"), System.Drawing.Image)
        Me.tsbtnAddCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAddCard.Name = "tsbtnAddCard"
        Me.tsbtnAddCard.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnAddCard.Text = "ToolStripButton4"
        Me.tsbtnAddCard.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbtnAddCard.ToolTipText = "Add New Card (INS)"
        '
        'tsbtnDeleteCard
        '
        Me.tsbtnDeleteCard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDeleteCard.Image = CType(resources.GetObject("tsbtnDeleteCard.Image"), System.Drawing.Image)
        Me.tsbtnDeleteCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDeleteCard.Name = "tsbtnDeleteCard"
        Me.tsbtnDeleteCard.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnDeleteCard.Text = "ToolStripButton4"
        Me.tsbtnDeleteCard.ToolTipText = "Delete Card (CTRL + DEL)"
        '
        'tsbtnManager
        '
        Me.tsbtnManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnManager.Image = CType(resources.GetObject("tsbtnManager.Image"), System.Drawing.Image)
        Me.tsbtnManager.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnManager.Name = "tsbtnManager"
        Me.tsbtnManager.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnManager.Text = "ToolStripButton4"
        Me.tsbtnManager.ToolTipText = "Card Manager (CTRL + M)"
        '
        'tsbtnSpecialChars
        '
        Me.tsbtnSpecialChars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSpecialChars.Image = CType(resources.GetObject("tsbtnSpecialChars.Image"), System.Drawing.Image)
        Me.tsbtnSpecialChars.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSpecialChars.Name = "tsbtnSpecialChars"
        Me.tsbtnSpecialChars.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnSpecialChars.Text = "ToolStripButton4"
        Me.tsbtnSpecialChars.ToolTipText = "Insert Special Character..."
        '
        'tsNavigation1
        '
        Me.tsNavigation1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNavigation1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsNavigation1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnNavLast, Me.tsbtnNavNext, Me.tsbtnNavTurn, Me.tsbtnSearchDocuments})
        Me.tsNavigation1.Location = New System.Drawing.Point(3, 16)
        Me.tsNavigation1.Name = "tsNavigation1"
        Me.tsNavigation1.Size = New System.Drawing.Size(157, 39)
        Me.tsNavigation1.TabIndex = 0
        Me.tsNavigation1.Text = "ToolStrip1"
        '
        'tsbtnNavLast
        '
        Me.tsbtnNavLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNavLast.Image = CType(resources.GetObject("tsbtnNavLast.Image"), System.Drawing.Image)
        Me.tsbtnNavLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNavLast.Name = "tsbtnNavLast"
        Me.tsbtnNavLast.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnNavLast.Text = "ToolStripButton4"
        Me.tsbtnNavLast.ToolTipText = "Previous Card (F10)"
        '
        'tsbtnNavNext
        '
        Me.tsbtnNavNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNavNext.Image = CType(resources.GetObject("tsbtnNavNext.Image"), System.Drawing.Image)
        Me.tsbtnNavNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNavNext.Name = "tsbtnNavNext"
        Me.tsbtnNavNext.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnNavNext.Text = "ToolStripButton4"
        Me.tsbtnNavNext.ToolTipText = "Next Card (F11)"
        '
        'tsbtnNavTurn
        '
        Me.tsbtnNavTurn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnNavTurn.Image = CType(resources.GetObject("tsbtnNavTurn.Image"), System.Drawing.Image)
        Me.tsbtnNavTurn.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbtnNavTurn.Name = "tsbtnNavTurn"
        Me.tsbtnNavTurn.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnNavTurn.Text = "ToolStripButton4"
        Me.tsbtnNavTurn.ToolTipText = "Flip Card (F12)"
        '
        'tsbtnSearchDocuments
        '
        Me.tsbtnSearchDocuments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSearchDocuments.Image = CType(resources.GetObject("tsbtnSearchDocuments.Image"), System.Drawing.Image)
        Me.tsbtnSearchDocuments.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSearchDocuments.Name = "tsbtnSearchDocuments"
        Me.tsbtnSearchDocuments.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnSearchDocuments.Text = "ToolStripButton4"
        Me.tsbtnSearchDocuments.ToolTipText = "Find... (CTRL + F)"
        '
        'tcFileTabs
        '
        Me.tcFileTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcFileTabs.Controls.Add(Me.TabPage3)
        Me.tcFileTabs.Location = New System.Drawing.Point(3, 3)
        Me.tcFileTabs.Name = "tcFileTabs"
        Me.tcFileTabs.SelectedIndex = 0
        Me.tcFileTabs.Size = New System.Drawing.Size(917, 22)
        Me.tcFileTabs.TabIndex = 2
        Me.tcFileTabs.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(909, 0)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblFileLoad
        '
        Me.lblFileLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFileLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblFileLoad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileLoad.ImageKey = "OpenFolder.bmp"
        Me.lblFileLoad.ImageList = Me.imglstMenus
        Me.lblFileLoad.Location = New System.Drawing.Point(15, 15)
        Me.lblFileLoad.Name = "lblFileLoad"
        Me.lblFileLoad.Size = New System.Drawing.Size(730, 20)
        Me.lblFileLoad.TabIndex = 5
        Me.lblFileLoad.Text = "     Click here or select ""Open"" from the ""File"" menu to load a flashcard file."
        Me.lblFileLoad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileLoad.Visible = False
        '
        'pnlStudy
        '
        Me.pnlStudy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStudy.Location = New System.Drawing.Point(38, 49)
        Me.pnlStudy.Name = "pnlStudy"
        Me.pnlStudy.Size = New System.Drawing.Size(923, 633)
        Me.pnlStudy.TabIndex = 7
        Me.pnlStudy.Visible = False
        '
        'pnlWelcome
        '
        Me.pnlWelcome.AutoScroll = True
        Me.pnlWelcome.AutoScrollMargin = New System.Drawing.Size(20, 20)
        Me.pnlWelcome.BackColor = System.Drawing.Color.White
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeDownloads)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeProVersion)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeHelp)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeNews)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeTasks)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeStudy)
        Me.pnlWelcome.Controls.Add(Me.pnlWelcomeEditor)
        Me.pnlWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWelcome.Location = New System.Drawing.Point(38, 49)
        Me.pnlWelcome.Name = "pnlWelcome"
        Me.pnlWelcome.Size = New System.Drawing.Size(923, 633)
        Me.pnlWelcome.TabIndex = 8
        Me.pnlWelcome.Visible = False
        '
        'pnlWelcomeDownloads
        '
        Me.pnlWelcomeDownloads.BackgroundImage = CType(resources.GetObject("pnlWelcomeDownloads.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeDownloads.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeDownloads.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblDownloadsGotoOnlineArchive)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblDownloadsGotoDownloads)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblSubHeading7)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblRecentDownload4)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblRecentDownload3)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblRecentDownload2)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblRecentDownload1)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblSubHeading6)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblRecentDownload0)
        Me.pnlWelcomeDownloads.Controls.Add(Me.lblCaptionRecentDownloads)
        Me.pnlWelcomeDownloads.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeDownloads.Location = New System.Drawing.Point(712, 4)
        Me.pnlWelcomeDownloads.Name = "pnlWelcomeDownloads"
        Me.pnlWelcomeDownloads.Size = New System.Drawing.Size(230, 263)
        Me.pnlWelcomeDownloads.TabIndex = 6
        '
        'lblDownloadsGotoOnlineArchive
        '
        Me.lblDownloadsGotoOnlineArchive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDownloadsGotoOnlineArchive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblDownloadsGotoOnlineArchive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDownloadsGotoOnlineArchive.ImageIndex = 7
        Me.lblDownloadsGotoOnlineArchive.ImageList = Me.imglstMenus
        Me.lblDownloadsGotoOnlineArchive.Location = New System.Drawing.Point(8, 230)
        Me.lblDownloadsGotoOnlineArchive.Name = "lblDownloadsGotoOnlineArchive"
        Me.lblDownloadsGotoOnlineArchive.Size = New System.Drawing.Size(205, 15)
        Me.lblDownloadsGotoOnlineArchive.TabIndex = 13
        Me.lblDownloadsGotoOnlineArchive.Text = "       Go to Online Archive"
        Me.lblDownloadsGotoOnlineArchive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDownloadsGotoDownloads
        '
        Me.lblDownloadsGotoDownloads.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDownloadsGotoDownloads.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblDownloadsGotoDownloads.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDownloadsGotoDownloads.ImageIndex = 7
        Me.lblDownloadsGotoDownloads.ImageList = Me.imglstMenus
        Me.lblDownloadsGotoDownloads.Location = New System.Drawing.Point(8, 209)
        Me.lblDownloadsGotoDownloads.Name = "lblDownloadsGotoDownloads"
        Me.lblDownloadsGotoDownloads.Size = New System.Drawing.Size(205, 15)
        Me.lblDownloadsGotoDownloads.TabIndex = 12
        Me.lblDownloadsGotoDownloads.Text = "       Go to Downloads"
        Me.lblDownloadsGotoDownloads.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubHeading7
        '
        Me.lblSubHeading7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading7.Image = CType(resources.GetObject("lblSubHeading7.Image"), System.Drawing.Image)
        Me.lblSubHeading7.Location = New System.Drawing.Point(8, 182)
        Me.lblSubHeading7.Name = "lblSubHeading7"
        Me.lblSubHeading7.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading7.TabIndex = 11
        Me.lblSubHeading7.Text = "Common Tasks"
        '
        'lblRecentDownload4
        '
        Me.lblRecentDownload4.AutoEllipsis = True
        Me.lblRecentDownload4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecentDownload4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblRecentDownload4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecentDownload4.ImageIndex = 7
        Me.lblRecentDownload4.ImageList = Me.imglstMenus
        Me.lblRecentDownload4.Location = New System.Drawing.Point(8, 156)
        Me.lblRecentDownload4.Name = "lblRecentDownload4"
        Me.lblRecentDownload4.Size = New System.Drawing.Size(205, 15)
        Me.lblRecentDownload4.TabIndex = 10
        Me.lblRecentDownload4.Text = "       File0"
        Me.lblRecentDownload4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecentDownload3
        '
        Me.lblRecentDownload3.AutoEllipsis = True
        Me.lblRecentDownload3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecentDownload3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblRecentDownload3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecentDownload3.ImageIndex = 7
        Me.lblRecentDownload3.ImageList = Me.imglstMenus
        Me.lblRecentDownload3.Location = New System.Drawing.Point(8, 134)
        Me.lblRecentDownload3.Name = "lblRecentDownload3"
        Me.lblRecentDownload3.Size = New System.Drawing.Size(205, 15)
        Me.lblRecentDownload3.TabIndex = 9
        Me.lblRecentDownload3.Text = "       File0"
        Me.lblRecentDownload3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecentDownload2
        '
        Me.lblRecentDownload2.AutoEllipsis = True
        Me.lblRecentDownload2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecentDownload2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblRecentDownload2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecentDownload2.ImageIndex = 7
        Me.lblRecentDownload2.ImageList = Me.imglstMenus
        Me.lblRecentDownload2.Location = New System.Drawing.Point(8, 112)
        Me.lblRecentDownload2.Name = "lblRecentDownload2"
        Me.lblRecentDownload2.Size = New System.Drawing.Size(205, 15)
        Me.lblRecentDownload2.TabIndex = 8
        Me.lblRecentDownload2.Text = "       File0"
        Me.lblRecentDownload2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecentDownload1
        '
        Me.lblRecentDownload1.AutoEllipsis = True
        Me.lblRecentDownload1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecentDownload1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblRecentDownload1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecentDownload1.ImageIndex = 7
        Me.lblRecentDownload1.ImageList = Me.imglstMenus
        Me.lblRecentDownload1.Location = New System.Drawing.Point(8, 92)
        Me.lblRecentDownload1.Name = "lblRecentDownload1"
        Me.lblRecentDownload1.Size = New System.Drawing.Size(205, 15)
        Me.lblRecentDownload1.TabIndex = 7
        Me.lblRecentDownload1.Text = "       File0"
        Me.lblRecentDownload1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubHeading6
        '
        Me.lblSubHeading6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading6.Image = CType(resources.GetObject("lblSubHeading6.Image"), System.Drawing.Image)
        Me.lblSubHeading6.Location = New System.Drawing.Point(3, 48)
        Me.lblSubHeading6.Name = "lblSubHeading6"
        Me.lblSubHeading6.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading6.TabIndex = 6
        Me.lblSubHeading6.Text = "Recent Downloads"
        '
        'lblRecentDownload0
        '
        Me.lblRecentDownload0.AutoEllipsis = True
        Me.lblRecentDownload0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecentDownload0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblRecentDownload0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecentDownload0.ImageIndex = 7
        Me.lblRecentDownload0.ImageList = Me.imglstMenus
        Me.lblRecentDownload0.Location = New System.Drawing.Point(8, 72)
        Me.lblRecentDownload0.Name = "lblRecentDownload0"
        Me.lblRecentDownload0.Size = New System.Drawing.Size(205, 15)
        Me.lblRecentDownload0.TabIndex = 3
        Me.lblRecentDownload0.Text = "       File0"
        Me.lblRecentDownload0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionRecentDownloads
        '
        Me.lblCaptionRecentDownloads.AutoSize = True
        Me.lblCaptionRecentDownloads.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionRecentDownloads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionRecentDownloads.ForeColor = System.Drawing.Color.White
        Me.lblCaptionRecentDownloads.Location = New System.Drawing.Point(41, 5)
        Me.lblCaptionRecentDownloads.Name = "lblCaptionRecentDownloads"
        Me.lblCaptionRecentDownloads.Size = New System.Drawing.Size(69, 13)
        Me.lblCaptionRecentDownloads.TabIndex = 0
        Me.lblCaptionRecentDownloads.Text = "Downloads"
        '
        'pnlWelcomeProVersion
        '
        Me.pnlWelcomeProVersion.BackgroundImage = CType(resources.GetObject("pnlWelcomeProVersion.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeProVersion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeProVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblProStartTrial)
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblProEnterLicenseKey)
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblProOrderOnline)
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblProFAQ)
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblProWhy)
        Me.pnlWelcomeProVersion.Controls.Add(Me.lblCaptionProVersion)
        Me.pnlWelcomeProVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeProVersion.Location = New System.Drawing.Point(712, 423)
        Me.pnlWelcomeProVersion.Name = "pnlWelcomeProVersion"
        Me.pnlWelcomeProVersion.Size = New System.Drawing.Size(230, 189)
        Me.pnlWelcomeProVersion.TabIndex = 5
        '
        'lblProStartTrial
        '
        Me.lblProStartTrial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProStartTrial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProStartTrial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProStartTrial.ImageIndex = 15
        Me.lblProStartTrial.ImageList = Me.imglstMenus
        Me.lblProStartTrial.Location = New System.Drawing.Point(8, 137)
        Me.lblProStartTrial.Name = "lblProStartTrial"
        Me.lblProStartTrial.Size = New System.Drawing.Size(205, 15)
        Me.lblProStartTrial.TabIndex = 12
        Me.lblProStartTrial.Text = "      Start 21-Day Trial Period"
        Me.lblProStartTrial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProEnterLicenseKey
        '
        Me.lblProEnterLicenseKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProEnterLicenseKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProEnterLicenseKey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProEnterLicenseKey.ImageKey = "keys.bmp"
        Me.lblProEnterLicenseKey.ImageList = Me.imglstMenus
        Me.lblProEnterLicenseKey.Location = New System.Drawing.Point(8, 115)
        Me.lblProEnterLicenseKey.Name = "lblProEnterLicenseKey"
        Me.lblProEnterLicenseKey.Size = New System.Drawing.Size(205, 15)
        Me.lblProEnterLicenseKey.TabIndex = 11
        Me.lblProEnterLicenseKey.Text = "       Enter License Key..."
        Me.lblProEnterLicenseKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProOrderOnline
        '
        Me.lblProOrderOnline.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProOrderOnline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProOrderOnline.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProOrderOnline.ImageIndex = 7
        Me.lblProOrderOnline.ImageList = Me.imglstMenus
        Me.lblProOrderOnline.Location = New System.Drawing.Point(8, 90)
        Me.lblProOrderOnline.Name = "lblProOrderOnline"
        Me.lblProOrderOnline.Size = New System.Drawing.Size(205, 15)
        Me.lblProOrderOnline.TabIndex = 3
        Me.lblProOrderOnline.Text = "       Order Pro Version Online"
        Me.lblProOrderOnline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProFAQ
        '
        Me.lblProFAQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProFAQ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProFAQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProFAQ.ImageIndex = 13
        Me.lblProFAQ.ImageList = Me.imglstMenus
        Me.lblProFAQ.Location = New System.Drawing.Point(8, 68)
        Me.lblProFAQ.Name = "lblProFAQ"
        Me.lblProFAQ.Size = New System.Drawing.Size(205, 15)
        Me.lblProFAQ.TabIndex = 2
        Me.lblProFAQ.Text = "       Frequently Asked Questions"
        Me.lblProFAQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProWhy
        '
        Me.lblProWhy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProWhy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblProWhy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProWhy.ImageIndex = 13
        Me.lblProWhy.ImageList = Me.imglstMenus
        Me.lblProWhy.Location = New System.Drawing.Point(8, 46)
        Me.lblProWhy.Name = "lblProWhy"
        Me.lblProWhy.Size = New System.Drawing.Size(205, 15)
        Me.lblProWhy.TabIndex = 1
        Me.lblProWhy.Text = "       Why Go Pro?"
        Me.lblProWhy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionProVersion
        '
        Me.lblCaptionProVersion.AutoSize = True
        Me.lblCaptionProVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionProVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionProVersion.ForeColor = System.Drawing.Color.White
        Me.lblCaptionProVersion.Location = New System.Drawing.Point(41, 5)
        Me.lblCaptionProVersion.Name = "lblCaptionProVersion"
        Me.lblCaptionProVersion.Size = New System.Drawing.Size(122, 13)
        Me.lblCaptionProVersion.TabIndex = 0
        Me.lblCaptionProVersion.Text = "Professional Version"
        '
        'pnlWelcomeHelp
        '
        Me.pnlWelcomeHelp.BackgroundImage = CType(resources.GetObject("pnlWelcomeHelp.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeHelp.Controls.Add(Me.lblHelpGotoWebSite)
        Me.pnlWelcomeHelp.Controls.Add(Me.lblHelpFAQ)
        Me.pnlWelcomeHelp.Controls.Add(Me.lblHelpGetStarted)
        Me.pnlWelcomeHelp.Controls.Add(Me.Label14)
        Me.pnlWelcomeHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeHelp.Location = New System.Drawing.Point(712, 273)
        Me.pnlWelcomeHelp.Name = "pnlWelcomeHelp"
        Me.pnlWelcomeHelp.Size = New System.Drawing.Size(230, 144)
        Me.pnlWelcomeHelp.TabIndex = 4
        '
        'lblHelpGotoWebSite
        '
        Me.lblHelpGotoWebSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelpGotoWebSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblHelpGotoWebSite.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpGotoWebSite.ImageIndex = 7
        Me.lblHelpGotoWebSite.ImageList = Me.imglstMenus
        Me.lblHelpGotoWebSite.Location = New System.Drawing.Point(8, 92)
        Me.lblHelpGotoWebSite.Name = "lblHelpGotoWebSite"
        Me.lblHelpGotoWebSite.Size = New System.Drawing.Size(205, 15)
        Me.lblHelpGotoWebSite.TabIndex = 11
        Me.lblHelpGotoWebSite.Text = "       Go to BelvaZa Website"
        Me.lblHelpGotoWebSite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelpFAQ
        '
        Me.lblHelpFAQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelpFAQ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblHelpFAQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpFAQ.ImageIndex = 13
        Me.lblHelpFAQ.ImageList = Me.imglstMenus
        Me.lblHelpFAQ.Location = New System.Drawing.Point(8, 68)
        Me.lblHelpFAQ.Name = "lblHelpFAQ"
        Me.lblHelpFAQ.Size = New System.Drawing.Size(205, 15)
        Me.lblHelpFAQ.TabIndex = 2
        Me.lblHelpFAQ.Text = "       Frequently Asked Questions"
        Me.lblHelpFAQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelpGetStarted
        '
        Me.lblHelpGetStarted.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelpGetStarted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblHelpGetStarted.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpGetStarted.ImageIndex = 13
        Me.lblHelpGetStarted.ImageList = Me.imglstMenus
        Me.lblHelpGetStarted.Location = New System.Drawing.Point(8, 46)
        Me.lblHelpGetStarted.Name = "lblHelpGetStarted"
        Me.lblHelpGetStarted.Size = New System.Drawing.Size(205, 15)
        Me.lblHelpGetStarted.TabIndex = 1
        Me.lblHelpGetStarted.Text = "       How to Get Started"
        Me.lblHelpGetStarted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(41, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Help"
        '
        'pnlWelcomeNews
        '
        Me.pnlWelcomeNews.BackgroundImage = CType(resources.GetObject("pnlWelcomeNews.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeNews.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeNews.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeNews.Controls.Add(Me.lblWebBrowserOffline)
        Me.pnlWelcomeNews.Controls.Add(Me.webbrowsernews)
        Me.pnlWelcomeNews.Controls.Add(Me.Label7)
        Me.pnlWelcomeNews.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeNews.Location = New System.Drawing.Point(240, 324)
        Me.pnlWelcomeNews.Name = "pnlWelcomeNews"
        Me.pnlWelcomeNews.Size = New System.Drawing.Size(466, 288)
        Me.pnlWelcomeNews.TabIndex = 3
        '
        'lblWebBrowserOffline
        '
        Me.lblWebBrowserOffline.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWebBrowserOffline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebBrowserOffline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblWebBrowserOffline.Location = New System.Drawing.Point(8, 47)
        Me.lblWebBrowserOffline.Name = "lblWebBrowserOffline"
        Me.lblWebBrowserOffline.Size = New System.Drawing.Size(449, 39)
        Me.lblWebBrowserOffline.TabIndex = 2
        Me.lblWebBrowserOffline.Text = "Cannot connect to the internet. Check your internet connection and click here."
        Me.lblWebBrowserOffline.Visible = False
        '
        'webbrowsernews
        '
        Me.webbrowsernews.AllowWebBrowserDrop = False
        Me.webbrowsernews.IsWebBrowserContextMenuEnabled = False
        Me.webbrowsernews.Location = New System.Drawing.Point(3, 42)
        Me.webbrowsernews.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webbrowsernews.Name = "webbrowsernews"
        Me.webbrowsernews.Size = New System.Drawing.Size(458, 241)
        Me.webbrowsernews.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(41, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "BelvaZa News"
        '
        'pnlWelcomeTasks
        '
        Me.pnlWelcomeTasks.BackgroundImage = CType(resources.GetObject("pnlWelcomeTasks.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeTasks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeTasks.Controls.Add(Me.lblTasksEditSettings)
        Me.pnlWelcomeTasks.Controls.Add(Me.lblSubHeading5)
        Me.pnlWelcomeTasks.Controls.Add(Me.lvWelcomeTasks)
        Me.pnlWelcomeTasks.Controls.Add(Me.lblSubHeading4)
        Me.pnlWelcomeTasks.Controls.Add(Me.lblTasksGotoTasks)
        Me.pnlWelcomeTasks.Controls.Add(Me.lblTasksNew)
        Me.pnlWelcomeTasks.Controls.Add(Me.lblCaptionTasks)
        Me.pnlWelcomeTasks.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeTasks.Location = New System.Drawing.Point(240, 4)
        Me.pnlWelcomeTasks.Name = "pnlWelcomeTasks"
        Me.pnlWelcomeTasks.Size = New System.Drawing.Size(466, 311)
        Me.pnlWelcomeTasks.TabIndex = 2
        '
        'lblTasksEditSettings
        '
        Me.lblTasksEditSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTasksEditSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblTasksEditSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTasksEditSettings.ImageIndex = 12
        Me.lblTasksEditSettings.ImageList = Me.imglstMenus
    End Sub

End Class
