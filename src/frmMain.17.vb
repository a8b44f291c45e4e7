' Handles a group of main-form commands for the card editor: closing files, importing SP1 text
' files into new card files, shuffling cards, HTML export, folder-number and table edits, the
' special-character keyboard, help links, and a test of whether a card side has any content. Most
' handlers read Editor.CurFileIndex and that file's CardIndex and CardSide. In Editor mode they
' save the visible side with Editor_SaveCardSide before acting, so on-screen edits reach
' Editor.Files first. The import and export dialogs are run with the search window and screen
' keyboard closed, and Editor_ScreenKeyboard_Reshow is called afterwards. Editor.IsLoadingCard
' marks control updates made by code, which change handlers must ignore.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menus"

#Region "File Menu"

    Private Sub mnuFileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileClose.Click
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        ' In Editor mode the visible side is written back before the file closes. Study mode skips
        ' that save and passes True as the third argument of Editor_CloseFile instead.
        Select Case AppInfo.Mode
            Case AppModes.Editor
                Editor_SaveCardSide(intCardIndex, intCardSide)
                Editor_CloseFile(intFileIndex, False, False)
            Case AppModes.Study
                Editor_CloseFile(intFileIndex, False, True)
        End Select
    End Sub


    ''' <summary>
    ''' Closes every open file, using the same Editor and Study split as the single-file close. Only
    ''' the current file's visible side is saved first, because it is the only side whose edits may
    ''' still be on screen.
    ''' </summary>
    Private Sub mnuCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        Select Case AppInfo.Mode
            Case AppModes.Editor
                Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
                ' The loop walks from the highest index down to 0, with Files.Length read once at
                ' the start. If closing removes an entry from Files, the indices not yet visited
                ' still point at the same files.
                For i As Integer = Editor.Files.Length - 1 To 0 Step -1
                    Editor_CloseFile(i, False, False)
                Next
            Case AppModes.Study
                For i As Integer = Editor.Files.Length - 1 To 0 Step -1
                    Editor_CloseFile(i, False, True)
                Next
        End Select
    End Sub

#End Region

#End Region

#Region "Editor"

    Private Sub lblEditorGotoSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEditorGotoSettings.Click
        With frmSettings
            ' Opens the settings dialog on the tab at index 1. The study label below uses index 2.
            .tbcTabs.SelectedIndex = 1
            .ShowDialog()
        End With
    End Sub

    Private Sub lblStudyGotoSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStudyGotoSettings.Click
        With frmSettings
            .tbcTabs.SelectedIndex = 2
            .ShowDialog()
        End With
    End Sub

#Region "Import"

    ''' <summary>
    ''' Saves the visible side of the current card before the import adds new files. Without this,
    ''' unsaved edits could be lost when the view moves to the imported file.
    ''' </summary>
    Private Sub BelvaZa10FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportSP1File.Click
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        Editor_SaveCardSide(intCardIndex, intCardSide)
        Editor_SelectAndImportFiles()
    End Sub

    ''' <summary>
    ''' Imports each file picked in the import dialog, and each one becomes a new card file. The
    ''' screen keyboard is reshown on every exit path, including the early exit for edition 0.
    ''' </summary>
    Public Sub Editor_SelectAndImportFiles()
        Dim i As Integer

        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()

        ' Edition 0 without a running trial first shows the limitations dialog. The import goes
        ' ahead only if that dialog leaves a trial running; otherwise the GoTo skips straight to
        ' reshowing the keyboard.
        If AppInfo.Edition = 0 And AppInfo.TrialRunning.Running = False Then
            frmFreeEditionLimitations.ShowDialog()
            If AppInfo.TrialRunning.Running = False Then
                GoTo ReshowKeyboard
            End If
        End If

        If frmImport.ShowDialog() = DialogResult.OK Then
            With frmImport
                For i = 0 To .lstFiles.Items.Count - 1
                    Dim strFilePath As String = CStr(.lstFiles.Items(i))

                    ' Paths that no longer exist are skipped silently, so one missing file does
                    ' not stop the others from importing.
                    If My.Computer.FileSystem.FileExists(strFilePath) Then
                        Editor_ImportSP1File(strFilePath)
                    End If
                Next
            End With
        End If
ReshowKeyboard:
        Editor_ScreenKeyboard_Reshow()
    End Sub


    ''' <summary>
    ''' Parses an SP1 text file into a freshly created card file. The content is split on carriage
    ''' returns: part 0 is the version, part 1 the title, part 2 the description, and each later
    ''' part is one card. intCardIndex starts at -1, so the first card lands at index 0.
    ''' </summary>
    Public Sub Editor_ImportSP1File(ByVal strFilePath As String)
        Dim intCardIndex As Integer = -1
        App_StatusSet(True, My.Resources.MessageStrings.frmMain_ImportingFile)

        Editor_CreateAndShowNewFile()
        Dim intFileIndex As Integer = Editor.CurFileIndex

        ' The file is read with the system default encoding, not as UTF-8.
        Dim strFileContent As String = My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.Default)
        ' Only CR is used as the separator. With CRLF line endings, every part after the first
        ' begins with an LF, which is why the title, description and card parts strip or ignore
        ' LF.
        Dim strFileParts() As String = strFileContent.Split(New Char() {ControlChars.Cr})

        For n = 0 To strFileParts.Length - 1
            Select Case n
                Case 0
                    ' Only the exact text "1.00" is accepted. Any other first part closes the file
                    ' just created, clears the status bar and returns, so no partial file is left
                    ' open.
                    If strFileParts(0) = "1.00" Then
                        'File is correct version format:
                        Continue For
                    Else
                        Dim strmesg As String = My.Resources.MessageStrings.frmMain_Import_WrongFileFormat.Replace("%file", strFilePath)
                        MsgBox(strmesg, vbCritical)
                        Editor_CloseFile(intFileIndex, True, False)
                        App_StatusSet(False, String.Empty)
                        Exit Sub
                    End If
                Case 1 'FileTitle
                    Editor.Files(intFileIndex).TargetFileName = strFileParts(1).Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
                Case 2 'FileDescription
                    ' Stored line breaks come back from the "<$Chr(13)>" and "<$Chr(10)>"
                    ' placeholders, after the leading LF left over from the CR split is trimmed.
                    Editor.Files(intFileIndex).Description = strFileParts(2).TrimStart(ControlChars.Lf).Replace("<$Chr(13)>", ControlChars.Cr).Replace("<$Chr(10)>", ControlChars.Lf)
                Case Else 'Card info is here:
                    ' A trailing newline leaves a last part that is empty or only an LF. It is
                    ' skipped so it does not become a blank card.
                    If n = strFileParts.Length - 1 AndAlso strFileParts(n).Replace(ControlChars.Lf, "") = String.Empty Then
                        Continue For
                    End If
                    Dim strLineItems() As String
                    ' Both "<#¶#>" and a bare "¶" end up as field separators, because the first is
                    ' turned into the second before the split.
                    Dim strCardContent As String = strFileParts(n).Replace("<#¶#>", "¶")
                    strLineItems = strCardContent.Split(New Char() {"¶"})

                    intCardIndex += 1
                    ' Editor_CreateAndShowNewFile leaves one card in the new file, so the first
                    ' parsed card fills index 0 and only later cards call Editor_AddNewCard. For
                    ' three card parts, the indices go 0, 1, 2 and AddNewCard runs for 1 and 2.
                    If intCardIndex > 0 Then Editor_AddNewCard(intCardIndex) 'card 0 is the new file's empty card

                    With Editor.Files(intFileIndex).Cards(intCardIndex)
                        For i = 0 To strLineItems.Length - 1
                            Select Case i
                                Case 0 'indicates the card edition
                                    'nothing is done, since this info is not required when an SP1 file is imported
                                Case 1 'CardTitle
                                    .Title = strLineItems(i)
                                Case 2 'Front Card FRTF
                                    ' The RTF text is first written to a new temporary file, and
                                    ' File_GetCompressedFilePath is then given that path together
                                    ' with the card's front-body field.
                                    Dim strOutput As String = My.Computer.FileSystem.GetTempFileName
                                    My.Computer.FileSystem.WriteAllText(strOutput, strLineItems(i), False)
                                    File_GetCompressedFilePath(strOutput, .BodyFrontRTFFile)
                                Case 3 'BackCardFRTF
                                    Dim strOutput As String = My.Computer.FileSystem.GetTempFileName
                                    My.Computer.FileSystem.WriteAllText(strOutput, strLineItems(i), False)
                                    File_GetCompressedFilePath(strOutput, .BodyBackRTFFile)
                                Case 4 'Folder No.
                                    Try
                                        ' IIf evaluates both branches, and an empty field maps to
                                        ' folder 0. Text that cannot be converted to the folder
                                        ' number's type throws, and the catch also falls back to
                                        ' folder 0.
                                        .FolderNo = IIf(strLineItems(i) = String.Empty, 0, strLineItems(i))
                                    Catch ex As Exception
                                        .FolderNo = 0
                                    End Try
                                Case 5, 6 'FrontCardPicts and BackCardPicts
                                    ' Picture entries are separated by "<;>" and each has the form
                                    ' title{path}. An entry without braces gives IndexOf of -1, so
                                    ' Substring throws, the empty catch drops that entry, and the
                                    ' loop moves on to the next one.
                                    Dim strPictureText() As String = strLineItems(i).Replace("<;>", "¶").Split(New Char() {"¶"})
                                    For k = 0 To strPictureText.Length - 1
                                        Dim intBeg As Integer = strPictureText(k).IndexOf("{")
                                        Dim intEnd As Integer = strPictureText(k).LastIndexOf("}")

                                        Try
                                            Dim strTitle As String = strPictureText(k).Substring(0, intBeg)
                                            Dim strPath As String = strPictureText(k).Substring(intBeg + 1, intEnd - intBeg - 1)

                                            If My.Computer.FileSystem.FileExists(strPath) Then
                                                ' Only files that exist and end in jpg, jpeg, gif or
                                                ' bmp (in any letter case) are attached. Field 5
                                                ' goes to side 0 and field 6 to side 1.
                                                If strPath.ToLower.EndsWith(".jpg") Or _
                                                    strPath.ToLower.EndsWith(".jpeg") Or _
                                                    strPath.ToLower.EndsWith(".gif") Or _
                                                    strPath.ToLower.EndsWith(".bmp") Then

                                                    Editor_AddPicture(intCardIndex, IIf(i = 5, 0, 1), strPath)
                                                End If
                                            End If

                                        Catch ex As Exception
                                        End Try
                                    Next
                                Case 7 'Folder dropping date
                                    ' The date field must be exactly eight characters: a
                                    ' four-digit year, a two-digit month and a two-digit day. Any
                                    ' other length leaves FolderDroppingDate unchanged.
                                    If Len(strLineItems(i)) = 8 Then
                                        Dim intYear, intMonth, intDate As Integer
                                        Dim datDroppingDate As Date

                                        Try
                                            intYear = CInt(strLineItems(i).Substring(0, 4))
                                            intMonth = CInt(strLineItems(i).Substring(4, 2))
                                            intDate = CInt(strLineItems(i).Substring(6, 2))
                                            datDroppingDate = New Date(intYear, intMonth, intDate)
                                            .FolderDroppingDate = datDroppingDate
                                        Catch ex As Exception
                                            ' Digits that do not form a real calendar date make
                                            ' the Date constructor throw, so the card gets today's
                                            ' date instead.
                                            .FolderDroppingDate = Today.ToShortDateString
                                        End Try
                                    End If
                            End Select
                        Next
                    End With
            End Select
        Next

        ' Shows card 0 at side 0 once all cards are parsed, then clears the importing status set
        ' at the start.
        Editor_ViewCard(0, 0)
        App_StatusSet(False, String.Empty)
    End Sub

