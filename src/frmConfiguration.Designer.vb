<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguration
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUserDir = New System.Windows.Forms.Label()
        Me.txtUserDir = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblUserDir
        '
        Me.lblUserDir.Location = New System.Drawing.Point(12, 12)
        Me.lblUserDir.Name = "lblUserDir"
        Me.lblUserDir.Size = New System.Drawing.Size(420, 32)
        Me.lblUserDir.Text = "Please choose the folder where your flash card files, downloads and templates are kept:"
        '
        'txtUserDir
        '
        Me.txtUserDir.Location = New System.Drawing.Point(12, 48)
        Me.txtUserDir.Name = "txtUserDir"
        Me.txtUserDir.Size = New System.Drawing.Size(339, 20)
        Me.txtUserDir.TabIndex = 0
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(357, 46)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(357, 86)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 2
        '
        'frmConfiguration
        '
        Me.AcceptButton = Me.btnFinish
        Me.ClientSize = New System.Drawing.Size(444, 121)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUserDir)
        Me.Controls.Add(Me.txtUserDir)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnFinish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "First Configuration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUserDir As System.Windows.Forms.Label
    Friend WithEvents txtUserDir As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
End Class
