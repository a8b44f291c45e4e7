<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tbcTabs = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.tpEditor = New System.Windows.Forms.TabPage()
        Me.tpStudy = New System.Windows.Forms.TabPage()
        Me.chkWelcomeShowNews = New System.Windows.Forms.CheckBox()
        Me.lblAutoSaveTime = New System.Windows.Forms.Label()
        Me.numAutoSaveTime = New System.Windows.Forms.NumericUpDown()
        Me.lblAutoSaveMinutes = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy0 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy1 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy2 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy3 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy4 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy5 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy6 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy7 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy8 = New System.Windows.Forms.Label()
        Me.lblRevisionPolicy9 = New System.Windows.Forms.Label()
        Me.numRevisionPolicy0 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy1 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy2 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy3 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy4 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy5 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy6 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy7 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy8 = New System.Windows.Forms.NumericUpDown()
        Me.numRevisionPolicy9 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tbcTabs.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpEditor.SuspendLayout()
        Me.tpStudy.SuspendLayout()
        CType(Me.numAutoSaveTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRevisionPolicy9, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(246, 307)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 9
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
        'tbcTabs
        '
        Me.tbcTabs.Controls.Add(Me.tpGeneral)
        Me.tbcTabs.Controls.Add(Me.tpEditor)
        Me.tbcTabs.Controls.Add(Me.tpStudy)
        Me.tbcTabs.Location = New System.Drawing.Point(12, 12)
        Me.tbcTabs.Name = "tbcTabs"
        Me.tbcTabs.SelectedIndex = 0
        Me.tbcTabs.Size = New System.Drawing.Size(380, 286)
        Me.tbcTabs.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.chkWelcomeShowNews)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(372, 260)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'chkWelcomeShowNews
        '
        Me.chkWelcomeShowNews.AutoSize = True
        Me.chkWelcomeShowNews.Location = New System.Drawing.Point(12, 16)
        Me.chkWelcomeShowNews.Name = "chkWelcomeShowNews"
        Me.chkWelcomeShowNews.Size = New System.Drawing.Size(226, 17)
        Me.chkWelcomeShowNews.TabIndex = 0
        Me.chkWelcomeShowNews.Text = "Show news from the internet on the Welcome screen"
        Me.chkWelcomeShowNews.UseVisualStyleBackColor = True
        '
        'tpEditor
        '
        Me.tpEditor.Controls.Add(Me.lblAutoSaveMinutes)
        Me.tpEditor.Controls.Add(Me.numAutoSaveTime)
        Me.tpEditor.Controls.Add(Me.lblAutoSaveTime)
        Me.tpEditor.Location = New System.Drawing.Point(4, 22)
        Me.tpEditor.Name = "tpEditor"
        Me.tpEditor.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEditor.Size = New System.Drawing.Size(372, 260)
        Me.tpEditor.TabIndex = 1
        Me.tpEditor.Text = "Editor"
        Me.tpEditor.UseVisualStyleBackColor = True
        '
        'lblAutoSaveTime
        '
        Me.lblAutoSaveTime.AutoSize = True
        Me.lblAutoSaveTime.Location = New System.Drawing.Point(12, 18)
        Me.lblAutoSaveTime.Name = "lblAutoSaveTime"
        Me.lblAutoSaveTime.Size = New System.Drawing.Size(150, 13)
        Me.lblAutoSaveTime.TabIndex = 0
        Me.lblAutoSaveTime.Text = "Remind me to save my file every"
        '
        'numAutoSaveTime
        '
        Me.numAutoSaveTime.Location = New System.Drawing.Point(190, 16)
        Me.numAutoSaveTime.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numAutoSaveTime.Name = "numAutoSaveTime"
        Me.numAutoSaveTime.Size = New System.Drawing.Size(50, 20)
        Me.numAutoSaveTime.TabIndex = 1
        '
        'lblAutoSaveMinutes
        '
        Me.lblAutoSaveMinutes.AutoSize = True
        Me.lblAutoSaveMinutes.Location = New System.Drawing.Point(246, 18)
        Me.lblAutoSaveMinutes.Name = "lblAutoSaveMinutes"
        Me.lblAutoSaveMinutes.Size = New System.Drawing.Size(100, 13)
        Me.lblAutoSaveMinutes.TabIndex = 2
        Me.lblAutoSaveMinutes.Text = "minutes (0 = off)"
        '
        'tpStudy
        '
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy0)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy1)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy2)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy3)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy4)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy5)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy6)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy7)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy8)
        Me.tpStudy.Controls.Add(Me.lblRevisionPolicy9)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy0)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy1)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy2)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy3)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy4)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy5)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy6)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy7)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy8)
        Me.tpStudy.Controls.Add(Me.numRevisionPolicy9)
        Me.tpStudy.Location = New System.Drawing.Point(4, 22)
        Me.tpStudy.Name = "tpStudy"
        Me.tpStudy.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStudy.Size = New System.Drawing.Size(372, 260)
        Me.tpStudy.TabIndex = 2
        Me.tpStudy.Text = "Study"
        Me.tpStudy.UseVisualStyleBackColor = True
        '
        'lblRevisionPolicy
        '
        Me.lblRevisionPolicy.AutoSize = True
        Me.lblRevisionPolicy.Location = New System.Drawing.Point(12, 12)
        Me.lblRevisionPolicy.Name = "lblRevisionPolicy"
        Me.lblRevisionPolicy.Size = New System.Drawing.Size(300, 13)
        Me.lblRevisionPolicy.TabIndex = 0
        Me.lblRevisionPolicy.Text = "Days a card rests in each folder before it is due again:"
        '
        'lblRevisionPolicy0
        '
        Me.lblRevisionPolicy0.AutoSize = True
        Me.lblRevisionPolicy0.Location = New System.Drawing.Point(24, 46)
        Me.lblRevisionPolicy0.Name = "lblRevisionPolicy0"
        Me.lblRevisionPolicy0.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy0.TabIndex = 1
        Me.lblRevisionPolicy0.Text = "Folder 1"
        '
        'numRevisionPolicy0
        '
        Me.numRevisionPolicy0.Location = New System.Drawing.Point(94, 44)
        Me.numRevisionPolicy0.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy0.Name = "numRevisionPolicy0"
        Me.numRevisionPolicy0.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy0.TabIndex = 2
        '
        'lblRevisionPolicy1
        '
        Me.lblRevisionPolicy1.AutoSize = True
        Me.lblRevisionPolicy1.Location = New System.Drawing.Point(24, 78)
        Me.lblRevisionPolicy1.Name = "lblRevisionPolicy1"
        Me.lblRevisionPolicy1.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy1.TabIndex = 3
        Me.lblRevisionPolicy1.Text = "Folder 2"
        '
        'numRevisionPolicy1
        '
        Me.numRevisionPolicy1.Location = New System.Drawing.Point(94, 76)
        Me.numRevisionPolicy1.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy1.Name = "numRevisionPolicy1"
        Me.numRevisionPolicy1.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy1.TabIndex = 4
        '
        'lblRevisionPolicy2
        '
        Me.lblRevisionPolicy2.AutoSize = True
        Me.lblRevisionPolicy2.Location = New System.Drawing.Point(24, 110)
        Me.lblRevisionPolicy2.Name = "lblRevisionPolicy2"
        Me.lblRevisionPolicy2.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy2.TabIndex = 5
        Me.lblRevisionPolicy2.Text = "Folder 3"
        '
        'numRevisionPolicy2
        '
        Me.numRevisionPolicy2.Location = New System.Drawing.Point(94, 108)
        Me.numRevisionPolicy2.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy2.Name = "numRevisionPolicy2"
        Me.numRevisionPolicy2.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy2.TabIndex = 6
        '
        'lblRevisionPolicy3
        '
        Me.lblRevisionPolicy3.AutoSize = True
        Me.lblRevisionPolicy3.Location = New System.Drawing.Point(24, 142)
        Me.lblRevisionPolicy3.Name = "lblRevisionPolicy3"
        Me.lblRevisionPolicy3.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy3.TabIndex = 7
        Me.lblRevisionPolicy3.Text = "Folder 4"
        '
        'numRevisionPolicy3
        '
        Me.numRevisionPolicy3.Location = New System.Drawing.Point(94, 140)
        Me.numRevisionPolicy3.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy3.Name = "numRevisionPolicy3"
        Me.numRevisionPolicy3.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy3.TabIndex = 8
        '
        'lblRevisionPolicy4
        '
        Me.lblRevisionPolicy4.AutoSize = True
        Me.lblRevisionPolicy4.Location = New System.Drawing.Point(24, 174)
        Me.lblRevisionPolicy4.Name = "lblRevisionPolicy4"
        Me.lblRevisionPolicy4.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy4.TabIndex = 9
        Me.lblRevisionPolicy4.Text = "Folder 5"
        '
        'numRevisionPolicy4
        '
        Me.numRevisionPolicy4.Location = New System.Drawing.Point(94, 172)
        Me.numRevisionPolicy4.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy4.Name = "numRevisionPolicy4"
        Me.numRevisionPolicy4.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy4.TabIndex = 10
        '
        'lblRevisionPolicy5
        '
        Me.lblRevisionPolicy5.AutoSize = True
        Me.lblRevisionPolicy5.Location = New System.Drawing.Point(204, 46)
        Me.lblRevisionPolicy5.Name = "lblRevisionPolicy5"
        Me.lblRevisionPolicy5.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy5.TabIndex = 11
        Me.lblRevisionPolicy5.Text = "Folder 6"
        '
        'numRevisionPolicy5
        '
        Me.numRevisionPolicy5.Location = New System.Drawing.Point(274, 44)
        Me.numRevisionPolicy5.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy5.Name = "numRevisionPolicy5"
        Me.numRevisionPolicy5.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy5.TabIndex = 12
        '
        'lblRevisionPolicy6
        '
        Me.lblRevisionPolicy6.AutoSize = True
        Me.lblRevisionPolicy6.Location = New System.Drawing.Point(204, 78)
        Me.lblRevisionPolicy6.Name = "lblRevisionPolicy6"
        Me.lblRevisionPolicy6.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy6.TabIndex = 13
        Me.lblRevisionPolicy6.Text = "Folder 7"
        '
        'numRevisionPolicy6
        '
        Me.numRevisionPolicy6.Location = New System.Drawing.Point(274, 76)
        Me.numRevisionPolicy6.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy6.Name = "numRevisionPolicy6"
        Me.numRevisionPolicy6.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy6.TabIndex = 14
        '
        'lblRevisionPolicy7
        '
        Me.lblRevisionPolicy7.AutoSize = True
        Me.lblRevisionPolicy7.Location = New System.Drawing.Point(204, 110)
        Me.lblRevisionPolicy7.Name = "lblRevisionPolicy7"
        Me.lblRevisionPolicy7.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy7.TabIndex = 15
        Me.lblRevisionPolicy7.Text = "Folder 8"
        '
        'numRevisionPolicy7
        '
        Me.numRevisionPolicy7.Location = New System.Drawing.Point(274, 108)
        Me.numRevisionPolicy7.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy7.Name = "numRevisionPolicy7"
        Me.numRevisionPolicy7.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy7.TabIndex = 16
        '
        'lblRevisionPolicy8
        '
        Me.lblRevisionPolicy8.AutoSize = True
        Me.lblRevisionPolicy8.Location = New System.Drawing.Point(204, 142)
        Me.lblRevisionPolicy8.Name = "lblRevisionPolicy8"
        Me.lblRevisionPolicy8.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy8.TabIndex = 17
        Me.lblRevisionPolicy8.Text = "Folder 9"
        '
        'numRevisionPolicy8
        '
        Me.numRevisionPolicy8.Location = New System.Drawing.Point(274, 140)
        Me.numRevisionPolicy8.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy8.Name = "numRevisionPolicy8"
        Me.numRevisionPolicy8.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy8.TabIndex = 18
        '
        'lblRevisionPolicy9
        '
        Me.lblRevisionPolicy9.AutoSize = True
        Me.lblRevisionPolicy9.Location = New System.Drawing.Point(204, 174)
        Me.lblRevisionPolicy9.Name = "lblRevisionPolicy9"
        Me.lblRevisionPolicy9.Size = New System.Drawing.Size(50, 13)
        Me.lblRevisionPolicy9.TabIndex = 19
        Me.lblRevisionPolicy9.Text = "Folder 10"
        '
        'numRevisionPolicy9
        '
        Me.numRevisionPolicy9.Location = New System.Drawing.Point(274, 172)
        Me.numRevisionPolicy9.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.numRevisionPolicy9.Name = "numRevisionPolicy9"
        Me.numRevisionPolicy9.Size = New System.Drawing.Size(60, 20)
        Me.numRevisionPolicy9.TabIndex = 20
        '
        'frmSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(404, 348)
        Me.Controls.Add(Me.tbcTabs)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tbcTabs.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tpEditor.ResumeLayout(False)
        Me.tpEditor.PerformLayout()
        Me.tpStudy.ResumeLayout(False)
        Me.tpStudy.PerformLayout()
        CType(Me.numAutoSaveTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRevisionPolicy9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tbcTabs As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpEditor As System.Windows.Forms.TabPage
    Friend WithEvents tpStudy As System.Windows.Forms.TabPage
    Friend WithEvents chkWelcomeShowNews As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutoSaveTime As System.Windows.Forms.Label
    Friend WithEvents numAutoSaveTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAutoSaveMinutes As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy0 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy1 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy2 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy3 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy4 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy5 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy6 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy7 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy8 As System.Windows.Forms.Label
    Friend WithEvents lblRevisionPolicy9 As System.Windows.Forms.Label
    Friend WithEvents numRevisionPolicy0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRevisionPolicy9 As System.Windows.Forms.NumericUpDown

End Class