#End Region

#End Region

#Region "Welcome"

    Private Sub lblHelpFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelpFAQ.Click
        Welcome_Help_ShowFAQ()
    End Sub

    Public Sub Welcome_Help_ShowFAQ()
        App_HelpStart(HelpEnum.faq)
    End Sub

    Public Sub Welcome_Help_ShowFAQPro()
        App_HelpStart(HelpEnum.pro)
    End Sub

    Private Sub mnuFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFAQ.Click
        Welcome_Help_ShowFAQ()
    End Sub

    Private Sub lblHelpGetStarted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelpGetStarted.Click
        ' Reuses the toolbar help button handler, so both entry points behave the same.
        tsbtnHelp_Click(sender, e)
    End Sub

    Private Sub lblProFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProFAQ.Click
        Welcome_Help_ShowFAQPro()
    End Sub

    Private Sub mnuMailSupport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMailSupport.Click
        Dim strURL As String = "http://" & AppInfo.URLs.MailSupport

        Try
            Process.Start(strURL)
        Catch ex As Exception
            ' If the handler cannot be started, the user sees the error text with the URL appended
            ' after one space.
            Dim mesg As String = My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & strURL
            MsgBox(mesg, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region "Dictionary"

#End Region

#Region "Links"

    Private Sub mnuBelvaZaontheInternet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBelvaZaontheInternet.Click, lblHelpGotoWebSite.Click
        'Visit the official BelvaZa page:
        Dim strURL As String = "http://" & AppInfo.URLs.HomeBelvaZa

        Try
            Process.Start(strURL)
        Catch ex As Exception
            Dim mesg As String = My.Resources.MessageStrings.General_Error_ProcessStart & Space(1) & strURL
            MsgBox(mesg, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region "Table"

    ''' <summary>
    ''' Saves the table item last edited on the current side once a cell edit ends. Nothing is saved
    ''' in Study mode.
    ''' </summary>
    Public Sub Table_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Table.CellEndEdit
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        If AppInfo.Mode = AppModes.Study Then
            Exit Sub
        End If

        Select Case intCardSide
            Case CardSideEnum.Front
                ' A value of -1 in LastEditedTableItemIndexFront or LastEditedTableItemIndexBack
                ' means no table item has been recorded for that side, so there is nothing to
                ' save.
                If Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront <> -1 Then
                    Editor_Table_Save(intFileIndex, intCardIndex, intCardSide, _
                        Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront)
                End If
            Case CardSideEnum.Back
                If Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack <> -1 Then
                    Editor_Table_Save(intFileIndex, intCardIndex, intCardSide, _
                        Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Marks the file as changed whenever a grid value changes in Editor mode. Changes made while
    ''' Editor.IsLoadingCard is True come from filling the grid by code, so they are not counted as
    ''' user edits.
    ''' </summary>
    Private Sub Table_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Table.CellValueChanged
        Dim intFileIndex As Integer = Editor.CurFileIndex

        If AppInfo.Mode <> AppModes.Editor Then
            Exit Sub
        End If

        If Editor.IsLoadingCard = False Then
            Editor_CardFile_ChangesMade(intFileIndex)
        End If

    End Sub

#End Region

#Region "Folder No."

    Private Sub cmbFolder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolder.SelectedIndexChanged
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex

        ' Acts only on a user change in Editor mode. Index changes made by code while a card loads
        ' are ignored.
        If AppInfo.Mode = AppModes.Editor And Editor.IsLoadingCard = False Then
            Select Case MsgBox(My.Resources.MessageStrings.frmMain_FolderNoChangedResetFolderDroppingDate, _
                                MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Yes
                    Editor_FolderNo_Save(intFileIndex, intCardIndex, True)
                Case MsgBoxResult.No
                    Editor_FolderNo_Save(intFileIndex, intCardIndex, False)
                Case MsgBoxResult.Cancel
                    ' On Cancel the combo box is put back to the stored folder number.
                    ' IsLoadingCard is raised around that assignment so the handler ignores the
                    ' change event it causes.
                    Editor.IsLoadingCard = True
                    cmbFolder.SelectedIndex = Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo
                    Editor.IsLoadingCard = False
            End Select

            ' This call runs after every branch of the Select. It stores the combo box's current
            ' index again without resetting the dropping date; after a Cancel, that index is the
            ' restored one.
            Editor_FolderNo_Save(intFileIndex, intCardIndex, False)
        End If
    End Sub


    ''' <summary>
    ''' The combo box's SelectedIndex is used directly as the folder number, so list position n
    ''' stands for folder n. Changing the order of the combo box items would change what gets
    ''' stored.
    ''' </summary>
    Public Sub Editor_FolderNo_Save(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, Optional ByVal bolResetDroppingDate As Boolean = False)
        Editor.Files(intFileIndex).Cards(intCardIndex).FolderNo = cmbFolder.SelectedIndex

        If bolResetDroppingDate Then
            ' When asked to, the dropping date is set to the current time in both the card data
            ' and the date picker, so the two stay in step.
            Editor.Files(intFileIndex).Cards(intCardIndex).FolderDroppingDate = Now
            dtpFolderDroppingDate.Value = Now
        End If

        ' Folder number and dropping date together drive the due-date check, so it runs after both
        ' are set. The study folders are then rebuilt for the file.
        Editor_CheckCardDueDate(intFileIndex, intCardIndex)
        Study_Folders_Rebuild(intFileIndex)
    End Sub

#End Region

#Region "Special Characters"

    Private Sub tsbtnSpecialChars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnSpecialChars.Click
        Editor_SpecialCharsLoad()
    End Sub

    ''' <summary>
    ''' Toggles the screen keyboard: a visible keyboard is closed and the method returns. Otherwise
    ''' the keyboard is shown and its saved position and transparency are restored.
    ''' </summary>
    Public Sub Editor_SpecialCharsLoad()
        Dim p As Point

        With frmScreenKeyboard
            If .Visible Then
                .Close()
                Exit Sub
            End If

            .Show()
            p = Editor.ScreenKeyboard.Location
            ' A saved location of (0,0) is treated as no saved position, so the form keeps the
            ' location it opened at.
            If p <> New Point(0, 0) Then
                .Location = Editor.ScreenKeyboard.Location
            End If
            .chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent


        End With
    End Sub


    Private Sub mnuInsertSpecialChar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertSpecialChar.Click
        Editor_SpecialCharsLoad()
    End Sub

#End Region

#Region "Shuffle cards"

    Private Sub mnuShuffleCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShuffleCards.Click
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        ' The visible side is saved before the cards are reordered. Otherwise edits on screen
        ' could end up on whichever card moves into this position.
        Editor_SaveCardSide(intCardIndex, intCardSide)
        Editor_ShuffleCards(intFileIndex, False)
    End Sub

    ''' <summary>
    ''' Randomly reorders the cards of a file and then refreshes views that depend on card order.
    ''' ForceShuffle skips the confirmation prompt; otherwise any answer other than OK leaves the
    ''' cards as they are.
    ''' </summary>
    Public Sub Editor_ShuffleCards(ByVal intFileIndex As Integer, Optional ByVal ForceShuffle As Boolean = False)
        If ForceShuffle Then
            GoTo getRID
        End If
        'Shuffle cards
        If MsgBox(My.Resources.MessageStrings.frmMain_ShufflePrompt, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If

getRID:

        Dim ni, ntemp As Integer
        Dim n() As Integer

        Dim p() As Integer
        Dim i, j, k, l As Integer
        Dim CardsCount As Integer = Editor.Files(intFileIndex).Cards.Length

        ' n holds the card indices not yet placed, and p(j) will hold the original index of the
        ' card that goes into slot j. An empty file gives empty arrays, and both loops do nothing.
        ReDim n(0 To CardsCount - 1)

        'This array stores a series of numbers defining
        'the order in which the cards are going to be
        'sorted. The initial order is given by an integer
        'series, starting at 0:

        For i = 0 To CardsCount - 1
            n(i) = i
        Next

        p = New Integer(0 To CardsCount - 1) {}

        'Now we randomly select a number and remove
        'it from the series:

        Randomize()
        For j = 0 To CardsCount - 1
            ni = n.Length - 1
            ' Rnd returns a value in [0, 1), so Int((ni + 1) * Rnd()) picks a position from 0 to
            ' ni. For three cards with n = {0,1,2} and Rnd = 0.5, the position is Int(3*0.5) = 1,
            ' so p(0) = 1 and n becomes {0,2}.
            ntemp = Int((ni + 1) * Rnd())
            p(j) = n(ntemp)

            ' The picked entry is removed by shifting the later entries left by one and shrinking
            ' n. Each original index is therefore placed exactly once, and on the last pass n
            ' shrinks to an empty array.
            For k = ntemp To ni - 1
                n(k) = n(k + 1)
            Next

            ReDim Preserve n(0 To ni - 1)
        Next

        ' x is a snapshot of the cards taken before any slot is written. Each slot then reads its
        ' card from the old order, even after earlier slots in Cards have been overwritten.
        Dim x(0 To Editor.Files(intFileIndex).Cards.Length - 1) As CardsStruct

        For l = 0 To Editor.Files(intFileIndex).Cards.Length - 1
            x(l) = Editor.Files(intFileIndex).Cards(l)
        Next

        For l = 0 To Editor.Files(intFileIndex).Cards.Length - 1
            Editor.Files(intFileIndex).Cards(l) = x(p(l))
        Next
        ' Folders are rebuilt and the card selector list is refreshed because both depend on card
        ' positions. The file is then marked as changed and the view jumps to card 0, side 0.
        Study_Folders_Rebuild(intFileIndex)

        Editor_tscmbCards_Refresh()

        Editor_CardFile_ChangesMade(intFileIndex)
        Editor_ViewCard(0, 0)
        'Cards shuffled
    End Sub

#End Region

#Region "lvFiles"

    Private Sub lvFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFiles.DoubleClick
        ' Double-clicking an entry in the file list starts a study session through the manager.
        Manager_StudyStart()
    End Sub

#End Region

#Region "Export"

    Private Sub mnuExportToHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportToHTML.Click
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        Editor_SaveCardSide(intCardIndex, intCardSide)
        Editor_ExportToHTML(intFileIndex)
    End Sub

    ''' <summary>
    ''' The file to export is handed to the HTML export dialog through its Tag property. The search
    ''' window and screen keyboard stay closed while the dialog is open.
    ''' </summary>
    Public Sub Editor_ExportToHTML(ByVal intFileIndex As Integer)
        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()

        With frmExportToHTML
            .Tag = intFileIndex
            .ShowDialog()
        End With

        Editor_ScreenKeyboard_Reshow()
    End Sub

#End Region

#Region "General"

    ''' <summary>
    ''' Returns True only when the given side has no visible text and none of these: an existing
    ''' image file, an existing audio file, a table with columns, or a non-empty reference. Each
    ''' list is judged only by its first entry.
    ''' </summary>
    Public Function Editor_CardSide_IsEmpty(ByVal intFileIndex As Integer, _
                                            ByVal intCardIndex As Integer, _
                                            ByVal intCardSide As Integer)

        Dim rtfText As String

        Dim str As String = ""

        'Set the textContent variable
        Select Case intCardSide
            Case CardSideEnum.Front : str = Editor.Files(intFileIndex).Cards(intCardIndex).BodyFrontRTFFile
            Case CardSideEnum.Back : str = Editor.Files(intFileIndex).Cards(intCardIndex).BodyBackRTFFile
        End Select


        ' The stored RTF is decompressed to a temporary file, which is read and then deleted.
        Dim tmp As String = File_GetDecompressedFilePath(str)

        Dim decompressedFontsizedRTF As String = ""
        ' rtfText starts as "_" so there is something to load when no decompressed file exists.
        ' Any failure while reading or parsing leaves decompressedFontsizedRTF empty, and the side
        ' then counts as having no text.
        rtfText = "_"

        Try
            If My.Computer.FileSystem.FileExists(tmp) Then
                rtfText = My.Computer.FileSystem.ReadAllText(tmp)
                My.Computer.FileSystem.DeleteFile(tmp)
            End If
            Using rtb As New RichTextBox
                ' Loading the RTF into a throwaway RichTextBox yields its plain text. That way
                ' formatting codes alone do not count as content; only whitespace-free text does.
                rtb.Rtf = rtfText

                decompressedFontsizedRTF = rtb.Text
            End Using

        Catch ex As Exception

        End Try

        'Returns True (no content) or False if the card is not blank.
        If Len(Trim(decompressedFontsizedRTF)) > 0 Then
            Return False
        End If

        Select Case intCardSide
            Case CardSideEnum.Front
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontImageList Is Nothing Then
                    ' An image counts only when the first entry has a name and its file still
                    ' exists on disk, so a missing file does not make the side non-empty.
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontImageList(0).Name Is Nothing Then
                        If My.Computer.FileSystem.FileExists(Editor.Files(intFileIndex).Cards(intCardIndex).FrontImageList(0).File) Then
                            Return False
                        End If
                    End If
                End If
            Case CardSideEnum.Back
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackImageList Is Nothing Then
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackImageList(0).Name Is Nothing Then
                        If My.Computer.FileSystem.FileExists(Editor.Files(intFileIndex).Cards(intCardIndex).BackImageList(0).File) Then
                            Return False
                        End If
                    End If
                End If
        End Select

        Select Case intCardSide
            Case CardSideEnum.Front
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontAudioList Is Nothing Then
                    ' The first audio entry counts only when its path is set and the file exists.
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontAudioList(0).File Is Nothing Then
                        If My.Computer.FileSystem.FileExists(Editor.Files(intFileIndex).Cards(intCardIndex).FrontAudioList(0).File) Then
                            Return False
                        End If
                    End If
                End If
            Case CardSideEnum.Back
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackAudioList Is Nothing Then
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackAudioList(0).File Is Nothing Then
                        If My.Computer.FileSystem.FileExists(Editor.Files(intFileIndex).Cards(intCardIndex).BackAudioList(0).File) Then
                            Return False
                        End If
                    End If
                End If
        End Select

        Select Case intCardSide
            Case CardSideEnum.Front
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList Is Nothing Then
                    ' A first table with ColCount 0 is treated as no table.
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(0).ColCount = 0 Then
                        Return False
                    End If
                End If
            Case CardSideEnum.Back
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing Then
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(0).ColCount = 0 Then
                        Return False
                    End If
                End If
        End Select

        Select Case intCardSide
            Case CardSideEnum.Front
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesFront Is Nothing Then
                    ' A reference list whose first entry is an empty string counts as having no
                    ' references.
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesFront(0) = "" Then
                        Return False
                    End If
                End If
            Case CardSideEnum.Back
                If Not Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesBack Is Nothing Then
                    If Not Editor.Files(intFileIndex).Cards(intCardIndex).ReferencesBack(0) = "" Then
                        Return False
                    End If
                End If
        End Select

        ' Reached only when text, images, audio, tables and references were all found empty for
        ' this side.
        Return True
    End Function


#End Region


End Class
