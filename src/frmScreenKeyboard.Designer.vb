<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScreenKeyboard
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmbCharMaps = New System.Windows.Forms.ComboBox
        Me.pnlChars = New System.Windows.Forms.FlowLayoutPanel
        Me.chkTransparency = New System.Windows.Forms.CheckBox
        Me.ttKeys = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cmbCharMaps
        '
        Me.cmbCharMaps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCharMaps.Location = New System.Drawing.Point(4, 4)
        Me.cmbCharMaps.Name = "cmbCharMaps"
        Me.cmbCharMaps.Size = New System.Drawing.Size(170, 21)
        Me.cmbCharMaps.TabIndex = 0
        '
        'chkTransparency
        '
        Me.chkTransparency.AutoSize = True
        Me.chkTransparency.Location = New System.Drawing.Point(184, 6)
        Me.chkTransparency.Name = "chkTransparency"
        Me.chkTransparency.Size = New System.Drawing.Size(90, 17)
        Me.chkTransparency.TabIndex = 1
        Me.chkTransparency.Text = "Transparent"
        Me.chkTransparency.UseVisualStyleBackColor = True
        '
        'pnlChars
        '
        Me.pnlChars.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlChars.AutoScroll = True
        Me.pnlChars.Location = New System.Drawing.Point(4, 30)
        Me.pnlChars.Name = "pnlChars"
        Me.pnlChars.Size = New System.Drawing.Size(332, 260)
        Me.pnlChars.TabIndex = 2
        '
        'frmScreenKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 294)
        Me.Controls.Add(Me.pnlChars)
        Me.Controls.Add(Me.chkTransparency)
        Me.Controls.Add(Me.cmbCharMaps)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScreenKeyboard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(40, 40)
        Me.Text = "Special Characters"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCharMaps As System.Windows.Forms.ComboBox
    Friend WithEvents pnlChars As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkTransparency As System.Windows.Forms.CheckBox
    Friend WithEvents ttKeys As System.Windows.Forms.ToolTip
End Class
