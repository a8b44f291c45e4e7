<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
      Me.lblTitle = New System.Windows.Forms.Label
      Me.lblVersion = New System.Windows.Forms.Label
      Me.Timer = New System.Windows.Forms.Timer(Me.components)
      Me.lblLicensee = New System.Windows.Forms.Label
      Me.lblStatus = New System.Windows.Forms.Label
      Me.lblProfessional = New System.Windows.Forms.Label
      Me.imglstImages = New System.Windows.Forms.ImageList(Me.components)
      Me.SuspendLayout()
      '
      'lblTitle
      '
      Me.lblTitle.BackColor = System.Drawing.Color.Transparent
      Me.lblTitle.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblTitle.Location = New System.Drawing.Point(77, 207)
      Me.lblTitle.Name = "lblTitle"
      Me.lblTitle.Size = New System.Drawing.Size(311, 36)
      Me.lblTitle.TabIndex = 0
      Me.lblTitle.Text = "FlashCards"
      Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblVersion
      '
      Me.lblVersion.BackColor = System.Drawing.Color.Transparent
      Me.lblVersion.Location = New System.Drawing.Point(9, 9)
      Me.lblVersion.Name = "lblVersion"
      Me.lblVersion.Size = New System.Drawing.Size(237, 17)
      Me.lblVersion.TabIndex = 1
      Me.lblVersion.Text = "Version 2.00"
      Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Timer
      '
      Me.Timer.Interval = 1000
      '
      'lblLicensee
      '
      Me.lblLicensee.BackColor = System.Drawing.Color.Transparent
      Me.lblLicensee.ForeColor = System.Drawing.Color.Black
      Me.lblLicensee.Location = New System.Drawing.Point(12, 256)
      Me.lblLicensee.Name = "lblLicensee"
      Me.lblLicensee.Size = New System.Drawing.Size(376, 18)
      Me.lblLicensee.TabIndex = 2
      Me.lblLicensee.Text = "Licensed to: Jane Doe"
      '
      'lblStatus
      '
      Me.lblStatus.BackColor = System.Drawing.Color.Transparent
      Me.lblStatus.ForeColor = System.Drawing.Color.Black
      Me.lblStatus.Location = New System.Drawing.Point(12, 274)
      Me.lblStatus.Name = "lblStatus"
      Me.lblStatus.Size = New System.Drawing.Size(376, 18)
      Me.lblStatus.TabIndex = 3
      Me.lblStatus.Text = "Status..."
      '
      'lblProfessional
      '
      Me.lblProfessional.BackColor = System.Drawing.Color.Transparent
      Me.lblProfessional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblProfessional.ForeColor = System.Drawing.SystemColors.ActiveCaption
      Me.lblProfessional.ImageAlign = System.Drawing.ContentAlignment.TopLeft
      Me.lblProfessional.ImageIndex = 0
      Me.lblProfessional.ImageList = Me.imglstImages
      Me.lblProfessional.Location = New System.Drawing.Point(9, 26)
      Me.lblProfessional.Name = "lblProfessional"
      Me.lblProfessional.Size = New System.Drawing.Size(198, 26)
      Me.lblProfessional.TabIndex = 4
      Me.lblProfessional.Text = "     Professional"
      Me.lblProfessional.Visible = False
      '
      'imglstImages
      '
      Me.imglstImages.ImageStream = CType(resources.GetObject("imglstImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
      Me.imglstImages.TransparentColor = System.Drawing.Color.Magenta
      Me.imglstImages.Images.SetKeyName(0, "Professional.png")
      '
      'frmSplash
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
      Me.ClientSize = New System.Drawing.Size(400, 300)
      Me.Controls.Add(Me.lblProfessional)
      Me.Controls.Add(Me.lblStatus)
      Me.Controls.Add(Me.lblLicensee)
      Me.Controls.Add(Me.lblVersion)
      Me.Controls.Add(Me.lblTitle)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
      Me.Name = "frmSplash"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "BelvaZa"
      Me.TopMost = True
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents lblLicensee As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblProfessional As System.Windows.Forms.Label
    Friend WithEvents imglstImages As System.Windows.Forms.ImageList

End Class
