<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFreeEditionLimitations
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFreeEditionLimitations))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.imglstFreeEditionLimitations = New System.Windows.Forms.ImageList(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblLinkWhyGoPro = New System.Windows.Forms.LinkLabel()
        Me.lblLinkOrderOnline = New System.Windows.Forms.LinkLabel()
        Me.lblLinkTrial = New System.Windows.Forms.LinkLabel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(564, 54)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(564, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "You Are Using the Free Edition of BelvaZa FlashCards!"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(564, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "The Free Edition is limited as follows (none of these limitations apply to the Pr" & _
            "o Edition!):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 0
        Me.Label4.ImageList = Me.imglstFreeEditionLimitations
        Me.Label4.Location = New System.Drawing.Point(40, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(387, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "      You can create FlashCard Files of up to 50 cards per file only."
        '
        'imglstFreeEditionLimitations
        '
        Me.imglstFreeEditionLimitations.ImageStream = CType(resources.GetObject("imglstFreeEditionLimitations.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstFreeEditionLimitations.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstFreeEditionLimitations.Images.SetKeyName(0, "16x16 blocked feature.bmp")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.ImageIndex = 0
        Me.Label5.ImageList = Me.imglstFreeEditionLimitations
        Me.Label5.Location = New System.Drawing.Point(40, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(231, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "      You can create up to 10 tasks only."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.ImageIndex = 0
        Me.Label6.ImageList = Me.imglstFreeEditionLimitations
        Me.Label6.Location = New System.Drawing.Point(40, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(347, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "      You can add up to 10 categories and tags per file only."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.ImageIndex = 0
        Me.Label7.ImageList = Me.imglstFreeEditionLimitations
        Me.Label7.Location = New System.Drawing.Point(40, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(417, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "      The Card Manager (e.g. for moving cards across files) is disabled."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.ImageIndex = 0
        Me.Label8.ImageList = Me.imglstFreeEditionLimitations
        Me.Label8.Location = New System.Drawing.Point(40, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(471, 16)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "      You can add up to 5  images, tables, audio files or references per card only." & _
            ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.ImageIndex = 0
        Me.Label9.ImageList = Me.imglstFreeEditionLimitations
        Me.Label9.Location = New System.Drawing.Point(40, 306)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(201, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "      No lifetime update guarantee."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.ImageIndex = 0
        Me.Label10.ImageList = Me.imglstFreeEditionLimitations
        Me.Label10.Location = New System.Drawing.Point(40, 333)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(206, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "      Nagging adverts not disabled."
        '
        'lblLinkWhyGoPro
        '
        Me.lblLinkWhyGoPro.AutoSize = True
        Me.lblLinkWhyGoPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkWhyGoPro.Location = New System.Drawing.Point(11, 418)
        Me.lblLinkWhyGoPro.Name = "lblLinkWhyGoPro"
        Me.lblLinkWhyGoPro.Size = New System.Drawing.Size(120, 20)
        Me.lblLinkWhyGoPro.TabIndex = 14
        Me.lblLinkWhyGoPro.TabStop = True
        Me.lblLinkWhyGoPro.Text = "Why go PRO?"
        '
        'lblLinkOrderOnline
        '
        Me.lblLinkOrderOnline.AutoSize = True
        Me.lblLinkOrderOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkOrderOnline.Location = New System.Drawing.Point(10, 449)
        Me.lblLinkOrderOnline.Name = "lblLinkOrderOnline"
        Me.lblLinkOrderOnline.Size = New System.Drawing.Size(375, 20)
        Me.lblLinkOrderOnline.TabIndex = 13
        Me.lblLinkOrderOnline.TabStop = True
        Me.lblLinkOrderOnline.Text = "Click here to purchase PRO EDITION online..."
        '
        'lblLinkTrial
        '
        Me.lblLinkTrial.AutoSize = True
        Me.lblLinkTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkTrial.Location = New System.Drawing.Point(11, 481)
        Me.lblLinkTrial.Name = "lblLinkTrial"
        Me.lblLinkTrial.Size = New System.Drawing.Size(482, 20)
        Me.lblLinkTrial.TabIndex = 15
        Me.lblLinkTrial.TabStop = True
        Me.lblLinkTrial.Text = "Click here to start my 21-day trial period of PRO EDITION..."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(246, 513)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 28)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblTrial
        '
        Me.lblTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.Location = New System.Drawing.Point(13, 364)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(564, 41)
        Me.lblTrial.TabIndex = 17
        Me.lblTrial.Text = "You're allowed to start a 21-day trial period to test all the features of the Pro" & _
            " Edition. This trial period will allow you to evaluate all functions without lim" & _
            "itations." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.ImageIndex = 0
        Me.Label11.ImageList = Me.imglstFreeEditionLimitations
        Me.Label11.Location = New System.Drawing.Point(40, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(343, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "      You cannot export to and print files in Microsoft Word" & Global.Microsoft.VisualBasic.ChrW(8482)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.ImageIndex = 0
        Me.Label12.ImageList = Me.imglstFreeEditionLimitations
        Me.Label12.Location = New System.Drawing.Point(40, 253)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(270, 16)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "      You cannot import files from BelvaZa 1.0"
        '
        'frmFreeEditionLimitations
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(599, 553)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblLinkTrial)
        Me.Controls.Add(Me.lblLinkWhyGoPro)
        Me.Controls.Add(Me.lblLinkOrderOnline)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFreeEditionLimitations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Feature Requested Is Not Available in Free Edition"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imglstFreeEditionLimitations As System.Windows.Forms.ImageList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblLinkWhyGoPro As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkOrderOnline As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkTrial As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
