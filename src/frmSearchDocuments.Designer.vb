<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchDocuments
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Titles")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Text")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Images")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Audio")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Tables")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("References")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Categories")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Tags")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchDocuments))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnScreenKeyboard = New System.Windows.Forms.Button()
        Me.imglstIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdDeselectAllDocuments = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.txtboxKeyword = New System.Windows.Forms.TextBox()
        Me.lblKeyword = New System.Windows.Forms.Label()
        Me.lvSearchRange = New System.Windows.Forms.ListView()
        Me.ColHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdSelectAllDocuments = New System.Windows.Forms.Button()
        Me.lvSearchFiles = New System.Windows.Forms.ListView()
        Me.colHeaderFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblSearchRange = New System.Windows.Forms.Label()
        Me.lvResults = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnJumpTo = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblStatus, Me.tsProgBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 357)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(701, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslblStatus
        '
        Me.tslblStatus.Name = "tslblStatus"
        Me.tslblStatus.Size = New System.Drawing.Size(686, 17)
        Me.tslblStatus.Spring = True
        Me.tslblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsProgBar
        '
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(100, 16)
        Me.tsProgBar.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(620, 331)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 1)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvResults)
        Me.SplitContainer1.Size = New System.Drawing.Size(701, 324)
        Me.SplitContainer1.SplitterDistance = 190
        Me.SplitContainer1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnScreenKeyboard)
        Me.GroupBox1.Controls.Add(Me.cmdDeselectAllDocuments)
        Me.GroupBox1.Controls.Add(Me.cmdStart)
        Me.GroupBox1.Controls.Add(Me.txtboxKeyword)
        Me.GroupBox1.Controls.Add(Me.lblKeyword)
        Me.GroupBox1.Controls.Add(Me.lvSearchRange)
        Me.GroupBox1.Controls.Add(Me.cmdSelectAllDocuments)
        Me.GroupBox1.Controls.Add(Me.lvSearchFiles)
        Me.GroupBox1.Controls.Add(Me.lblSearchRange)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(692, 184)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Options"
        '
        'btnScreenKeyboard
        '
        Me.btnScreenKeyboard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScreenKeyboard.ImageIndex = 0
        Me.btnScreenKeyboard.ImageList = Me.imglstIcons
        Me.btnScreenKeyboard.Location = New System.Drawing.Point(449, 154)
        Me.btnScreenKeyboard.Name = "btnScreenKeyboard"
        Me.btnScreenKeyboard.Size = New System.Drawing.Size(124, 23)
        Me.btnScreenKeyboard.TabIndex = 6
        Me.btnScreenKeyboard.Text = "      Insert Character..."
        Me.btnScreenKeyboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScreenKeyboard.UseVisualStyleBackColor = True
        '
        'imglstIcons
        '
        Me.imglstIcons.ImageStream = CType(resources.GetObject("imglstIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstIcons.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstIcons.Images.SetKeyName(0, "Symbol.bmp")
        '
        'cmdDeselectAllDocuments
        '
        Me.cmdDeselectAllDocuments.Location = New System.Drawing.Point(150, 128)
        Me.cmdDeselectAllDocuments.Name = "cmdDeselectAllDocuments"
        Me.cmdDeselectAllDocuments.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeselectAllDocuments.TabIndex = 5
        Me.cmdDeselectAllDocuments.Text = "Deselect All"
        Me.cmdDeselectAllDocuments.UseVisualStyleBackColor = True
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(368, 154)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(75, 23)
        Me.cmdStart.TabIndex = 1
        Me.cmdStart.Text = "Start"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'txtboxKeyword
        '
        Me.txtboxKeyword.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtboxKeyword.Location = New System.Drawing.Point(69, 157)
        Me.txtboxKeyword.Name = "txtboxKeyword"
        Me.txtboxKeyword.Size = New System.Drawing.Size(293, 20)
        Me.txtboxKeyword.TabIndex = 0
        '
        'lblKeyword
        '
        Me.lblKeyword.AutoSize = True
        Me.lblKeyword.Location = New System.Drawing.Point(9, 160)
        Me.lblKeyword.Name = "lblKeyword"
        Me.lblKeyword.Size = New System.Drawing.Size(51, 13)
        Me.lblKeyword.TabIndex = 4
        Me.lblKeyword.Text = "Keyword:"
        '
        'lvSearchRange
        '
        Me.lvSearchRange.CheckBoxes = True
        Me.lvSearchRange.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeader})
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        ListViewItem3.Checked = True
        ListViewItem3.StateImageIndex = 1
        ListViewItem4.Checked = True
        ListViewItem4.StateImageIndex = 1
        ListViewItem5.Checked = True
        ListViewItem5.StateImageIndex = 1
        ListViewItem6.Checked = True
        ListViewItem6.StateImageIndex = 1
        ListViewItem7.Checked = True
        ListViewItem7.StateImageIndex = 1
        ListViewItem8.Checked = True
        ListViewItem8.StateImageIndex = 1
        Me.lvSearchRange.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lvSearchRange.Location = New System.Drawing.Point(369, 22)
        Me.lvSearchRange.Name = "lvSearchRange"
        Me.lvSearchRange.Size = New System.Drawing.Size(293, 100)
        Me.lvSearchRange.TabIndex = 3
        Me.lvSearchRange.UseCompatibleStateImageBehavior = False
        Me.lvSearchRange.View = System.Windows.Forms.View.Details
        '
        'ColHeader
        '
        Me.ColHeader.Text = "Search Range"
        Me.ColHeader.Width = 270
        '
        'cmdSelectAllDocuments
        '
        Me.cmdSelectAllDocuments.Location = New System.Drawing.Point(69, 128)
        Me.cmdSelectAllDocuments.Name = "cmdSelectAllDocuments"
        Me.cmdSelectAllDocuments.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelectAllDocuments.TabIndex = 4
        Me.cmdSelectAllDocuments.Text = "Select All"
        Me.cmdSelectAllDocuments.UseVisualStyleBackColor = True
        '
        'lvSearchFiles
        '
        Me.lvSearchFiles.CheckBoxes = True
        Me.lvSearchFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHeaderFileName})
        Me.lvSearchFiles.Location = New System.Drawing.Point(69, 22)
        Me.lvSearchFiles.Name = "lvSearchFiles"
        Me.lvSearchFiles.Size = New System.Drawing.Size(293, 100)
        Me.lvSearchFiles.TabIndex = 2
        Me.lvSearchFiles.UseCompatibleStateImageBehavior = False
        Me.lvSearchFiles.View = System.Windows.Forms.View.Details
        '
        'colHeaderFileName
        '
        Me.colHeaderFileName.Text = "File"
        Me.colHeaderFileName.Width = 270
        '
        'lblSearchRange
        '
        Me.lblSearchRange.AutoSize = True
        Me.lblSearchRange.Location = New System.Drawing.Point(9, 27)
        Me.lblSearchRange.Name = "lblSearchRange"
        Me.lblSearchRange.Size = New System.Drawing.Size(55, 13)
        Me.lblSearchRange.TabIndex = 0
        Me.lblSearchRange.Text = "Search in:"
        '
        'lvResults
        '
        Me.lvResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader3})
        Me.lvResults.FullRowSelect = True
        Me.lvResults.HideSelection = False
        Me.lvResults.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lvResults.Location = New System.Drawing.Point(3, 3)
        Me.lvResults.MultiSelect = False
        Me.lvResults.Name = "lvResults"
        Me.lvResults.Size = New System.Drawing.Size(695, 132)
        Me.lvResults.TabIndex = 0
        Me.lvResults.UseCompatibleStateImageBehavior = False
        Me.lvResults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 2
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 0
        Me.ColumnHeader2.Text = "Card"
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 1
        Me.ColumnHeader4.Text = "Card Title"
        Me.ColumnHeader4.Width = 210
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Found in"
        Me.ColumnHeader3.Width = 120
        '
        'btnJumpTo
        '
        Me.btnJumpTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnJumpTo.Enabled = False
        Me.btnJumpTo.Location = New System.Drawing.Point(539, 331)
        Me.btnJumpTo.Name = "btnJumpTo"
        Me.btnJumpTo.Size = New System.Drawing.Size(75, 23)
        Me.btnJumpTo.TabIndex = 1
        Me.btnJumpTo.Text = "Go to"
        Me.btnJumpTo.UseVisualStyleBackColor = True
        '
        'frmSearchDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(701, 379)
        Me.Controls.Add(Me.btnJumpTo)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.MaximizeBox = False
        Me.Name = "frmSearchDocuments"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search FlashCard Files"
        Me.TopMost = True
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSearchRange As System.Windows.Forms.Label
    Friend WithEvents lvSearchFiles As System.Windows.Forms.ListView
    Friend WithEvents colHeaderFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSelectAllDocuments As System.Windows.Forms.Button
    Friend WithEvents lvSearchRange As System.Windows.Forms.ListView
    Friend WithEvents txtboxKeyword As System.Windows.Forms.TextBox
    Friend WithEvents lblKeyword As System.Windows.Forms.Label
    Friend WithEvents ColHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lvResults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDeselectAllDocuments As System.Windows.Forms.Button
    Friend WithEvents btnJumpTo As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnScreenKeyboard As System.Windows.Forms.Button
    Friend WithEvents imglstIcons As System.Windows.Forms.ImageList
End Class
