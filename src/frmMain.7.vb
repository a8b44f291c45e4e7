' Holds the main form's event handlers and helpers for the card-file editor, its mode switching,
' the auto-save countdown and shutdown. The shared state is Editor (the Files array, CurFileIndex
' and a saved ScreenKeyboard snapshot) and AppInfo.Mode. Several handlers follow the same order:
' save the visible card side, close the search window, record and close the screen keyboard, show
' a modal dialog, reopen the keyboard from the record, then reload the affected list. Closing a
' file removes it from Editor.Files by shifting entries down, and only then picks a new current
' index and shows its card. Toolbar and menu state is rebuilt from scratch for each mode.
Imports System.IO
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the file's dirty flag and drops the trailing asterisk by rewriting the whole tab
    ''' caption, using TargetFileName or the localized no-name text when the file has no target
    ''' name. The tab page at intFileIndex is taken to belong to Editor.Files(intFileIndex). A
    ''' caption without "*" is left as it is. Example: caption "Words*" with TargetFileName "Words"
    ''' becomes "Words".
    ''' </summary>
    Public Sub Editor_CardFile_NoChangesMade(ByVal intFileIndex As Integer)
        Editor.Files(intFileIndex).ChangedSinceLastSaving = False
        If tcFileTabs.TabPages(intFileIndex).Text.EndsWith("*") = True Then
            If Editor.Files(intFileIndex).TargetFileName = "" Then
                tcFileTabs.TabPages(intFileIndex).Text = My.Resources.MessageStrings.App_General_NoName
            Else
                tcFileTabs.TabPages(intFileIndex).Text = Editor.Files(intFileIndex).TargetFileName
            End If
        End If
    End Sub
    ''' <summary>
    ''' The title is plain text, so the formatting toolbars are switched off while it has focus;
    ''' tbcCardTabs_SelectedIndexChanged switches them back on when the text tab is selected.
    ''' </summary>
    Private Sub txtboxTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtboxTitle.GotFocus
        Editor_FormatToolbars_Enabled(False)
    End Sub
    ''' <summary>
    ''' Outside study mode every key pressed in the title marks the file as changed, including keys
    ''' that do not alter the text, such as arrows.
    ''' </summary>
    Private Sub txtboxTitle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtboxTitle.KeyDown
        If AppInfo.Mode <> AppModes.Study Then Editor_CardFile_ChangesMade(Editor.CurFileIndex)
        If e.KeyCode = Keys.Tab Then

        End If
    End Sub
    Private Sub txtboxTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtboxTitle.KeyPress
        ' Chr(13) is Enter. The title is single-line, so Enter is swallowed with a beep instead of
        ' being passed to the box.
        If e.KeyChar = Chr(13) Then
            Beep()
            e.Handled = True
        End If
    End Sub
    Private Sub txtboxTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtboxTitle.MouseDown
        ' A mouse click in the title also marks the file changed outside study mode.
        If AppInfo.Mode <> AppModes.Study Then Editor_CardFile_ChangesMade(Editor.CurFileIndex)
    End Sub
    Private Sub btnCategoriesEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategoriesEdit.Click
        ' The card index is captured once and used after the dialog, both to reselect the category
        ' and in the save call that comes first, which commits the visible side before the dialog
        ' opens.
        Dim CardIndex As Integer = Editor.Files(Editor.CurFileIndex).CardIndex
        Editor_SaveCardSide(CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_SearchWindow_Close()

        ' The screen keyboard is its own form. Its visibility, position and transparency are
        ' stored in Editor.ScreenKeyboard before it is closed so it can be rebuilt after the modal
        ' dialog. IsVisible is set to False in the other branch so that an old True does not
        ' reopen a keyboard that was not showing.
        If frmScreenKeyboard.Visible = True Then
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = frmScreenKeyboard.chkTransparency.Checked
            frmScreenKeyboard.Close()
        Else
            Editor.ScreenKeyboard.IsVisible = False
        End If

        frmCategories.ShowDialog(Me)

        ' The form is shown before Location and the transparency box are restored from the stored
        ' snapshot.
        If Editor.ScreenKeyboard.IsVisible = True Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
        End If

        ' After the dialog the category list is rebuilt and the card's category reselected. An
        ' empty category selects entry 0, and any other value is selected by setting the combo
        ' text.
        Editor_Categories_LoadToList()
        If Editor.Files(Editor.CurFileIndex).Cards(CardIndex).Category = "" Then
            cmbCategories.SelectedIndex = 0
        Else
            cmbCategories.Text = Editor.Files(Editor.CurFileIndex).Cards(CardIndex).Category
        End If

        ' The file is marked changed after the dialog whether or not anything was edited in it.
        Editor_CardFile_ChangesMade(Editor.CurFileIndex)
    End Sub
    Public Sub Editor_SearchWindow_Close()
        ' The search form is closed only when CanFocus is True, so a hidden or disabled search
        ' form is left alone.
        If frmSearchDocuments.CanFocus = True Then frmSearchDocuments.Close()
    End Sub

    Private Sub tsbtnPictureViewer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnPictureViewer.Click
        Editor_Picture_ViewerShow()
    End Sub

    ''' <summary>
    ''' Shows the current picture in a modal viewer and chooses the sizing from the primary screen's
    ''' working area. Example: with a 1920x1040 work area, a 2500x800 image exceeds the width and
    ''' uses Zoom to fit, while an 800x600 image uses CenterImage at its native size.
    ''' Me.picPicture.Image must be set, because its Width and Height are read before the image is
    ''' assigned.
    ''' </summary>
    Public Sub Editor_Picture_ViewerShow()
        Dim screenWidth As Integer
        Dim screenHeight As Integer

        screenWidth = Screen.PrimaryScreen.WorkingArea.Width
        screenHeight = Screen.PrimaryScreen.WorkingArea.Height

        Editor_SearchWindow_Close()
        With frmPictureViewer
            .picPicture.Dock = DockStyle.Fill
            If Me.picPicture.Image.Width > screenWidth Or Me.picPicture.Image.Height > screenHeight Then
                .picPicture.SizeMode = PictureBoxSizeMode.Zoom
            Else
                .picPicture.SizeMode = PictureBoxSizeMode.CenterImage
            End If
            .picPicture.Image = Me.picPicture.Image
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Records which editor box had focus when the form was activated, with 1 for the title and
        ' 0 for the content. If neither has focus the stored value is left unchanged.
        If txtboxTitle.Focused = True Then
            Editor.ScreenKeyboard.Focus = 1
        ElseIf rtfboxContent.Focused = True Then
            Editor.ScreenKeyboard.Focus = 0
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Windows shutdown and Task Manager closes return at once, with no mode change and no
        ' saving. User, owner and Application.Exit closes switch to Quit mode and save settings,
        ' tasks and downloads. Any other close reason falls through with nothing done.
        Select Case e.CloseReason
            Case CloseReason.WindowsShutDown, CloseReason.TaskManagerClosing
                'The user wants to shut off the PC instead of only closing the program:
                '----------------------------------------------------------------------
                Exit Sub
            Case CloseReason.UserClosing, CloseReason.FormOwnerClosing, CloseReason.ApplicationExitCall
                'The user wants to close the program for good:
                '---------------------------------------------
                App_ModeChange(AppModes.Quit, False)

                'Settings and Tasks:
                '-------------------
                App_Settings_Save()
                ' Settings and tasks are saved before the downloads file, and all three saves run
                ' before CanceledClosing is read.
                Tasks_Save()

                'Downloads:
                '----------
                Downloads_DownloadsFile_Save()
                e.Cancel = AppInfo.CanceledClosing 'Advisable: Before going below - maybe the user has canceled the closing of the program
                ' The update setup package is started only when closing was not canceled and the
                ' file exists, so a canceled close never launches it.
                If AppInfo.CanceledClosing = False And My.Computer.FileSystem.FileExists(AppInfo.StartUpdateSetupPackage) = True Then Process.Start(AppInfo.StartUpdateSetupPackage)
        End Select

    End Sub
    ''' <summary>
    ''' Pictures are rearranged once the resize has ended, not on every intermediate size, and only
    ''' in editor mode.
    ''' </summary>
    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim CurFileIndex As Integer = Editor.CurFileIndex

        If AppInfo.Mode = AppModes.Editor Then
            Editor_Picture_Arrange()
        End If
    End Sub

    Private Sub tsbtnRemovePicture2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnRemovePicture2.Click
        Editor_Picture_Remove()
    End Sub

    Private Sub tsbtnManager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnManager.Click
        ' The toolbar button reuses the menu handler, so both paths open the card manager the same
        ' way.
        mnuCardManager_Click(sender, e)
    End Sub

    ''' <summary>
    ''' In edition 0 without a running trial, the limitations dialog is shown first, and the manager
    ''' opens only if a trial is running once that dialog closes. The search window and screen
    ''' keyboard are closed around the modal manager, and the keyboard is reshown afterwards.
    ''' </summary>
    Public Sub Editor_Manager_Show()
        If AppInfo.Edition = 0 And AppInfo.TrialRunning.Running = False Then
            frmFreeEditionLimitations.ShowDialog()
            If AppInfo.TrialRunning.Running = False Then Exit Sub 'Advisable - maybe the user has clicked on "Upgrade now!"
        End If

        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()
        frmManager.ShowDialog(Me)
        Editor_ScreenKeyboard_Reshow()
        ' The cards list and the current card are shown again so the editor reflects what the
        ' manager dialog left behind.
        Editor_tscmbCards_Refresh()
        Editor_ViewCard(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
    End Sub

    Private Sub tsbtnAddPicture2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnAddPicture2.Click
        Dim CurFileIndex As Integer = Editor.CurFileIndex
        ' Adds a picture to the current file's current card on the side now shown, with an empty
        ' string as the third argument.
        Editor_AddPicture(Editor.Files(CurFileIndex).CardIndex, Editor.Files(CurFileIndex).CardSide, "")
    End Sub
    ''' <summary>
    ''' Renames one picture, using FrontImageList when intCardSide is 0 and BackImageList for any
    ''' other side. The loop prompts until a valid name is given or the input is empty. A valid name
    ''' is stored, the pictures are reloaded with IntImageIndex and the file is marked changed.
    ''' </summary>
    Public Sub Editor_Picture_Rename(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal IntImageIndex As Integer)
        Dim OldName As String = ""
        Dim NewName As String = ""

        'Which image has to be renamed?
        '------------------------------
        If intCardSide = 0 Then
            OldName = Editor.Files(intFileIndex).Cards(intCardIndex).FrontImageList(IntImageIndex).Name
        Else
            OldName = Editor.Files(intFileIndex).Cards(intCardIndex).BackImageList(IntImageIndex).Name
        End If

        Do
            'Get the new name:
            '-----------------
            If frmScreenKeyboard.Visible = True Then
                ' The screen keyboard is recorded and closed around the InputBox in the same way
                ' as around the modal dialogs.
                Editor.ScreenKeyboard.IsVisible = True
                Editor.ScreenKeyboard.Location = frmScreenKeyboard.Location
                Editor.ScreenKeyboard.IsTransparent = frmScreenKeyboard.chkTransparency.Checked
                frmScreenKeyboard.Close()
            Else
                Editor.ScreenKeyboard.IsVisible = False
            End If

            ' The old name is the default response, so the prompt opens prefilled. The title
            ' argument is left out.
            NewName = InputBox(LocString.EditorRequestNewFileName(AppInfo.LocalLang), , OldName)

            If Editor.ScreenKeyboard.IsVisible = True Then
                frmScreenKeyboard.Show()
                frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
                frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
            End If

            ' InputBox returns an empty string on Cancel and also when the box is cleared. Both
            ' leave the name unchanged and the file unmarked.
            If NewName = "" Then Exit Sub

            If Editor_Picture_FileNameIsValid(NewName) = True Then
                'Rename:
                If intCardSide = 0 Then
                    Editor.Files(intFileIndex).Cards(intCardIndex).FrontImageList(IntImageIndex).Name = NewName
                Else
                    Editor.Files(intFileIndex).Cards(intCardIndex).BackImageList(IntImageIndex).Name = NewName
                End If

                'Rearrange pictures:
                Editor_ViewCard_LoadPictures(intFileIndex, intCardIndex, intCardSide, IntImageIndex)

                Editor_CardFile_ChangesMade(intFileIndex)
                Exit Do
            Else 'Invalid New Name!
                ' After the error message the loop prompts again, still prefilled with OldName
                ' rather than the rejected text.
                Call MsgBox(LocString.EditorInvalidFileName(AppInfo.LocalLang), MsgBoxStyle.Critical)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' A name is rejected if it contains "=none" in any letter case or a "?". Example:
    ''' "Photo=NONE.png" lowercases to "photo=none.png", which contains "=none", so False is
    ''' returned. "cat.png" returns True, and so does an empty string, which contains neither.
    ''' </summary>
    Public Function Editor_Picture_FileNameIsValid(ByVal strFileName As String) As Boolean
        Return Not (LCase(strFileName).Contains("=none") Or LCase(strFileName).Contains("?"))
    End Function

    Public Function Editor_Audio_FileNameIsValid(ByVal strFileName As String) As Boolean
        ' Audio names follow exactly the same rule as picture names.
        Return Not (LCase(strFileName).Contains("=none") Or LCase(strFileName).Contains("?"))
    End Function

    Private Sub tsbtnSaveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnSaveAll.Click
        ' Saving all from the toolbar goes through the menu handler, so the visible side is
        ' committed first there too.
        mnuSaveAll_Click(sender, e)
    End Sub
    Private Sub lblClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseDown
        With lblClose
            ' Pressed state. Hover shows light blue with a single border, leaving restores white
            ' with no border, and release shows light blue with the 3D border.
            .BackColor = Color.DarkBlue
            .BorderStyle = BorderStyle.Fixed3D
        End With
    End Sub
    Private Sub lblClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseHover
        With lblClose
            .BackColor = Color.LightBlue
            .BorderStyle = BorderStyle.FixedSingle
        End With
    End Sub
    Private Sub lblClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.MouseLeave
        With lblClose
            .BackColor = Color.White
            .BorderStyle = BorderStyle.None
        End With
    End Sub

    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        ' The close label closes the file in the same way as the File menu.
        mnuFileClose_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Unless bolForceClose is True, the file is made current and its card shown, and a dirty file
    ''' triggers the save prompt. Only Cancel there stops the close. With one file open, the array
    ''' is never shrunk: editor mode replaces it with a new file, study mode re-enters study, and
    ''' any other mode leaves it open.
    ''' </summary>
    Public Sub Editor_CloseFile(ByVal intFileIndex As Integer, Optional ByVal bolForceClose As Boolean = False, Optional ByVal bolForceSave As Boolean = False) 'Optional paramters: applies to popupmenues only!
        Dim FileIndex As Integer

        If bolForceClose = True Then
            'Skip the dialog asking whether the file's changes should be saved or not
        Else
            'Show the Editor and the File:
            '-----------------------------
            If Editor.CurFileIndex <> intFileIndex Then
                Editor.CurFileIndex = intFileIndex
                Editor_ViewCard(Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide)
            End If

            'Save changes (what else? - even if >> bolForceSave = false)
            '-----------------------------------------------------------
            If Editor.Files(intFileIndex).ChangedSinceLastSaving = True Then
                ' bolForceSave is passed through to the prompt. Every result except Cancel lets
                ' the close go on.
                If Editor_MsgBox_SaveChanges(bolForceSave) = MsgBoxResult.Cancel Then Exit Sub
            End If
        End If

        If Editor.Files.Length = 1 Then
            Select Case AppInfo.Mode
                Case AppModes.Editor
                    Editor_KillAllFiles() 'Avoid an error which will otherwise occur when the file UBound(), ... 0 has to be deleted and thereafter again referenced!
                    Editor_CreateAndShowNewFile()
                    Exit Sub
                Case AppModes.Study
                    App_ModeChange(AppModes.Study, True)
                    Exit Sub
                Case Else
                    Exit Sub
            End Select
        End If


        ' Later entries move down one slot and the array is shortened by one. Example: with four
        ' files, closing index 1 moves entries 2 and 3 to 1 and 2 and shrinks UBound from 3 to 2.
        For FileIndex = intFileIndex To UBound(Editor.Files) - 1
            Editor.Files(FileIndex) = Editor.Files(FileIndex + 1)
        Next
        ReDim Preserve Editor.Files(UBound(Editor.Files) - 1)

        ' Tabs are rebuilt after the array shrinks so tab positions match file indices again
        ' before a new current file is chosen.
        Editor_TabsRefresh()

        ' The previous file becomes current. When index 0 is closed, CurFileIndex is left as it
        ' was unless it now lies past the last slot, in which case the last file becomes current.
        If intFileIndex > 0 Then
            Editor.CurFileIndex = intFileIndex - 1
        ElseIf Editor.CurFileIndex > UBound(Editor.Files) Then
            Editor.CurFileIndex = UBound(Editor.Files)
        End If
        ' The card view and the cards combo are refreshed for whichever file is current now.
        Editor_ViewCard(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_tscmbCards_Refresh()
    End Sub
    Private Sub lblClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblClose.MouseUp
        With lblClose
            .BackColor = Color.LightBlue
            .BorderStyle = BorderStyle.Fixed3D
        End With
    End Sub
    ''' <summary>
    ''' Each tick lowers the current file's AutoSaveSeconds by one and shows the remaining time. A
    ''' setting of 0, or any mode other than editor, clears the label and disables the timer itself,
    ''' so it stays off until enabled again elsewhere.
    ''' </summary>
    Private Sub AutoSaveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoSaveTimer.Tick
        Dim CurFileIndex As Integer = Editor.CurFileIndex

        If My.Settings.intAutoSaveTime = 0 Or AppInfo.Mode <> AppModes.Editor Then
            tslblAutoSaveTimer.Text = ""
            AutoSaveTimer.Enabled = False

        ElseIf Editor.Files(CurFileIndex).AutoSaveSeconds < 1 Then
            ' At zero the form is brought to the front and the counter is reset to intAutoSaveTime
            ' * 60 before the question, so the countdown restarts whatever the answer is. The user
            ' is asked only when the file has unsaved changes.
            If CanFocus = True Then
                Focus()
                Me.BringToFront()

                'Reset Auto-Save timer:
                Editor.Files(CurFileIndex).AutoSaveSeconds = My.Settings.intAutoSaveTime * 60

                If Editor.Files(CurFileIndex).ChangedSinceLastSaving = True Then
                    If MsgBox(My.Resources.MessageStrings.frmMain_AutoSave_Request, MsgBoxStyle.OkCancel Or MsgBoxStyle.SystemModal Or MsgBoxStyle.Question) = MsgBoxResult.Ok Then
                        Editor_SaveCardFile(CurFileIndex, True)
                    End If
                End If
            End If

        Else
            ' Counting happens only while the form can take focus, so the countdown pauses while
            ' the form is disabled, for example while a modal dialog is open.
            If Me.CanFocus = True Then
                Editor.Files(CurFileIndex).AutoSaveSeconds = Editor.Files(CurFileIndex).AutoSaveSeconds - 1
                ' Int floors the minutes. Example: 125 is decremented to 124, TotalMinutes =
                ' Int(124 / 60) = 2, TotalSeconds = 124 - 120 = 4, and the label reads "2:04"
                ' after the localized prefix.
                Dim TotalMinutes As Integer = CInt(Int(Editor.Files(CurFileIndex).AutoSaveSeconds / 60))
                Dim TotalSeconds As Integer = Editor.Files(CurFileIndex).AutoSaveSeconds - TotalMinutes * 60
                With tslblAutoSaveTimer
                    .Text = LocString.EditorAutoSaveIn(AppInfo.LocalLang) & Space(1) & TotalMinutes & ":" & Format(TotalSeconds, "00")
                End With
            End If
        End If
    End Sub

    Public Sub Editor_SearchDocuments()
        ' Toggles the search window: a visible window is closed, otherwise it is shown with this
        ' form as owner.
        If frmSearchDocuments.Visible = True Then
            frmSearchDocuments.Close()
        Else
            frmSearchDocuments.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same save, keyboard and dialog order as btnCategoriesEdit_Click, but for tags.
    ''' It rebuilds the tag list for the current card afterwards and, unlike the categories handler,
    ''' does not mark the file changed.
    ''' </summary>
    Private Sub btnTagsEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTagsEdit.Click
        Dim CurFileIndex As Integer
        Dim CardIndex As Integer

        CurFileIndex = Editor.CurFileIndex
        CardIndex = Editor.Files(CurFileIndex).CardIndex
        Editor_SaveCardSide(CardIndex, Editor.Files(CurFileIndex).CardSide)
        Editor_SearchWindow_Close()

        If frmScreenKeyboard.Visible = True Then
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = frmScreenKeyboard.chkTransparency.Checked
            frmScreenKeyboard.Close()
        Else
            Editor.ScreenKeyboard.IsVisible = False
        End If

        frmTags.ShowDialog(Me)

        If Editor.ScreenKeyboard.IsVisible = True Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
        End If
        Editor_Tags_LoadToList(Editor.Files(Editor.CurFileIndex).CardIndex)
    End Sub

    ''' <summary>
    ''' Fills lvTags from the file-wide TagsAll list and checks each tag that the given card
    ''' carries. Setting Checked raises the ListView check events, and these fire while
    ''' Editor.IsLoadingTagsToList is True, which it stays through the sort. The flag is cleared
    ''' only at the end.
    ''' </summary>
    Public Sub Editor_Tags_LoadToList(ByVal intCardIndex As Integer)
        Dim VarCurFileIndex As Integer = Editor.CurFileIndex
        Dim TagListItem As ListViewItem
        Dim TagName As String

        lvTags.Items.Clear()
        Editor.IsLoadingTagsToList = True
        For FileTagIndex As Integer = 0 To UBound(Editor.Files(VarCurFileIndex).TagsAll)
            TagName = Editor.Files(VarCurFileIndex).TagsAll(FileTagIndex).Name
            ' Names that are empty or whitespace only are skipped. Duplicate names in TagsAll each
            ' produce their own list item.
            If Len(Trim(TagName)) > 0 Then

                TagListItem = lvTags.Items.Add(TagName)
                For intCardTagIndex As Integer = 0 To UBound(Editor.Files(VarCurFileIndex).Cards(intCardIndex).Tags)
                    ' Matching ignores case and outer spaces. Example: " Verbs" in TagsAll matches
                    ' the card tag "verbs ". Once checked, an item stays checked for the later
                    ' card tags.
                    If LCase(Trim(TagName)) = LCase(Trim(Editor.Files(VarCurFileIndex).Cards(intCardIndex).Tags(intCardTagIndex))) Then
                        TagListItem.Checked = True
                    End If
                Next
            End If
        Next
        ' Sorting happens after all items and check marks are in place, while the loading flag is
        ' still set.
        lvTags_Sort(0)
        Editor.IsLoadingTagsToList = False
    End Sub

    Private Sub tbcCardTabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbcCardTabs.SelectedIndexChanged
        Static intLastCardTab As Integer = -1
        Dim CardIndex As Integer
        Dim CardSide As Integer
        Dim CurFileIndex As Integer = Editor.CurFileIndex

        CardIndex = Editor.Files(CurFileIndex).CardIndex
        CardSide = Editor.Files(CurFileIndex).CardSide

        ' The text tab holds the card content. Formatting toolbars are enabled only there.
        If tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.TEXT Then
            If rtfboxContent.CanFocus Then rtfboxContent.Focus()
            Editor_FormatToolbars_Enabled(True)
        Else 'Not editing card content:
            Editor_FormatToolbars_Enabled(False)
        End If
        ' The cut, copy and paste state is not refreshed while a card is being loaded.
        If Editor.IsLoadingCard = False Then Editor_CutCopyPasteRefresh(False)
        intLastCardTab = tbcCardTabs.SelectedIndex
    End Sub
    ''' <summary>
    ''' Everything is disabled and all mode check marks are cleared first. Then only the items named
    ''' under the current mode are enabled, so any item not listed for a mode stays disabled. Quit
    ''' or any unlisted mode leaves everything off.
    ''' </summary>
    Public Sub App_ToolbarAndMenu_Refresh()
        'Disable all toolbar buttons!
        '----------------------------
        tsbtnNew.Enabled = False
        tsbtnOpen.Enabled = False
        tsbtnSave.Enabled = False
        tsbtnSaveAll.Enabled = False
        tsbtnExport.Enabled = False
        tsbtnPrint.Enabled = False
        tsbtnStudyStart.Enabled = False
        tsbtnEdit.Enabled = False
        tsbtnDelete.Enabled = False
        tsbtnTaskCreate.Enabled = False
        tsbtnFolderCreate.Enabled = False
        tsbtnCut.Enabled = False
        tsbtnCopy.Enabled = False
        tsbtnPaste.Enabled = False
        tsbtnDeleteAllFinishedTasks.Enabled = False
        tsbtnRename2.Enabled = False

        tsmnuNewFlashCardsFile.Enabled = False
        tsmnuNewTask.Enabled = False
        tsmnuNewFolder.Enabled = False

        'Disable all menues!
        '-------------------
        mnuNew.Enabled = False
        mnuNewCardBox.Enabled = False
        mnuNewTask.Enabled = False
        mnuNewFolder.Enabled = False

        mnuOpen.Enabled = False
        mnuSave.Enabled = False
        mnuSaveAs.Enabled = False
        mnuSaveAll.Enabled = False
        mnuExport.Enabled = False
        mnuExportToWord.Enabled = False
        mnuExportToHTML.Enabled = False
        mnuImport.Enabled = False
        mnuImportSP1File.Enabled = False
        mnuPrint.Enabled = False

        mnuFileClose.Enabled = False
        mnuCloseAll.Enabled = False
        mnuRename.Enabled = False
        mnuDelete.Enabled = False
        mnuFileProperties.Enabled = False
        mnuResetFileSettings.Enabled = False

        mnuUndo.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuSelectAll.Enabled = False
        mnuInsertSpecialChar.Enabled = False
        mnuRefresh.Enabled = False

        mnuNext.Enabled = False
        mnuPrevious.Enabled = False
        mnuTurnAround.Enabled = False
        mnuGoToNextDueCard.Enabled = False
        mnuGoToRandomCardFromRecentFolder.Enabled = False

        mnuNewCard.Enabled = False
        mnuDeleteCard.Enabled = False
        mnuCardManager.Enabled = False
        mnuCardSearch.Enabled = False
        mnuShuffleCards.Enabled = False

        mnuWelcome.Checked = False
        mnuSchedule.Checked = False
        mnuManage.Checked = False
        mnuEdit.Checked = False
        mnuStudy.Checked = False
        mnuOnlineArchive.Checked = False

        'Enable toolbar buttons and menues due to their use in the current mode:
        '-----------------------------------------------------------------------
        Select Case AppInfo.Mode
            ' Welcome, Tasks and Manager share the new and open items. Tasks adds deleting
            ' finished tasks, and Manager adds Refresh.
            Case AppModes.Welcome
                mnuWelcome.Checked = True

                tsbtnNew.Enabled = True
                tsbtnOpen.Enabled = True

                tsmnuNewFlashCardsFile.Enabled = True
                tsmnuNewTask.Enabled = True

                mnuNew.Enabled = True
                mnuNewCardBox.Enabled = True
                mnuNewTask.Enabled = True
                mnuOpen.Enabled = True

            Case AppModes.Tasks
                mnuSchedule.Checked = True

                tsbtnNew.Enabled = True
                tsbtnOpen.Enabled = True
                tsbtnDeleteAllFinishedTasks.Enabled = True

                tsmnuNewFlashCardsFile.Enabled = True
                tsmnuNewTask.Enabled = True

                mnuNew.Enabled = True
                mnuNewCardBox.Enabled = True
                mnuNewTask.Enabled = True
                mnuOpen.Enabled = True

            Case AppModes.Manager
                mnuManage.Checked = True

                tsbtnNew.Enabled = True
                tsbtnOpen.Enabled = True

                tsmnuNewFlashCardsFile.Enabled = True
                tsmnuNewTask.Enabled = True

                mnuNew.Enabled = True
                mnuNewCardBox.Enabled = True
                mnuNewTask.Enabled = True
                mnuOpen.Enabled = True
                mnuRefresh.Enabled = True

            Case AppModes.Editor
                tsbtnNew.Enabled = True
                tsbtnOpen.Enabled = True
                tsbtnSave.Enabled = True
                tsbtnSaveAll.Enabled = True
                tsbtnExport.Enabled = True
                tsbtnPrint.Enabled = True

                tsmnuNewFlashCardsFile.Enabled = True

                mnuNew.Enabled = True
                mnuNewCardBox.Enabled = True

                mnuOpen.Enabled = True

                mnuSave.Enabled = True
                mnuSaveAs.Enabled = True
                mnuSaveAll.Enabled = True

                mnuExport.Enabled = True
                mnuExportToWord.Enabled = True
                mnuExportToHTML.Enabled = True

                mnuImport.Enabled = True
                mnuImportSP1File.Enabled = True

                mnuPrint.Enabled = True

                mnuCloseAll.Enabled = True
                mnuFileClose.Enabled = True
                mnuFileProperties.Enabled = True
                mnuResetFileSettings.Enabled = True

                mnuInsertSpecialChar.Enabled = True

                ' Card actions follow whether the card panel is visible, while shuffling stays
                ' enabled in editor mode regardless.
                mnuTurnAround.Enabled = PanelCard.Visible
                mnuGoToNextDueCard.Enabled = PanelCard.Visible
                mnuGoToRandomCardFromRecentFolder.Enabled = PanelCard.Visible

                mnuNewCard.Enabled = PanelCard.Visible
                mnuDeleteCard.Enabled = PanelCard.Visible
                mnuCardManager.Enabled = PanelCard.Visible
                mnuCardSearch.Enabled = PanelCard.Visible
                mnuShuffleCards.Enabled = True

                mnuEdit.Checked = True
            Case AppModes.Study
                'Text Panel:
                '-----------
                tsbtnOpen.Enabled = True
                ' Study mode allows opening files and card navigation only. The editing items are
                ' set to False explicitly, although they were already cleared above.
                mnuOpen.Enabled = True
                mnuUndo.Enabled = False
                mnuCut.Enabled = False
                mnuCopy.Enabled = False
                mnuPaste.Enabled = False
                mnuSelectAll.Enabled = False

                'Cards:
                '------
                mnuTurnAround.Enabled = PanelCard.Visible
                ' These card items also depend on the card panel being visible.
                mnuGoToNextDueCard.Enabled = PanelCard.Visible
                mnuGoToRandomCardFromRecentFolder.Enabled = PanelCard.Visible
                mnuCardSearch.Enabled = PanelCard.Visible

                mnuStudy.Checked = True
            Case AppModes.OnlineArchive
                ' Online archive mode only sets its check mark, and every button and menu item
                ' stays disabled.
                mnuOnlineArchive.Checked = True
        End Select
    End Sub

    Private Sub mnuSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAll.Click
        ' The visible card side is committed to the data before all files are saved.
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_SaveAll(False)
    End Sub

    Private Sub DateiToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileMenu.Click

    End Sub

    Private Sub lblWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWelcome.Click
        ' The welcome label and the welcome menu item switch to the same mode.
        App_ModeChange(AppModes.Welcome, False)
    End Sub

    Private Sub mnuWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWelcome.Click
        App_ModeChange(AppModes.Welcome, False)
    End Sub

    Private Sub mnuSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchedule.Click, lblSchedule.Click, lblTasksGotoTasks.Click
        ' The menu item and both labels share this handler through its Handles list.
        App_ModeChange(AppModes.Tasks, False)
    End Sub

    Private Sub mnuManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManage.Click, lblManage.Click
        App_ModeChange(AppModes.Manager, False)
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click, lblEdit.Click, lblEditorGotoEditor.Click
        App_ModeChange(AppModes.Editor, False)
    End Sub

    Private Sub mnuStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStudy.Click, lblStudy.Click, lblStudyGotoStudy.Click
        App_ModeChange(AppModes.Study, False)
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' The visible side is committed before the current file is saved.
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_SaveCardFile(Editor.CurFileIndex, True)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        ' The visible side is committed, an information message is shown, and then printing runs
        ' through Editor_Print.
        MsgBox(My.Resources.MessageStrings.frmMain_PrintExportMsg, MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)

        Editor_Print()
    End Sub

    Public Sub Editor_Print()
        ' Printing is done through the Word export, called with True.
        Editor_ExportToWord(True)
    End Sub

    Private Sub tsbtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnPrint.Click
        ' The toolbar button reuses the menu handler, so the side save and the message happen here
        ' as well.
        mnuPrint_Click(sender, e)
    End Sub

    Private Sub StatusStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip.ItemClicked

    End Sub
End Class
