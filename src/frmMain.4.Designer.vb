Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblTasksEditSettings.Location = New System.Drawing.Point(8, 262)
        Me.lblTasksEditSettings.Name = "lblTasksEditSettings"
        Me.lblTasksEditSettings.Size = New System.Drawing.Size(205, 15)
        Me.lblTasksEditSettings.TabIndex = 12
        Me.lblTasksEditSettings.Text = "       Edit Task Settings..."
        Me.lblTasksEditSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTasksEditSettings.Visible = False
        '
        'lblSubHeading5
        '
        Me.lblSubHeading5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading5.Image = CType(resources.GetObject("lblSubHeading5.Image"), System.Drawing.Image)
        Me.lblSubHeading5.Location = New System.Drawing.Point(8, 46)
        Me.lblSubHeading5.Name = "lblSubHeading5"
        Me.lblSubHeading5.Size = New System.Drawing.Size(447, 19)
        Me.lblSubHeading5.TabIndex = 6
        Me.lblSubHeading5.Text = "Due Tasks"
        '
        'lvWelcomeTasks
        '
        Me.lvWelcomeTasks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvWelcomeTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lvWelcomeTasks.FullRowSelect = True
        Me.lvWelcomeTasks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvWelcomeTasks.Location = New System.Drawing.Point(11, 68)
        Me.lvWelcomeTasks.MultiSelect = False
        Me.lvWelcomeTasks.Name = "lvWelcomeTasks"
        Me.lvWelcomeTasks.Size = New System.Drawing.Size(438, 114)
        Me.lvWelcomeTasks.SmallImageList = Me.imglstMenus
        Me.lvWelcomeTasks.TabIndex = 5
        Me.lvWelcomeTasks.UseCompatibleStateImageBehavior = False
        Me.lvWelcomeTasks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Date"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "File"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Folder"
        '
        'lblSubHeading4
        '
        Me.lblSubHeading4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading4.Image = CType(resources.GetObject("lblSubHeading4.Image"), System.Drawing.Image)
        Me.lblSubHeading4.Location = New System.Drawing.Point(11, 192)
        Me.lblSubHeading4.Name = "lblSubHeading4"
        Me.lblSubHeading4.Size = New System.Drawing.Size(447, 19)
        Me.lblSubHeading4.TabIndex = 4
        Me.lblSubHeading4.Text = "Common Tasks"
        '
        'lblTasksGotoTasks
        '
        Me.lblTasksGotoTasks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTasksGotoTasks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblTasksGotoTasks.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTasksGotoTasks.ImageIndex = 1
        Me.lblTasksGotoTasks.ImageList = Me.imglstMenus
        Me.lblTasksGotoTasks.Location = New System.Drawing.Point(8, 240)
        Me.lblTasksGotoTasks.Name = "lblTasksGotoTasks"
        Me.lblTasksGotoTasks.Size = New System.Drawing.Size(205, 15)
        Me.lblTasksGotoTasks.TabIndex = 3
        Me.lblTasksGotoTasks.Text = "       Go to Tasks"
        Me.lblTasksGotoTasks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTasksNew
        '
        Me.lblTasksNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTasksNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblTasksNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTasksNew.ImageIndex = 9
        Me.lblTasksNew.ImageList = Me.imglstMenus
        Me.lblTasksNew.Location = New System.Drawing.Point(8, 218)
        Me.lblTasksNew.Name = "lblTasksNew"
        Me.lblTasksNew.Size = New System.Drawing.Size(205, 15)
        Me.lblTasksNew.TabIndex = 1
        Me.lblTasksNew.Text = "       Create New Task..."
        Me.lblTasksNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionTasks
        '
        Me.lblCaptionTasks.AutoSize = True
        Me.lblCaptionTasks.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionTasks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionTasks.ForeColor = System.Drawing.Color.White
        Me.lblCaptionTasks.Location = New System.Drawing.Point(41, 5)
        Me.lblCaptionTasks.Name = "lblCaptionTasks"
        Me.lblCaptionTasks.Size = New System.Drawing.Size(41, 13)
        Me.lblCaptionTasks.TabIndex = 0
        Me.lblCaptionTasks.Text = "Tasks"
        '
        'pnlWelcomeStudy
        '
        Me.pnlWelcomeStudy.BackgroundImage = CType(resources.GetObject("pnlWelcomeStudy.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeStudy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeStudy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyGotoSettings)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyRecentFile4)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyRecentFile3)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyRecentFile2)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyRecentFile1)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyRecentFile0)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblSubHeading3)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblSubHeading2)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyGotoStudy)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblStudyOpenFile)
        Me.pnlWelcomeStudy.Controls.Add(Me.lblCaptionStudy)
        Me.pnlWelcomeStudy.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeStudy.Location = New System.Drawing.Point(4, 324)
        Me.pnlWelcomeStudy.Name = "pnlWelcomeStudy"
        Me.pnlWelcomeStudy.Size = New System.Drawing.Size(230, 288)
        Me.pnlWelcomeStudy.TabIndex = 1
        '
        'lblStudyGotoSettings
        '
        Me.lblStudyGotoSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyGotoSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyGotoSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyGotoSettings.ImageIndex = 12
        Me.lblStudyGotoSettings.ImageList = Me.imglstMenus
        Me.lblStudyGotoSettings.Location = New System.Drawing.Point(8, 261)
        Me.lblStudyGotoSettings.Name = "lblStudyGotoSettings"
        Me.lblStudyGotoSettings.Size = New System.Drawing.Size(205, 15)
        Me.lblStudyGotoSettings.TabIndex = 12
        Me.lblStudyGotoSettings.Text = "       Edit Study Settings..."
        Me.lblStudyGotoSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyRecentFile4
        '
        Me.lblStudyRecentFile4.AutoEllipsis = True
        Me.lblStudyRecentFile4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyRecentFile4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyRecentFile4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyRecentFile4.ImageIndex = 8
        Me.lblStudyRecentFile4.ImageList = Me.imglstMenus
        Me.lblStudyRecentFile4.Location = New System.Drawing.Point(8, 155)
        Me.lblStudyRecentFile4.Name = "lblStudyRecentFile4"
        Me.lblStudyRecentFile4.Size = New System.Drawing.Size(205, 18)
        Me.lblStudyRecentFile4.TabIndex = 10
        Me.lblStudyRecentFile4.Text = "       File0"
        Me.lblStudyRecentFile4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyRecentFile3
        '
        Me.lblStudyRecentFile3.AutoEllipsis = True
        Me.lblStudyRecentFile3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyRecentFile3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyRecentFile3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyRecentFile3.ImageIndex = 8
        Me.lblStudyRecentFile3.ImageList = Me.imglstMenus
        Me.lblStudyRecentFile3.Location = New System.Drawing.Point(8, 133)
        Me.lblStudyRecentFile3.Name = "lblStudyRecentFile3"
        Me.lblStudyRecentFile3.Size = New System.Drawing.Size(205, 18)
        Me.lblStudyRecentFile3.TabIndex = 9
        Me.lblStudyRecentFile3.Text = "       File0"
        Me.lblStudyRecentFile3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyRecentFile2
        '
        Me.lblStudyRecentFile2.AutoEllipsis = True
        Me.lblStudyRecentFile2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyRecentFile2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyRecentFile2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyRecentFile2.ImageIndex = 8
        Me.lblStudyRecentFile2.ImageList = Me.imglstMenus
        Me.lblStudyRecentFile2.Location = New System.Drawing.Point(8, 111)
        Me.lblStudyRecentFile2.Name = "lblStudyRecentFile2"
        Me.lblStudyRecentFile2.Size = New System.Drawing.Size(205, 18)
        Me.lblStudyRecentFile2.TabIndex = 8
        Me.lblStudyRecentFile2.Text = "       File0"
        Me.lblStudyRecentFile2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyRecentFile1
        '
        Me.lblStudyRecentFile1.AutoEllipsis = True
        Me.lblStudyRecentFile1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyRecentFile1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyRecentFile1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyRecentFile1.ImageIndex = 8
        Me.lblStudyRecentFile1.ImageList = Me.imglstMenus
        Me.lblStudyRecentFile1.Location = New System.Drawing.Point(8, 90)
        Me.lblStudyRecentFile1.Name = "lblStudyRecentFile1"
        Me.lblStudyRecentFile1.Size = New System.Drawing.Size(205, 18)
        Me.lblStudyRecentFile1.TabIndex = 7
        Me.lblStudyRecentFile1.Text = "       File0"
        Me.lblStudyRecentFile1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyRecentFile0
        '
        Me.lblStudyRecentFile0.AutoEllipsis = True
        Me.lblStudyRecentFile0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyRecentFile0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyRecentFile0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyRecentFile0.ImageIndex = 8
        Me.lblStudyRecentFile0.ImageList = Me.imglstMenus
        Me.lblStudyRecentFile0.Location = New System.Drawing.Point(8, 70)
        Me.lblStudyRecentFile0.Name = "lblStudyRecentFile0"
        Me.lblStudyRecentFile0.Size = New System.Drawing.Size(205, 18)
        Me.lblStudyRecentFile0.TabIndex = 6
        Me.lblStudyRecentFile0.Text = "       File0"
        Me.lblStudyRecentFile0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubHeading3
        '
        Me.lblSubHeading3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading3.Image = CType(resources.GetObject("lblSubHeading3.Image"), System.Drawing.Image)
        Me.lblSubHeading3.Location = New System.Drawing.Point(8, 46)
        Me.lblSubHeading3.Name = "lblSubHeading3"
        Me.lblSubHeading3.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading3.TabIndex = 5
        Me.lblSubHeading3.Text = "Recent Files"
        '
        'lblSubHeading2
        '
        Me.lblSubHeading2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading2.Image = CType(resources.GetObject("lblSubHeading2.Image"), System.Drawing.Image)
        Me.lblSubHeading2.Location = New System.Drawing.Point(11, 192)
        Me.lblSubHeading2.Name = "lblSubHeading2"
        Me.lblSubHeading2.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading2.TabIndex = 4
        Me.lblSubHeading2.Text = "Common Tasks"
        '
        'lblStudyGotoStudy
        '
        Me.lblStudyGotoStudy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyGotoStudy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyGotoStudy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyGotoStudy.ImageIndex = 11
        Me.lblStudyGotoStudy.ImageList = Me.imglstMenus
        Me.lblStudyGotoStudy.Location = New System.Drawing.Point(8, 239)
        Me.lblStudyGotoStudy.Name = "lblStudyGotoStudy"
        Me.lblStudyGotoStudy.Size = New System.Drawing.Size(205, 15)
        Me.lblStudyGotoStudy.TabIndex = 3
        Me.lblStudyGotoStudy.Text = "       Study FlashCards"
        Me.lblStudyGotoStudy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStudyOpenFile
        '
        Me.lblStudyOpenFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStudyOpenFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblStudyOpenFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStudyOpenFile.ImageIndex = 6
        Me.lblStudyOpenFile.ImageList = Me.imglstMenus
        Me.lblStudyOpenFile.Location = New System.Drawing.Point(8, 217)
        Me.lblStudyOpenFile.Name = "lblStudyOpenFile"
        Me.lblStudyOpenFile.Size = New System.Drawing.Size(205, 15)
        Me.lblStudyOpenFile.TabIndex = 2
        Me.lblStudyOpenFile.Text = "       Open FlashCard File..."
        Me.lblStudyOpenFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionStudy
        '
        Me.lblCaptionStudy.AutoSize = True
        Me.lblCaptionStudy.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionStudy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionStudy.ForeColor = System.Drawing.Color.White
        Me.lblCaptionStudy.Location = New System.Drawing.Point(41, 5)
        Me.lblCaptionStudy.Name = "lblCaptionStudy"
        Me.lblCaptionStudy.Size = New System.Drawing.Size(39, 13)
        Me.lblCaptionStudy.TabIndex = 0
        Me.lblCaptionStudy.Text = "Study"
        '
        'pnlWelcomeEditor
        '
        Me.pnlWelcomeEditor.BackgroundImage = CType(resources.GetObject("pnlWelcomeEditor.BackgroundImage"), System.Drawing.Image)
        Me.pnlWelcomeEditor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlWelcomeEditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorGotoSettings)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorRecentFile4)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorRecentFile3)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorRecentFile2)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorRecentFile1)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorRecentFile0)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblSubHeading1)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblSubHeading0)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorGotoEditor)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorOpenFile)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblEditorNewFile)
        Me.pnlWelcomeEditor.Controls.Add(Me.lblCaptionEditor)
        Me.pnlWelcomeEditor.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWelcomeEditor.Location = New System.Drawing.Point(4, 4)
        Me.pnlWelcomeEditor.Name = "pnlWelcomeEditor"
        Me.pnlWelcomeEditor.Size = New System.Drawing.Size(230, 311)
        Me.pnlWelcomeEditor.TabIndex = 0
        '
        'lblEditorGotoSettings
        '
        Me.lblEditorGotoSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorGotoSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorGotoSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorGotoSettings.ImageIndex = 12
        Me.lblEditorGotoSettings.ImageList = Me.imglstMenus
        Me.lblEditorGotoSettings.Location = New System.Drawing.Point(8, 284)
        Me.lblEditorGotoSettings.Name = "lblEditorGotoSettings"
        Me.lblEditorGotoSettings.Size = New System.Drawing.Size(205, 15)
        Me.lblEditorGotoSettings.TabIndex = 11
        Me.lblEditorGotoSettings.Text = "       Edit Editor Settings..."
        Me.lblEditorGotoSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorRecentFile4
        '
        Me.lblEditorRecentFile4.AutoEllipsis = True
        Me.lblEditorRecentFile4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorRecentFile4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorRecentFile4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorRecentFile4.ImageIndex = 8
        Me.lblEditorRecentFile4.ImageList = Me.imglstMenus
        Me.lblEditorRecentFile4.Location = New System.Drawing.Point(8, 155)
        Me.lblEditorRecentFile4.Name = "lblEditorRecentFile4"
        Me.lblEditorRecentFile4.Size = New System.Drawing.Size(205, 18)
        Me.lblEditorRecentFile4.TabIndex = 10
        Me.lblEditorRecentFile4.Text = "       File0"
        Me.lblEditorRecentFile4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorRecentFile3
        '
        Me.lblEditorRecentFile3.AutoEllipsis = True
        Me.lblEditorRecentFile3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorRecentFile3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorRecentFile3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorRecentFile3.ImageIndex = 8
        Me.lblEditorRecentFile3.ImageList = Me.imglstMenus
        Me.lblEditorRecentFile3.Location = New System.Drawing.Point(8, 133)
        Me.lblEditorRecentFile3.Name = "lblEditorRecentFile3"
        Me.lblEditorRecentFile3.Size = New System.Drawing.Size(205, 18)
        Me.lblEditorRecentFile3.TabIndex = 9
        Me.lblEditorRecentFile3.Text = "       File0"
        Me.lblEditorRecentFile3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorRecentFile2
        '
        Me.lblEditorRecentFile2.AutoEllipsis = True
        Me.lblEditorRecentFile2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorRecentFile2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorRecentFile2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorRecentFile2.ImageIndex = 8
        Me.lblEditorRecentFile2.ImageList = Me.imglstMenus
        Me.lblEditorRecentFile2.Location = New System.Drawing.Point(8, 111)
        Me.lblEditorRecentFile2.Name = "lblEditorRecentFile2"
        Me.lblEditorRecentFile2.Size = New System.Drawing.Size(205, 18)
        Me.lblEditorRecentFile2.TabIndex = 8
        Me.lblEditorRecentFile2.Text = "       File0"
        Me.lblEditorRecentFile2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorRecentFile1
        '
        Me.lblEditorRecentFile1.AutoEllipsis = True
        Me.lblEditorRecentFile1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorRecentFile1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorRecentFile1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorRecentFile1.ImageIndex = 8
        Me.lblEditorRecentFile1.ImageList = Me.imglstMenus
        Me.lblEditorRecentFile1.Location = New System.Drawing.Point(8, 90)
        Me.lblEditorRecentFile1.Name = "lblEditorRecentFile1"
        Me.lblEditorRecentFile1.Size = New System.Drawing.Size(205, 18)
        Me.lblEditorRecentFile1.TabIndex = 7
        Me.lblEditorRecentFile1.Text = "       File0"
        Me.lblEditorRecentFile1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorRecentFile0
        '
        Me.lblEditorRecentFile0.AutoEllipsis = True
        Me.lblEditorRecentFile0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorRecentFile0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorRecentFile0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorRecentFile0.ImageIndex = 8
        Me.lblEditorRecentFile0.ImageList = Me.imglstMenus
        Me.lblEditorRecentFile0.Location = New System.Drawing.Point(8, 70)
        Me.lblEditorRecentFile0.Name = "lblEditorRecentFile0"
        Me.lblEditorRecentFile0.Size = New System.Drawing.Size(205, 18)
        Me.lblEditorRecentFile0.TabIndex = 6
        Me.lblEditorRecentFile0.Text = "       File0"
        Me.lblEditorRecentFile0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubHeading1
        '
        Me.lblSubHeading1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading1.Image = CType(resources.GetObject("lblSubHeading1.Image"), System.Drawing.Image)
        Me.lblSubHeading1.Location = New System.Drawing.Point(8, 46)
        Me.lblSubHeading1.Name = "lblSubHeading1"
        Me.lblSubHeading1.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading1.TabIndex = 5
        Me.lblSubHeading1.Text = "Recent Files"
        '
        'lblSubHeading0
        '
        Me.lblSubHeading0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading0.Image = CType(resources.GetObject("lblSubHeading0.Image"), System.Drawing.Image)
        Me.lblSubHeading0.Location = New System.Drawing.Point(11, 192)
        Me.lblSubHeading0.Name = "lblSubHeading0"
        Me.lblSubHeading0.Size = New System.Drawing.Size(214, 19)
        Me.lblSubHeading0.TabIndex = 4
        Me.lblSubHeading0.Text = "Common Tasks"
        '
        'lblEditorGotoEditor
        '
        Me.lblEditorGotoEditor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorGotoEditor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorGotoEditor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorGotoEditor.ImageIndex = 10
        Me.lblEditorGotoEditor.ImageList = Me.imglstMenus
        Me.lblEditorGotoEditor.Location = New System.Drawing.Point(8, 262)
        Me.lblEditorGotoEditor.Name = "lblEditorGotoEditor"
        Me.lblEditorGotoEditor.Size = New System.Drawing.Size(205, 15)
        Me.lblEditorGotoEditor.TabIndex = 3
        Me.lblEditorGotoEditor.Text = "       Edit FlashCards"
        Me.lblEditorGotoEditor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorOpenFile
        '
        Me.lblEditorOpenFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorOpenFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorOpenFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorOpenFile.ImageIndex = 6
        Me.lblEditorOpenFile.ImageList = Me.imglstMenus
        Me.lblEditorOpenFile.Location = New System.Drawing.Point(8, 240)
        Me.lblEditorOpenFile.Name = "lblEditorOpenFile"
        Me.lblEditorOpenFile.Size = New System.Drawing.Size(205, 15)
        Me.lblEditorOpenFile.TabIndex = 2
        Me.lblEditorOpenFile.Text = "       Open FlashCard File..."
        Me.lblEditorOpenFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEditorNewFile
        '
        Me.lblEditorNewFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditorNewFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblEditorNewFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEditorNewFile.ImageIndex = 9
        Me.lblEditorNewFile.ImageList = Me.imglstMenus
        Me.lblEditorNewFile.Location = New System.Drawing.Point(8, 218)
        Me.lblEditorNewFile.Name = "lblEditorNewFile"
        Me.lblEditorNewFile.Size = New System.Drawing.Size(205, 15)
        Me.lblEditorNewFile.TabIndex = 1
        Me.lblEditorNewFile.Text = "       Create New FlashCards File"
        Me.lblEditorNewFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionEditor
        '
        Me.lblCaptionEditor.AutoSize = True
        Me.lblCaptionEditor.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionEditor.ForeColor = System.Drawing.Color.White
        Me.lblCaptionEditor.Location = New System.Drawing.Point(41, 5)
        Me.lblCaptionEditor.Name = "lblCaptionEditor"
        Me.lblCaptionEditor.Size = New System.Drawing.Size(40, 13)
        Me.lblCaptionEditor.TabIndex = 0
        Me.lblCaptionEditor.Text = "Editor"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'AutoSaveTimer
        '
        Me.AutoSaveTimer.Interval = 1000
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'pnlOnlineArchive
        '
        Me.pnlOnlineArchive.Controls.Add(Me.webbrowser)
        Me.pnlOnlineArchive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOnlineArchive.Location = New System.Drawing.Point(38, 49)
        Me.pnlOnlineArchive.Name = "pnlOnlineArchive"
        Me.pnlOnlineArchive.Size = New System.Drawing.Size(923, 633)
        Me.pnlOnlineArchive.TabIndex = 10
        Me.pnlOnlineArchive.Visible = False
        '
        'webbrowser
        '
        Me.webbrowser.AllowWebBrowserDrop = False
        Me.webbrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webbrowser.IsWebBrowserContextMenuEnabled = False
        Me.webbrowser.Location = New System.Drawing.Point(0, 0)
        Me.webbrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webbrowser.Name = "webbrowser"
        Me.webbrowser.ScriptErrorsSuppressed = True
        Me.webbrowser.Size = New System.Drawing.Size(923, 633)
        Me.webbrowser.TabIndex = 0
        Me.webbrowser.Url = New System.Uri("", System.UriKind.Relative)
        Me.webbrowser.WebBrowserShortcutsEnabled = False
        '
        'TimerRecording
        '
        Me.TimerRecording.Interval = 1000
        '
        'imglstCardBox
        '
        Me.imglstCardBox.ImageStream = CType(resources.GetObject("imglstCardBox.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstCardBox.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstCardBox.Images.SetKeyName(0, "cardbox_00.jpg")
        Me.imglstCardBox.Images.SetKeyName(1, "cardbox_01.jpg")
        Me.imglstCardBox.Images.SetKeyName(2, "cardbox_02.jpg")
        Me.imglstCardBox.Images.SetKeyName(3, "cardbox_03.jpg")
        Me.imglstCardBox.Images.SetKeyName(4, "cardbox_04.jpg")
        Me.imglstCardBox.Images.SetKeyName(5, "cardbox_05.jpg")
        Me.imglstCardBox.Images.SetKeyName(6, "cardbox_06.jpg")
        Me.imglstCardBox.Images.SetKeyName(7, "cardbox_07.jpg")
        Me.imglstCardBox.Images.SetKeyName(8, "cardbox_08.jpg")
        Me.imglstCardBox.Images.SetKeyName(9, "cardbox_09.jpg")
        Me.imglstCardBox.Images.SetKeyName(10, "cardbox_10.jpg")
        '
        'imglstDownloads
        '
        Me.imglstDownloads.ImageStream = CType(resources.GetObject("imglstDownloads.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstDownloads.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstDownloads.Images.SetKeyName(0, "belvaza file_16.bmp")
        Me.imglstDownloads.Images.SetKeyName(1, "Save.bmp")
        Me.imglstDownloads.Images.SetKeyName(2, "Delete.bmp")
        Me.imglstDownloads.Images.SetKeyName(3, "OpenFolder.bmp")
        Me.imglstDownloads.Images.SetKeyName(4, "update package_16.png")
        Me.imglstDownloads.Images.SetKeyName(5, "Play.bmp")
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'fsWatcherFiles
        '
        Me.fsWatcherFiles.EnableRaisingEvents = True
        Me.fsWatcherFiles.IncludeSubdirectories = True
        Me.fsWatcherFiles.SynchronizingObject = Me
        '
        'fsWatcherFolders
        '
        Me.fsWatcherFolders.EnableRaisingEvents = True
        Me.fsWatcherFolders.IncludeSubdirectories = True
        Me.fsWatcherFolders.SynchronizingObject = Me
        '
        'imglstDownloads32
        '
        Me.imglstDownloads32.ImageStream = CType(resources.GetObject("imglstDownloads32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstDownloads32.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstDownloads32.Images.SetKeyName(0, "update package_32.png")
        Me.imglstDownloads32.Images.SetKeyName(1, "belvaza file_32.bmp")
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "belvaza_flashcards_2.chm"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(961, 704)
        Me.Controls.Add(Me.pnlOnlineArchive)
        Me.Controls.Add(Me.pnlStudy)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlManage)
        Me.Controls.Add(Me.pnlTasks)
        Me.Controls.Add(Me.pnlWelcome)
        Me.Controls.Add(Me.TSSideBar)
        Me.Controls.Add(Me.TSMain)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MSMain)
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "frmMain"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Text = "BelvaZa 2.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MSMain.ResumeLayout(False)
        Me.MSMain.PerformLayout()
        Me.TSMain.ResumeLayout(False)
        Me.TSMain.PerformLayout()
        Me.TSSideBar.ResumeLayout(False)
        Me.TSSideBar.PerformLayout()
        Me.pnlTasks.ResumeLayout(False)
        Me.ctxmenuTasks.ResumeLayout(False)
        Me.pnlManage.ResumeLayout(False)
        Me.tbcManageFiles.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.spContainerManager.Panel1.ResumeLayout(False)
        Me.spContainerManager.Panel2.ResumeLayout(False)
        Me.spContainerManager.ResumeLayout(False)
        Me.ctxmenuManager.ResumeLayout(False)
        Me.FileData.ResumeLayout(False)
        Me.FileData.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.pnlDownloads.ResumeLayout(False)
        Me.pnlEdit.ResumeLayout(False)
        Me.PanelCard.ResumeLayout(False)
        Me.PanelCard.PerformLayout()
        CType(Me.picIconText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconReferences, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconAudio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbcCardTabs.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ctxmenuText.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ImagesSplitContainer.Panel1.ResumeLayout(False)
        Me.ImagesSplitContainer.Panel2.ResumeLayout(False)
        Me.ImagesSplitContainer.ResumeLayout(False)
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsPictureTools.ResumeLayout(False)
        Me.tsPictureTools.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tsAudioTools.ResumeLayout(False)
        Me.tsAudioTools.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.Table, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsTablesTool.ResumeLayout(False)
        Me.tsTablesTool.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tsSources.ResumeLayout(False)
        Me.tsSources.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.pnlCloseButton.ResumeLayout(False)
        Me.pnlCloseButton.PerformLayout()
        Me.gbTools.ResumeLayout(False)
        Me.gbTools.PerformLayout()
        Me.pnlFolderStats.ResumeLayout(False)
        Me.pnlFolderStats.PerformLayout()
        Me.pnlCardBox.ResumeLayout(False)
        CType(Me.picCardBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsQuickSearch.ResumeLayout(False)
        Me.tsQuickSearch.PerformLayout()
        Me.tsNavigation0.ResumeLayout(False)
        Me.tsNavigation0.PerformLayout()
        Me.tsFormatSub2.ResumeLayout(False)
        Me.tsFormatSub2.PerformLayout()
        Me.tsFormatSub.ResumeLayout(False)
        Me.tsFormatSub.PerformLayout()
        Me.tsFormatMain.ResumeLayout(False)
        Me.tsFormatMain.PerformLayout()
        Me.tsToolsMain3.ResumeLayout(False)
        Me.tsToolsMain3.PerformLayout()
        Me.tsToolsMain4.ResumeLayout(False)
        Me.tsToolsMain4.PerformLayout()
        Me.tsToolsMain2.ResumeLayout(False)
        Me.tsToolsMain2.PerformLayout()
        Me.tsNavigation1.ResumeLayout(False)
        Me.tsNavigation1.PerformLayout()
        Me.tcFileTabs.ResumeLayout(False)
        Me.pnlWelcome.ResumeLayout(False)
        Me.pnlWelcomeDownloads.ResumeLayout(False)
        Me.pnlWelcomeDownloads.PerformLayout()
        Me.pnlWelcomeProVersion.ResumeLayout(False)
        Me.pnlWelcomeProVersion.PerformLayout()
        Me.pnlWelcomeHelp.ResumeLayout(False)
        Me.pnlWelcomeHelp.PerformLayout()
        Me.pnlWelcomeNews.ResumeLayout(False)
        Me.pnlWelcomeNews.PerformLayout()
        Me.pnlWelcomeTasks.ResumeLayout(False)
        Me.pnlWelcomeTasks.PerformLayout()
        Me.pnlWelcomeStudy.ResumeLayout(False)
        Me.pnlWelcomeStudy.PerformLayout()
        Me.pnlWelcomeEditor.ResumeLayout(False)
        Me.pnlWelcomeEditor.PerformLayout()
        Me.pnlOnlineArchive.ResumeLayout(False)
        CType(Me.fsWatcherFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fsWatcherFolders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
