<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManager
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManager))
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.lvCardsSource = New System.Windows.Forms.ListView()
        Me.colHeaderIndex = New System.Windows.Forms.ColumnHeader()
        Me.colHeaderTitle = New System.Windows.Forms.ColumnHeader()
        Me.colHeaderCategory = New System.Windows.Forms.ColumnHeader()
        Me.colHeaderTags = New System.Windows.Forms.ColumnHeader()
        Me.tsToolsSource = New System.Windows.Forms.ToolStrip()
        Me.tslblLabelSource = New System.Windows.Forms.ToolStripLabel()
        Me.tscmbSourceFiles = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblCatFilterSource = New System.Windows.Forms.ToolStripLabel()
        Me.tscmbCatFilter = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbtnCopyDown = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.lvCardsTarget = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.tsToolsTarget = New System.Windows.Forms.ToolStrip()
        Me.tslblLabelTarget = New System.Windows.Forms.ToolStripLabel()
        Me.tscmbTargetFiles = New System.Windows.Forms.ToolStripComboBox()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.tsToolsSource.SuspendLayout()
        Me.tsToolsTarget.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.lvCardsSource)
        Me.SplitContainer.Panel1.Controls.Add(Me.tsToolsSource)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.lvCardsTarget)
        Me.SplitContainer.Panel2.Controls.Add(Me.tsToolsTarget)
        Me.SplitContainer.Size = New System.Drawing.Size(744, 422)
        Me.SplitContainer.SplitterDistance = 224
        Me.SplitContainer.TabIndex = 0
        '
        'lvCardsSource
        '
        Me.lvCardsSource.AllowDrop = True
        Me.lvCardsSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvCardsSource.CheckBoxes = True
        Me.lvCardsSource.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHeaderIndex, Me.colHeaderTitle, Me.colHeaderCategory, Me.colHeaderTags})
        Me.lvCardsSource.FullRowSelect = True
        Me.lvCardsSource.HideSelection = False
        Me.lvCardsSource.Location = New System.Drawing.Point(3, 25)
        Me.lvCardsSource.Name = "lvCardsSource"
        Me.lvCardsSource.Size = New System.Drawing.Size(738, 196)
        Me.lvCardsSource.TabIndex = 1
        Me.lvCardsSource.UseCompatibleStateImageBehavior = False
        Me.lvCardsSource.View = System.Windows.Forms.View.Details
        '
        'colHeaderIndex
        '
        Me.colHeaderIndex.Text = "Index"
        Me.colHeaderIndex.Width = 75
        '
        'colHeaderTitle
        '
        Me.colHeaderTitle.Text = "Title"
        Me.colHeaderTitle.Width = 275
        '
        'colHeaderCategory
        '
        Me.colHeaderCategory.Text = "Category"
        Me.colHeaderCategory.Width = 160
        '
        'colHeaderTags
        '
        Me.colHeaderTags.Text = "Tags"
        Me.colHeaderTags.Width = 200
        '
        'tsToolsSource
        '
        Me.tsToolsSource.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblLabelSource, Me.tscmbSourceFiles, Me.tslblCatFilterSource, Me.tscmbCatFilter, Me.tsbtnCopyDown, Me.tsbtnDelete, Me.tsbtnSelectAll, Me.tsbtnSelectNone})
        Me.tsToolsSource.Location = New System.Drawing.Point(0, 0)
        Me.tsToolsSource.Name = "tsToolsSource"
        Me.tsToolsSource.Size = New System.Drawing.Size(744, 25)
        Me.tsToolsSource.TabIndex = 0
        Me.tsToolsSource.Text = "ToolStrip1"
        '
        'tslblLabelSource
        '
        Me.tslblLabelSource.Name = "tslblLabelSource"
        Me.tslblLabelSource.Size = New System.Drawing.Size(27, 22)
        Me.tslblLabelSource.Text = "File:"
        '
        'tscmbSourceFiles
        '
        Me.tscmbSourceFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbSourceFiles.Name = "tscmbSourceFiles"
        Me.tscmbSourceFiles.Size = New System.Drawing.Size(200, 25)
        '
        'tslblCatFilterSource
        '
        Me.tslblCatFilterSource.Name = "tslblCatFilterSource"
        Me.tslblCatFilterSource.Size = New System.Drawing.Size(83, 22)
        Me.tslblCatFilterSource.Text = "Category Filter:"
        '
        'tscmbCatFilter
        '
        Me.tscmbCatFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbCatFilter.Name = "tscmbCatFilter"
        Me.tscmbCatFilter.Size = New System.Drawing.Size(200, 25)
        Me.tscmbCatFilter.Sorted = True
        '
        'tsbtnCopyDown
        '
        Me.tsbtnCopyDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCopyDown.Image = CType(resources.GetObject("tsbtnCopyDown.Image"), System.Drawing.Image)
        Me.tsbtnCopyDown.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbtnCopyDown.Name = "tsbtnCopyDown"
        Me.tsbtnCopyDown.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnCopyDown.Text = "ToolStripButton1"
        Me.tsbtnCopyDown.ToolTipText = "Copy Selected Cards"
        '
        'tsbtnDelete
        '
        Me.tsbtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDelete.Image = CType(resources.GetObject("tsbtnDelete.Image"), System.Drawing.Image)
        Me.tsbtnDelete.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.tsbtnDelete.Name = "tsbtnDelete"
        Me.tsbtnDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnDelete.Text = "ToolStripButton1"
        Me.tsbtnDelete.ToolTipText = "Delete Selected Cards"
        '
        'tsbtnSelectAll
        '
        Me.tsbtnSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSelectAll.Image = CType(resources.GetObject("tsbtnSelectAll.Image"), System.Drawing.Image)
        Me.tsbtnSelectAll.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbtnSelectAll.Name = "tsbtnSelectAll"
        Me.tsbtnSelectAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSelectAll.Text = "ToolStripButton1"
        Me.tsbtnSelectAll.ToolTipText = "Select All Cards"
        '
        'tsbtnSelectNone
        '
        Me.tsbtnSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSelectNone.Image = CType(resources.GetObject("tsbtnSelectNone.Image"), System.Drawing.Image)
        Me.tsbtnSelectNone.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tsbtnSelectNone.Name = "tsbtnSelectNone"
        Me.tsbtnSelectNone.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSelectNone.Text = "ToolStripButton1"
        Me.tsbtnSelectNone.ToolTipText = "Deselect All Cards"
        '
        'lvCardsTarget
        '
        Me.lvCardsTarget.AllowDrop = True
        Me.lvCardsTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvCardsTarget.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvCardsTarget.FullRowSelect = True
        Me.lvCardsTarget.HideSelection = False
        Me.lvCardsTarget.Location = New System.Drawing.Point(3, 28)
        Me.lvCardsTarget.Name = "lvCardsTarget"
        Me.lvCardsTarget.Size = New System.Drawing.Size(738, 163)
        Me.lvCardsTarget.TabIndex = 2
        Me.lvCardsTarget.UseCompatibleStateImageBehavior = False
        Me.lvCardsTarget.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Index"
        Me.ColumnHeader1.Width = 75
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Title"
        Me.ColumnHeader2.Width = 275
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Category"
        Me.ColumnHeader3.Width = 160
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Tags"
        Me.ColumnHeader4.Width = 200
        '
        'tsToolsTarget
        '
        Me.tsToolsTarget.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblLabelTarget, Me.tscmbTargetFiles})
        Me.tsToolsTarget.Location = New System.Drawing.Point(0, 0)
        Me.tsToolsTarget.Name = "tsToolsTarget"
        Me.tsToolsTarget.Size = New System.Drawing.Size(744, 25)
        Me.tsToolsTarget.TabIndex = 0
        Me.tsToolsTarget.Text = "ToolStrip1"
        '
        'tslblLabelTarget
        '
        Me.tslblLabelTarget.Name = "tslblLabelTarget"
        Me.tslblLabelTarget.Size = New System.Drawing.Size(27, 22)
        Me.tslblLabelTarget.Text = "File:"
        '
        'tscmbTargetFiles
        '
        Me.tscmbTargetFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbTargetFiles.Name = "tscmbTargetFiles"
        Me.tscmbTargetFiles.Size = New System.Drawing.Size(200, 25)
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsStatusLabel, Me.tsProgBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 454)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip.TabIndex = 1
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'tsStatusLabel
        '
        Me.tsStatusLabel.Name = "tsStatusLabel"
        Me.tsStatusLabel.Size = New System.Drawing.Size(729, 17)
        Me.tsStatusLabel.Spring = True
        Me.tsStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsProgBar
        '
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(100, 16)
        Me.tsProgBar.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(666, 428)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 476)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.SplitContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "frmManager"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Card Manager"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.Panel2.PerformLayout()
        Me.SplitContainer.ResumeLayout(False)
        Me.tsToolsSource.ResumeLayout(False)
        Me.tsToolsSource.PerformLayout()
        Me.tsToolsTarget.ResumeLayout(False)
        Me.tsToolsTarget.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents lvCardsSource As System.Windows.Forms.ListView
    Friend WithEvents tsToolsSource As System.Windows.Forms.ToolStrip
    Friend WithEvents colHeaderIndex As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeaderTags As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tscmbSourceFiles As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsToolsTarget As System.Windows.Forms.ToolStrip
    Friend WithEvents tscmbTargetFiles As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lvCardsTarget As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tslblLabelSource As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblLabelTarget As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnCopyDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblCatFilterSource As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscmbCatFilter As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbtnSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents tsProgBar As System.Windows.Forms.ToolStripProgressBar
End Class
