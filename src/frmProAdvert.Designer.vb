<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProAdvert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProAdvert))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlFeatureList = New System.Windows.Forms.Panel
        Me.picFeatureComparison = New System.Windows.Forms.PictureBox
        Me.lblLinkOrderOnline = New System.Windows.Forms.LinkLabel
        Me.lblLinkTrial = New System.Windows.Forms.LinkLabel
        Me.pnlFeatureList.SuspendLayout()
        CType(Me.picFeatureComparison, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OK_Button.Location = New System.Drawing.Point(260, 506)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(104, 27)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(564, 26)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "You are Using the Free Edition of BelvaZa FlashCards!"
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(13, 35)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(564, 54)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = resources.GetString("lblText.Text")
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(13, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(564, 31)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Why Go Pro?"
        '
        'pnlFeatureList
        '
        Me.pnlFeatureList.AutoScroll = True
        Me.pnlFeatureList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFeatureList.Controls.Add(Me.picFeatureComparison)
        Me.pnlFeatureList.Location = New System.Drawing.Point(16, 123)
        Me.pnlFeatureList.Name = "pnlFeatureList"
        Me.pnlFeatureList.Size = New System.Drawing.Size(589, 304)
        Me.pnlFeatureList.TabIndex = 5
        '
        'picFeatureComparison
        '
        Me.picFeatureComparison.Image = CType(resources.GetObject("picFeatureComparison.Image"), System.Drawing.Image)
        Me.picFeatureComparison.Location = New System.Drawing.Point(4, 2)
        Me.picFeatureComparison.Name = "picFeatureComparison"
        Me.picFeatureComparison.Size = New System.Drawing.Size(565, 618)
        Me.picFeatureComparison.TabIndex = 5
        Me.picFeatureComparison.TabStop = False
        '
        'lblLinkOrderOnline
        '
        Me.lblLinkOrderOnline.AutoSize = True
        Me.lblLinkOrderOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkOrderOnline.Location = New System.Drawing.Point(17, 443)
        Me.lblLinkOrderOnline.Name = "lblLinkOrderOnline"
        Me.lblLinkOrderOnline.Size = New System.Drawing.Size(551, 18)
        Me.lblLinkOrderOnline.TabIndex = 6
        Me.lblLinkOrderOnline.TabStop = True
        Me.lblLinkOrderOnline.Text = "Click here or go to shop.example to purchase Pro Edition now..."
        Me.lblLinkOrderOnline.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLinkTrial
        '
        Me.lblLinkTrial.AutoSize = True
        Me.lblLinkTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkTrial.Location = New System.Drawing.Point(17, 472)
        Me.lblLinkTrial.Name = "lblLinkTrial"
        Me.lblLinkTrial.Size = New System.Drawing.Size(359, 18)
        Me.lblLinkTrial.TabIndex = 7
        Me.lblLinkTrial.TabStop = True
        Me.lblLinkTrial.Text = "Click here to start my free 21-day trial period..."
        '
        'frmProAdvert
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(623, 546)
        Me.Controls.Add(Me.lblLinkTrial)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.lblLinkOrderOnline)
        Me.Controls.Add(Me.pnlFeatureList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProAdvert"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Why Go Pro?"
        Me.pnlFeatureList.ResumeLayout(False)
        CType(Me.picFeatureComparison, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlFeatureList As System.Windows.Forms.Panel
    Friend WithEvents picFeatureComparison As System.Windows.Forms.PictureBox
    Friend WithEvents lblLinkOrderOnline As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkTrial As System.Windows.Forms.LinkLabel

End Class
