<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToWord
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.gbOptions = New System.Windows.Forms.GroupBox()
        Me.numPageMargins = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.numWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPrintDocument = New System.Windows.Forms.CheckBox()
        Me.chkExportRefs = New System.Windows.Forms.CheckBox()
        Me.chkExportTables = New System.Windows.Forms.CheckBox()
        Me.chkExportImages = New System.Windows.Forms.CheckBox()
        Me.cmbCardSize = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkExportTitles = New System.Windows.Forms.CheckBox()
        Me.txtCardRange = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.tslblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        CType(Me.numPageMargins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 288)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.numPageMargins)
        Me.gbOptions.Controls.Add(Me.Label6)
        Me.gbOptions.Controls.Add(Me.Label5)
        Me.gbOptions.Controls.Add(Me.Label4)
        Me.gbOptions.Controls.Add(Me.numHeight)
        Me.gbOptions.Controls.Add(Me.numWidth)
        Me.gbOptions.Controls.Add(Me.Label3)
        Me.gbOptions.Controls.Add(Me.chkPrintDocument)
        Me.gbOptions.Controls.Add(Me.chkExportRefs)
        Me.gbOptions.Controls.Add(Me.chkExportTables)
        Me.gbOptions.Controls.Add(Me.chkExportImages)
        Me.gbOptions.Controls.Add(Me.cmbCardSize)
        Me.gbOptions.Controls.Add(Me.Label2)
        Me.gbOptions.Controls.Add(Me.chkExportTitles)
        Me.gbOptions.Controls.Add(Me.txtCardRange)
        Me.gbOptions.Controls.Add(Me.Label1)
        Me.gbOptions.Location = New System.Drawing.Point(12, 12)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(411, 270)
        Me.gbOptions.TabIndex = 1
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Export Options"
        '
        'numPageMargins
        '
        Me.numPageMargins.Location = New System.Drawing.Point(14, 138)
        Me.numPageMargins.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numPageMargins.Name = "numPageMargins"
        Me.numPageMargins.Size = New System.Drawing.Size(69, 20)
        Me.numPageMargins.TabIndex = 15
        Me.numPageMargins.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Page Margins (mm)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(90, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Example: 3, 8, 12-16"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(269, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "x"
        '
        'numHeight
        '
        Me.numHeight.Enabled = False
        Me.numHeight.Location = New System.Drawing.Point(287, 86)
        Me.numHeight.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(44, 20)
        Me.numHeight.TabIndex = 11
        Me.numHeight.Value = New Decimal(New Integer() {105, 0, 0, 0})
        '
        'numWidth
        '
        Me.numWidth.Enabled = False
        Me.numWidth.Location = New System.Drawing.Point(219, 86)
        Me.numWidth.Maximum = New Decimal(New Integer() {297, 0, 0, 0})
        Me.numWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.Size = New System.Drawing.Size(44, 20)
        Me.numWidth.TabIndex = 10
        Me.numWidth.Value = New Decimal(New Integer() {105, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(218, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "User-Defined (width x height, mm):"
        '
        'chkPrintDocument
        '
        Me.chkPrintDocument.AutoSize = True
        Me.chkPrintDocument.Location = New System.Drawing.Point(221, 171)
        Me.chkPrintDocument.Name = "chkPrintDocument"
        Me.chkPrintDocument.Size = New System.Drawing.Size(99, 17)
        Me.chkPrintDocument.TabIndex = 8
        Me.chkPrintDocument.Text = "Print Document"
        Me.chkPrintDocument.UseVisualStyleBackColor = True
        Me.chkPrintDocument.Visible = False
        '
        'chkExportRefs
        '
        Me.chkExportRefs.AutoSize = True
        Me.chkExportRefs.Checked = True
        Me.chkExportRefs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportRefs.Location = New System.Drawing.Point(12, 240)
        Me.chkExportRefs.Name = "chkExportRefs"
        Me.chkExportRefs.Size = New System.Drawing.Size(114, 17)
        Me.chkExportRefs.TabIndex = 7
        Me.chkExportRefs.Text = "Export References"
        Me.chkExportRefs.UseVisualStyleBackColor = True
        '
        'chkExportTables
        '
        Me.chkExportTables.AutoSize = True
        Me.chkExportTables.Checked = True
        Me.chkExportTables.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportTables.Location = New System.Drawing.Point(13, 217)
        Me.chkExportTables.Name = "chkExportTables"
        Me.chkExportTables.Size = New System.Drawing.Size(91, 17)
        Me.chkExportTables.TabIndex = 6
        Me.chkExportTables.Text = "Export Tables"
        Me.chkExportTables.UseVisualStyleBackColor = True
        '
        'chkExportImages
        '
        Me.chkExportImages.AutoSize = True
        Me.chkExportImages.Checked = True
        Me.chkExportImages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportImages.Location = New System.Drawing.Point(13, 194)
        Me.chkExportImages.Name = "chkExportImages"
        Me.chkExportImages.Size = New System.Drawing.Size(93, 17)
        Me.chkExportImages.TabIndex = 5
        Me.chkExportImages.Text = "Export Images"
        Me.chkExportImages.UseVisualStyleBackColor = True
        '
        'cmbCardSize
        '
        Me.cmbCardSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardSize.FormattingEnabled = True
        Me.cmbCardSize.Location = New System.Drawing.Point(12, 86)
        Me.cmbCardSize.Name = "cmbCardSize"
        Me.cmbCardSize.Size = New System.Drawing.Size(201, 21)
        Me.cmbCardSize.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Card Size"
        '
        'chkExportTitles
        '
        Me.chkExportTitles.AutoSize = True
        Me.chkExportTitles.Checked = True
        Me.chkExportTitles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportTitles.Location = New System.Drawing.Point(13, 171)
        Me.chkExportTitles.Name = "chkExportTitles"
        Me.chkExportTitles.Size = New System.Drawing.Size(84, 17)
        Me.chkExportTitles.TabIndex = 2
        Me.chkExportTitles.Text = "Export Titles"
        Me.chkExportTitles.UseVisualStyleBackColor = True
        '
        'txtCardRange
        '
        Me.txtCardRange.Location = New System.Drawing.Point(13, 33)
        Me.txtCardRange.Name = "txtCardRange"
        Me.txtCardRange.Size = New System.Drawing.Size(392, 20)
        Me.txtCardRange.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Card Range"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsProgBar, Me.tslblStatus})
        Me.StatusBar.Location = New System.Drawing.Point(0, 320)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(435, 22)
        Me.StatusBar.TabIndex = 2
        Me.StatusBar.Text = "StatusStrip1"
        '
        'tsProgBar
        '
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(100, 16)
        Me.tsProgBar.Visible = False
        '
        'tslblStatus
        '
        Me.tslblStatus.Name = "tslblStatus"
        Me.tslblStatus.Size = New System.Drawing.Size(420, 17)
        Me.tslblStatus.Spring = True
        '
        'frmExportToWord
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 342)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportToWord"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export to Microsoft Word®"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        CType(Me.numPageMargins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkExportRefs As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportTables As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportImages As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCardSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkExportTitles As System.Windows.Forms.CheckBox
    Friend WithEvents txtCardRange As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkPrintDocument As System.Windows.Forms.CheckBox
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents tsProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tslblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numPageMargins As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
