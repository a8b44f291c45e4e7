<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskEdit))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.imglstButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.txtToDo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbFolder = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optRecurrent = New System.Windows.Forms.RadioButton
        Me.optUnique = New System.Windows.Forms.RadioButton
        Me.gbRecEnd = New System.Windows.Forms.GroupBox
        Me.dtpEndByDate = New System.Windows.Forms.DateTimePicker
        Me.optEndByDate = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.numXOccurrences = New System.Windows.Forms.NumericUpDown
        Me.optAfterXOccurrences = New System.Windows.Forms.RadioButton
        Me.optNoEnd = New System.Windows.Forms.RadioButton
        Me.gbRecPattern = New System.Windows.Forms.GroupBox
        Me.tbcRecPattern = New System.Windows.Forms.TabControl
        Me.tabDaily = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.numXDay = New System.Windows.Forms.NumericUpDown
        Me.optEveryXDay = New System.Windows.Forms.RadioButton
        Me.optEveryWorkingDay = New System.Windows.Forms.RadioButton
        Me.optEveryday = New System.Windows.Forms.RadioButton
        Me.tabWeekly = New System.Windows.Forms.TabPage
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.numXWeek = New System.Windows.Forms.NumericUpDown
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.tabMonthly = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.numXMonth = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.numXDay2 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.tabYearly = New System.Windows.Forms.TabPage
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.numXDay3 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.mcCalendar = New System.Windows.Forms.MonthCalendar
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbRecEnd.SuspendLayout()
        CType(Me.numXOccurrences, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRecPattern.SuspendLayout()
        Me.tbcRecPattern.SuspendLayout()
        Me.tabDaily.SuspendLayout()
        CType(Me.numXDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWeekly.SuspendLayout()
        CType(Me.numXWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMonthly.SuspendLayout()
        CType(Me.numXMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numXDay2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabYearly.SuspendLayout()
        CType(Me.numXDay3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(380, 527)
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
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Date:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "File:"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(223, 38)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(261, 20)
        Me.txtFilePath.TabIndex = 4
        '
        'cmdBrowse
        '
        Me.cmdBrowse.ImageIndex = 0
        Me.cmdBrowse.ImageList = Me.imglstButtons
        Me.cmdBrowse.Location = New System.Drawing.Point(490, 38)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(36, 20)
        Me.cmdBrowse.TabIndex = 5
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'imglstButtons
        '
        Me.imglstButtons.ImageStream = CType(resources.GetObject("imglstButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstButtons.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstButtons.Images.SetKeyName(0, "OpenFolder.bmp")
        '
        'txtToDo
        '
        Me.txtToDo.Location = New System.Drawing.Point(223, 90)
        Me.txtToDo.Multiline = True
        Me.txtToDo.Name = "txtToDo"
        Me.txtToDo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtToDo.Size = New System.Drawing.Size(303, 53)
        Me.txtToDo.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "To Do:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Folder:"
        '
        'cmbFolder
        '
        Me.cmbFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFolder.FormattingEnabled = True
        Me.cmbFolder.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbFolder.Location = New System.Drawing.Point(223, 172)
        Me.cmbFolder.Name = "cmbFolder"
        Me.cmbFolder.Size = New System.Drawing.Size(303, 21)
        Me.cmbFolder.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optRecurrent)
        Me.GroupBox1.Controls.Add(Me.optUnique)
        Me.GroupBox1.Controls.Add(Me.gbRecEnd)
        Me.GroupBox1.Controls.Add(Me.gbRecPattern)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 205)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 310)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Task Type"
        '
        'optRecurrent
        '
        Me.optRecurrent.AutoSize = True
        Me.optRecurrent.Location = New System.Drawing.Point(79, 18)
        Me.optRecurrent.Name = "optRecurrent"
        Me.optRecurrent.Size = New System.Drawing.Size(67, 17)
        Me.optRecurrent.TabIndex = 3
        Me.optRecurrent.Text = "recurrent"
        Me.optRecurrent.UseVisualStyleBackColor = True
        '
        'optUnique
        '
        Me.optUnique.AutoSize = True
        Me.optUnique.Checked = True
        Me.optUnique.Location = New System.Drawing.Point(13, 19)
        Me.optUnique.Name = "optUnique"
        Me.optUnique.Size = New System.Drawing.Size(57, 17)
        Me.optUnique.TabIndex = 2
        Me.optUnique.TabStop = True
        Me.optUnique.Text = "unique"
        Me.optUnique.UseVisualStyleBackColor = True
        '
        'gbRecEnd
        '
        Me.gbRecEnd.Controls.Add(Me.dtpEndByDate)
        Me.gbRecEnd.Controls.Add(Me.optEndByDate)
        Me.gbRecEnd.Controls.Add(Me.Label10)
        Me.gbRecEnd.Controls.Add(Me.numXOccurrences)
        Me.gbRecEnd.Controls.Add(Me.optAfterXOccurrences)
        Me.gbRecEnd.Controls.Add(Me.optNoEnd)
        Me.gbRecEnd.Enabled = False
        Me.gbRecEnd.Location = New System.Drawing.Point(7, 203)
        Me.gbRecEnd.Name = "gbRecEnd"
        Me.gbRecEnd.Size = New System.Drawing.Size(498, 99)
        Me.gbRecEnd.TabIndex = 1
        Me.gbRecEnd.TabStop = False
        Me.gbRecEnd.Text = "End of Recurrency"
        '
        'dtpEndByDate
        '
        Me.dtpEndByDate.Enabled = False
        Me.dtpEndByDate.Location = New System.Drawing.Point(67, 68)
        Me.dtpEndByDate.Name = "dtpEndByDate"
        Me.dtpEndByDate.Size = New System.Drawing.Size(257, 20)
        Me.dtpEndByDate.TabIndex = 6
        '
        'optEndByDate
        '
        Me.optEndByDate.AutoSize = True
        Me.optEndByDate.Location = New System.Drawing.Point(15, 70)
        Me.optEndByDate.Name = "optEndByDate"
        Me.optEndByDate.Size = New System.Drawing.Size(36, 17)
        Me.optEndByDate.TabIndex = 5
        Me.optEndByDate.Text = "by"
        Me.optEndByDate.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(117, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "occurrences"
        '
        'numXOccurrences
        '
        Me.numXOccurrences.Enabled = False
        Me.numXOccurrences.Location = New System.Drawing.Point(67, 42)
        Me.numXOccurrences.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numXOccurrences.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numXOccurrences.Name = "numXOccurrences"
        Me.numXOccurrences.Size = New System.Drawing.Size(44, 20)
        Me.numXOccurrences.TabIndex = 3
        Me.numXOccurrences.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'optAfterXOccurrences
        '
        Me.optAfterXOccurrences.AutoSize = True
        Me.optAfterXOccurrences.Location = New System.Drawing.Point(15, 42)
        Me.optAfterXOccurrences.Name = "optAfterXOccurrences"
        Me.optAfterXOccurrences.Size = New System.Drawing.Size(46, 17)
        Me.optAfterXOccurrences.TabIndex = 2
        Me.optAfterXOccurrences.Text = "after"
        Me.optAfterXOccurrences.UseVisualStyleBackColor = True
        '
        'optNoEnd
        '
        Me.optNoEnd.AutoSize = True
        Me.optNoEnd.Checked = True
        Me.optNoEnd.Location = New System.Drawing.Point(15, 19)
        Me.optNoEnd.Name = "optNoEnd"
        Me.optNoEnd.Size = New System.Drawing.Size(84, 17)
        Me.optNoEnd.TabIndex = 1
        Me.optNoEnd.TabStop = True
        Me.optNoEnd.Text = "No end date"
        Me.optNoEnd.UseVisualStyleBackColor = True
        '
        'gbRecPattern
        '
        Me.gbRecPattern.Controls.Add(Me.tbcRecPattern)
        Me.gbRecPattern.Enabled = False
        Me.gbRecPattern.Location = New System.Drawing.Point(6, 41)
        Me.gbRecPattern.Name = "gbRecPattern"
        Me.gbRecPattern.Size = New System.Drawing.Size(499, 156)
        Me.gbRecPattern.TabIndex = 0
        Me.gbRecPattern.TabStop = False
        Me.gbRecPattern.Text = "Recurrence Pattern"
        '
        'tbcRecPattern
        '
        Me.tbcRecPattern.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tbcRecPattern.Controls.Add(Me.tabDaily)
        Me.tbcRecPattern.Controls.Add(Me.tabWeekly)
        Me.tbcRecPattern.Controls.Add(Me.tabMonthly)
        Me.tbcRecPattern.Controls.Add(Me.tabYearly)
        Me.tbcRecPattern.Location = New System.Drawing.Point(6, 19)
        Me.tbcRecPattern.Multiline = True
        Me.tbcRecPattern.Name = "tbcRecPattern"
        Me.tbcRecPattern.SelectedIndex = 0
        Me.tbcRecPattern.Size = New System.Drawing.Size(487, 131)
        Me.tbcRecPattern.TabIndex = 0
        '
        'tabDaily
        '
        Me.tabDaily.Controls.Add(Me.Label5)
        Me.tabDaily.Controls.Add(Me.numXDay)
        Me.tabDaily.Controls.Add(Me.optEveryXDay)
        Me.tabDaily.Controls.Add(Me.optEveryWorkingDay)
        Me.tabDaily.Controls.Add(Me.optEveryday)
        Me.tabDaily.Location = New System.Drawing.Point(4, 25)
        Me.tabDaily.Name = "tabDaily"
        Me.tabDaily.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDaily.Size = New System.Drawing.Size(479, 102)
        Me.tabDaily.TabIndex = 0
        Me.tabDaily.Text = "Daily"
        Me.tabDaily.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(108, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "days"
        '
        'numXDay
        '
        Me.numXDay.Enabled = False
        Me.numXDay.Location = New System.Drawing.Point(63, 49)
        Me.numXDay.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numXDay.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numXDay.Name = "numXDay"
        Me.numXDay.Size = New System.Drawing.Size(39, 20)
        Me.numXDay.TabIndex = 3
        Me.numXDay.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'optEveryXDay
        '
        Me.optEveryXDay.AutoSize = True
        Me.optEveryXDay.Location = New System.Drawing.Point(6, 52)
        Me.optEveryXDay.Name = "optEveryXDay"
        Me.optEveryXDay.Size = New System.Drawing.Size(51, 17)
        Me.optEveryXDay.TabIndex = 2
        Me.optEveryXDay.Text = "every"
        Me.optEveryXDay.UseVisualStyleBackColor = True
        '
        'optEveryWorkingDay
        '
        Me.optEveryWorkingDay.AutoSize = True
        Me.optEveryWorkingDay.Location = New System.Drawing.Point(6, 29)
        Me.optEveryWorkingDay.Name = "optEveryWorkingDay"
        Me.optEveryWorkingDay.Size = New System.Drawing.Size(111, 17)
        Me.optEveryWorkingDay.TabIndex = 1
        Me.optEveryWorkingDay.Text = "every working day"
        Me.optEveryWorkingDay.UseVisualStyleBackColor = True
        '
        'optEveryday
        '
        Me.optEveryday.AutoSize = True
        Me.optEveryday.Checked = True
        Me.optEveryday.Location = New System.Drawing.Point(6, 6)
        Me.optEveryday.Name = "optEveryday"
        Me.optEveryday.Size = New System.Drawing.Size(68, 17)
        Me.optEveryday.TabIndex = 0
        Me.optEveryday.TabStop = True
        Me.optEveryday.Text = "everyday"
        Me.optEveryday.UseVisualStyleBackColor = True
        '
        'tabWeekly
        '
        Me.tabWeekly.Controls.Add(Me.chkSunday)
        Me.tabWeekly.Controls.Add(Me.chkSaturday)
        Me.tabWeekly.Controls.Add(Me.chkFriday)
        Me.tabWeekly.Controls.Add(Me.chkThursday)
        Me.tabWeekly.Controls.Add(Me.chkWednesday)
        Me.tabWeekly.Controls.Add(Me.chkTuesday)
        Me.tabWeekly.Controls.Add(Me.chkMonday)
        Me.tabWeekly.Controls.Add(Me.Label6)
        Me.tabWeekly.Controls.Add(Me.numXWeek)
        Me.tabWeekly.Controls.Add(Me.RadioButton1)
        Me.tabWeekly.Location = New System.Drawing.Point(4, 25)
        Me.tabWeekly.Name = "tabWeekly"
        Me.tabWeekly.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWeekly.Size = New System.Drawing.Size(479, 102)
        Me.tabWeekly.TabIndex = 1
        Me.tabWeekly.Text = "Weekly"
        Me.tabWeekly.UseVisualStyleBackColor = True
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Location = New System.Drawing.Point(250, 30)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(62, 17)
        Me.chkSunday.TabIndex = 13
        Me.chkSunday.Text = "Sunday"
        Me.chkSunday.UseVisualStyleBackColor = True
        '
        'chkSaturday
        '
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Location = New System.Drawing.Point(158, 79)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(68, 17)
        Me.chkSaturday.TabIndex = 12
        Me.chkSaturday.Text = "Saturday"
        Me.chkSaturday.UseVisualStyleBackColor = True
        '
        'chkFriday
        '
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Location = New System.Drawing.Point(158, 53)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(54, 17)
        Me.chkFriday.TabIndex = 11
        Me.chkFriday.Text = "Friday"
        Me.chkFriday.UseVisualStyleBackColor = True
        '
        'chkThursday
        '
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Location = New System.Drawing.Point(158, 30)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(70, 17)
        Me.chkThursday.TabIndex = 10
        Me.chkThursday.Text = "Thursday"
        Me.chkThursday.UseVisualStyleBackColor = True
        '
        'chkWednesday
        '
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Location = New System.Drawing.Point(63, 76)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(83, 17)
        Me.chkWednesday.TabIndex = 9
        Me.chkWednesday.Text = "Wednesday"
        Me.chkWednesday.UseVisualStyleBackColor = True
        '
        'chkTuesday
        '
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Location = New System.Drawing.Point(64, 53)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(67, 17)
        Me.chkTuesday.TabIndex = 8
        Me.chkTuesday.Text = "Tuesday"
        Me.chkTuesday.UseVisualStyleBackColor = True
        '
        'chkMonday
        '
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Location = New System.Drawing.Point(64, 30)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(64, 17)
        Me.chkMonday.TabIndex = 7
        Me.chkMonday.Text = "Monday"
        Me.chkMonday.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(108, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "weeks on"
        '
        'numXWeek
        '
        Me.numXWeek.Location = New System.Drawing.Point(63, 3)
        Me.numXWeek.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numXWeek.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numXWeek.Name = "numXWeek"
        Me.numXWeek.Size = New System.Drawing.Size(39, 20)
        Me.numXWeek.TabIndex = 5
        Me.numXWeek.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "every"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'tabMonthly
        '
        Me.tabMonthly.Controls.Add(Me.Label8)
        Me.tabMonthly.Controls.Add(Me.numXMonth)
        Me.tabMonthly.Controls.Add(Me.Label7)
        Me.tabMonthly.Controls.Add(Me.numXDay2)
        Me.tabMonthly.Controls.Add(Me.RadioButton2)
        Me.tabMonthly.Location = New System.Drawing.Point(4, 25)
        Me.tabMonthly.Name = "tabMonthly"
        Me.tabMonthly.Size = New System.Drawing.Size(479, 102)
        Me.tabMonthly.TabIndex = 2
        Me.tabMonthly.Text = "Monthly"
        Me.tabMonthly.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(281, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "month"
        '
        'numXMonth
        '
        Me.numXMonth.Location = New System.Drawing.Point(236, 6)
        Me.numXMonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numXMonth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numXMonth.Name = "numXMonth"
        Me.numXMonth.Size = New System.Drawing.Size(39, 20)
        Me.numXMonth.TabIndex = 10
        Me.numXMonth.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(112, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "st/nd/rd/th day of every"
        '
        'numXDay2
        '
        Me.numXDay2.Location = New System.Drawing.Point(67, 6)
        Me.numXDay2.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.numXDay2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numXDay2.Name = "numXDay2"
        Me.numXDay2.Size = New System.Drawing.Size(39, 20)
        Me.numXDay2.TabIndex = 8
        Me.numXDay2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "on the"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'tabYearly
        '
        Me.tabYearly.Controls.Add(Me.cmbMonth)
        Me.tabYearly.Controls.Add(Me.Label9)
        Me.tabYearly.Controls.Add(Me.numXDay3)
        Me.tabYearly.Controls.Add(Me.RadioButton3)
        Me.tabYearly.Location = New System.Drawing.Point(4, 25)
        Me.tabYearly.Name = "tabYearly"
        Me.tabYearly.Size = New System.Drawing.Size(479, 102)
        Me.tabYearly.TabIndex = 3
        Me.tabYearly.Text = "Yearly"
        Me.tabYearly.UseVisualStyleBackColor = True
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmbMonth.Location = New System.Drawing.Point(207, 5)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(122, 21)
        Me.cmbMonth.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(109, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "st/nd/rd/th day of"
        '
        'numXDay3
        '
        Me.numXDay3.Location = New System.Drawing.Point(64, 6)
        Me.numXDay3.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.numXDay3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numXDay3.Name = "numXDay3"
        Me.numXDay3.Size = New System.Drawing.Size(39, 20)
        Me.numXDay3.TabIndex = 11
        Me.numXDay3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton3.TabIndex = 10
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "on the"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'mcCalendar
        '
        Me.mcCalendar.Location = New System.Drawing.Point(15, 38)
        Me.mcCalendar.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.mcCalendar.MaxSelectionCount = 1
        Me.mcCalendar.MinDate = New Date(2008, 1, 1, 0, 0, 0, 0)
        Me.mcCalendar.Name = "mcCalendar"
        Me.mcCalendar.ShowWeekNumbers = True
        Me.mcCalendar.TabIndex = 12
        '
        'frmTaskEdit
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(538, 568)
        Me.Controls.Add(Me.mcCalendar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbFolder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtToDo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Task"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbRecEnd.ResumeLayout(False)
        Me.gbRecEnd.PerformLayout()
        CType(Me.numXOccurrences, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRecPattern.ResumeLayout(False)
        Me.tbcRecPattern.ResumeLayout(False)
        Me.tabDaily.ResumeLayout(False)
        Me.tabDaily.PerformLayout()
        CType(Me.numXDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWeekly.ResumeLayout(False)
        Me.tabWeekly.PerformLayout()
        CType(Me.numXWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMonthly.ResumeLayout(False)
        Me.tabMonthly.PerformLayout()
        CType(Me.numXMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numXDay2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabYearly.ResumeLayout(False)
        Me.tabYearly.PerformLayout()
        CType(Me.numXDay3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtToDo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbFolder As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbRecPattern As System.Windows.Forms.GroupBox
    Friend WithEvents tbcRecPattern As System.Windows.Forms.TabControl
    Friend WithEvents tabDaily As System.Windows.Forms.TabPage
    Friend WithEvents tabWeekly As System.Windows.Forms.TabPage
    Friend WithEvents tabMonthly As System.Windows.Forms.TabPage
    Friend WithEvents tabYearly As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numXDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents optEveryXDay As System.Windows.Forms.RadioButton
    Friend WithEvents optEveryWorkingDay As System.Windows.Forms.RadioButton
    Friend WithEvents optEveryday As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numXWeek As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numXMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numXDay2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numXDay3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents gbRecEnd As System.Windows.Forms.GroupBox
    Friend WithEvents numXOccurrences As System.Windows.Forms.NumericUpDown
    Friend WithEvents optAfterXOccurrences As System.Windows.Forms.RadioButton
    Friend WithEvents optNoEnd As System.Windows.Forms.RadioButton
    Friend WithEvents dtpEndByDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents optEndByDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents optUnique As System.Windows.Forms.RadioButton
    Friend WithEvents optRecurrent As System.Windows.Forms.RadioButton
    Friend WithEvents mcCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents imglstButtons As System.Windows.Forms.ImageList
End Class
