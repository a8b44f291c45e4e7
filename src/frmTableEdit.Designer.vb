<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableEdit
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableEdit))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.numCols = New System.Windows.Forms.NumericUpDown
        Me.chkHighlightRowHeaders = New System.Windows.Forms.CheckBox
        Me.chkHighlightColHeaders = New System.Windows.Forms.CheckBox
        Me.numFontSize = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.imglstIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.btnScreenKeyboard = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.numCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 143)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.Location = New System.Drawing.Point(15, 33)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(405, 20)
        Me.txtName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Columns:"
        '
        'numCols
        '
        Me.numCols.Location = New System.Drawing.Point(15, 81)
        Me.numCols.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numCols.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCols.Name = "numCols"
        Me.numCols.Size = New System.Drawing.Size(62, 20)
        Me.numCols.TabIndex = 5
        Me.numCols.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkHighlightRowHeaders
        '
        Me.chkHighlightRowHeaders.AutoSize = True
        Me.chkHighlightRowHeaders.Checked = True
        Me.chkHighlightRowHeaders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHighlightRowHeaders.Location = New System.Drawing.Point(17, 109)
        Me.chkHighlightRowHeaders.Name = "chkHighlightRowHeaders"
        Me.chkHighlightRowHeaders.Size = New System.Drawing.Size(135, 17)
        Me.chkHighlightRowHeaders.TabIndex = 6
        Me.chkHighlightRowHeaders.Text = "Highlight Row Headers"
        Me.chkHighlightRowHeaders.UseVisualStyleBackColor = True
        '
        'chkHighlightColHeaders
        '
        Me.chkHighlightColHeaders.AutoSize = True
        Me.chkHighlightColHeaders.Checked = True
        Me.chkHighlightColHeaders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHighlightColHeaders.Location = New System.Drawing.Point(172, 109)
        Me.chkHighlightColHeaders.Name = "chkHighlightColHeaders"
        Me.chkHighlightColHeaders.Size = New System.Drawing.Size(148, 17)
        Me.chkHighlightColHeaders.TabIndex = 7
        Me.chkHighlightColHeaders.Text = "Highlight Column Headers"
        Me.chkHighlightColHeaders.UseVisualStyleBackColor = True
        '
        'numFontSize
        '
        Me.numFontSize.Location = New System.Drawing.Point(123, 81)
        Me.numFontSize.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numFontSize.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numFontSize.Name = "numFontSize"
        Me.numFontSize.Size = New System.Drawing.Size(62, 20)
        Me.numFontSize.TabIndex = 9
        Me.numFontSize.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(120, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Font Size:"
        '
        'imglstIcons
        '
        Me.imglstIcons.ImageStream = CType(resources.GetObject("imglstIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstIcons.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstIcons.Images.SetKeyName(0, "Symbol.bmp")
        '
        'btnScreenKeyboard
        '
        Me.btnScreenKeyboard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScreenKeyboard.ImageIndex = 0
        Me.btnScreenKeyboard.ImageList = Me.imglstIcons
        Me.btnScreenKeyboard.Location = New System.Drawing.Point(17, 146)
        Me.btnScreenKeyboard.Name = "btnScreenKeyboard"
        Me.btnScreenKeyboard.Size = New System.Drawing.Size(124, 23)
        Me.btnScreenKeyboard.TabIndex = 18
        Me.btnScreenKeyboard.Text = "      Insert Character..."
        Me.btnScreenKeyboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScreenKeyboard.UseVisualStyleBackColor = True
        '
        'frmTableEdit
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 184)
        Me.Controls.Add(Me.btnScreenKeyboard)
        Me.Controls.Add(Me.numFontSize)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkHighlightColHeaders)
        Me.Controls.Add(Me.chkHighlightRowHeaders)
        Me.Controls.Add(Me.numCols)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTableEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Table Properties"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.numCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numCols As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkHighlightRowHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlightColHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents numFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents imglstIcons As System.Windows.Forms.ImageList
    Friend WithEvents btnScreenKeyboard As System.Windows.Forms.Button
End Class
