<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTags
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTags))
        Me.lvTags = New System.Windows.Forms.ListView
        Me.colHeaderTaq = New System.Windows.Forms.ColumnHeader
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtNewTag = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lblNew = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tslblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblRemovalNote = New System.Windows.Forms.Label
        Me.btnScreenKeyboard = New System.Windows.Forms.Button
        Me.imglstIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvTags
        '
        Me.lvTags.CheckBoxes = True
        Me.lvTags.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHeaderTaq})
        Me.lvTags.Location = New System.Drawing.Point(12, 12)
        Me.lvTags.Name = "lvTags"
        Me.lvTags.Size = New System.Drawing.Size(365, 250)
        Me.lvTags.TabIndex = 2
        Me.lvTags.UseCompatibleStateImageBehavior = False
        Me.lvTags.View = System.Windows.Forms.View.Details
        '
        'colHeaderTaq
        '
        Me.colHeaderTaq.Text = "Tags"
        Me.colHeaderTaq.Width = 340
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(302, 353)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'txtNewTag
        '
        Me.txtNewTag.Location = New System.Drawing.Point(14, 314)
        Me.txtNewTag.Name = "txtNewTag"
        Me.txtNewTag.Size = New System.Drawing.Size(363, 20)
        Me.txtNewTag.TabIndex = 0
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(221, 353)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.Location = New System.Drawing.Point(12, 298)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(54, 13)
        Me.lblNew.TabIndex = 4
        Me.lblNew.Text = "New Tag:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 381)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(389, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslblStatus
        '
        Me.tslblStatus.Name = "tslblStatus"
        Me.tslblStatus.Size = New System.Drawing.Size(374, 17)
        Me.tslblStatus.Spring = True
        Me.tslblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemovalNote
        '
        Me.lblRemovalNote.AutoSize = True
        Me.lblRemovalNote.Location = New System.Drawing.Point(14, 271)
        Me.lblRemovalNote.Name = "lblRemovalNote"
        Me.lblRemovalNote.Size = New System.Drawing.Size(216, 13)
        Me.lblRemovalNote.TabIndex = 6
        Me.lblRemovalNote.Text = "To remove a tag, just uncheck it in all cards."
        '
        'btnScreenKeyboard
        '
        Me.btnScreenKeyboard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScreenKeyboard.ImageIndex = 0
        Me.btnScreenKeyboard.ImageList = Me.imglstIcons
        Me.btnScreenKeyboard.Location = New System.Drawing.Point(15, 353)
        Me.btnScreenKeyboard.Name = "btnScreenKeyboard"
        Me.btnScreenKeyboard.Size = New System.Drawing.Size(124, 23)
        Me.btnScreenKeyboard.TabIndex = 9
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
        'frmTags
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(389, 403)
        Me.Controls.Add(Me.btnScreenKeyboard)
        Me.Controls.Add(Me.lblRemovalNote)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtNewTag)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lvTags)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTags"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tags"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvTags As System.Windows.Forms.ListView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents colHeaderTaq As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtNewTag As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblRemovalNote As System.Windows.Forms.Label
    Friend WithEvents btnScreenKeyboard As System.Windows.Forms.Button
    Friend WithEvents imglstIcons As System.Windows.Forms.ImageList
End Class
