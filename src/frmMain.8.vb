' Menu, toolbar and text-box handlers on the main form for the flash-card editor: saving under a
' new name, moving between cards and sides, adding and deleting cards, quick search, rich-text
' formatting, pictures and audio. They all work on the card file at Editor.CurFileIndex, whose
' CardIndex and CardSide say which card side the controls show. Every handler here that moves to
' another card or side first calls Editor_SaveCardSide with the current index and side, then
' Editor_ViewCard to show the new one. Flags on Editor (IsLoadingCard, IsUpdatingFormatToolbars,
' IsLoadingThumbnails) are checked so that handlers raised by the code's own updates to controls
' do nothing. Editor_CardDelete is public, and callers can skip its confirmation prompt and its
' redisplay of the card.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Editor Save and Close Card Items "
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        'Propmt user for file name
        Dim strTemp As String

        With Editor

            ' The side on screen is saved into the card first, so the file save includes edits
            ' made since the card was loaded.
            Editor_SaveCardSide(.Files(.CurFileIndex).CardIndex, .Files(.CurFileIndex).CardSide)

            strTemp = .Files(.CurFileIndex).TargetFilePath
            ' The current target path is kept in strTemp and blanked for the save call; if
            ' FileDialogSettings(1).Cancelled is set after the call, the old path is put back, so
            ' a cancelled Save As leaves the file's target as it was.
            .Files(.CurFileIndex).TargetFilePath = ""
            Editor_SaveCardFile(.CurFileIndex, True)
            If FileDialogSettings(1).Cancelled Then .Files(.CurFileIndex).TargetFilePath = strTemp
        End With
    End Sub
#End Region

#Region "Editor Navigation Menu Items"
    ''' <summary>
    ''' In Editor mode this steps to the previous card by array index. In Study mode it steps within
    ''' the current card's folder: Study_RetrieveFolderCardIndex gives the card's position in that
    ''' folder's CardPointer list, and the entry one slot earlier names the card to show. Example:
    ''' with CardPointer = {4, 9, 12} and card 9 showing, the position is 1 and card 4 is shown.
    ''' Both modes open the new card on side 0.
    ''' </summary>
    Private Sub mnuPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim lngCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        ' File, card and folder are read before anything is saved or shown, so the Study lookup
        ' uses the card that was on screen when the click happened.
        Dim lngFolderIndex As Int32 = Editor.Files(lngFileIndex).Cards(lngCardIndex).FolderNo

        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Select Case AppInfo.Mode
            Case AppModes.Editor
                Editor_ViewCard(Editor.Files(Editor.CurFileIndex).CardIndex - 1, 0)
            Case AppModes.Study
                Dim intPosition As Int32 = Study_RetrieveFolderCardIndex(lngFileIndex, lngCardIndex)
                Dim lngNewCardIndex As Int32 = Editor.Files(lngFileIndex).Folders(lngFolderIndex).CardPointer(intPosition - 1)
                Editor_ViewCard(lngNewCardIndex, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Mirror of mnuPrevious_Click, moving one card forward by array index in Editor mode or one
    ''' slot forward in the folder's CardPointer list in Study mode; the toolbar's next button is
    ''' wired to it too.
    ''' </summary>
    Private Sub mnuNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbtnNavNext.Click
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim lngCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        Dim lngFolderIndex As Int32 = Editor.Files(lngFileIndex).Cards(lngCardIndex).FolderNo

        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Select Case AppInfo.Mode
            Case AppModes.Editor
                Editor_ViewCard(Editor.Files(lngFileIndex).CardIndex + 1, 0)
            Case AppModes.Study
                Dim intPosition As Int32 = Study_RetrieveFolderCardIndex(lngFileIndex, lngCardIndex)
                Dim lngNewCardIndex As Int32 = Editor.Files(lngFileIndex).Folders(lngFolderIndex).CardPointer(intPosition + 1)
                Editor_ViewCard(lngNewCardIndex, 0)
        End Select
    End Sub

    Private Sub mnuTurnAround_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTurnAround.Click
        Dim lngCardSide As Int32
        ' Only the side to show next is worked out here; the save below still gets the side
        ' recorded in CardSide, so the text on screen goes back to the side it came from.
        If Editor.Files(Editor.CurFileIndex).CardSide = CardSideEnum.Front Then lngCardSide = CardSideEnum.Back Else lngCardSide = CardSideEnum.Front
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_ViewCard(Editor.Files(Editor.CurFileIndex).CardIndex, lngCardSide)
    End Sub
#End Region

#Region " Editor Add and Delete Card Items "
    Private Sub mnuNewCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewCard.Click
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        ' Passing Cards.Length as the index asks for a card placed after the last one; when that
        ' succeeds, the new card is shown as the last index and the caret goes to the title box so
        ' typing can start.
        If Editor_AddNewCard(Editor.Files(Editor.CurFileIndex).Cards.Length) Then
            Editor_ViewCard(Editor.Files(Editor.CurFileIndex).Cards.Length - 1, 0)
            If txtboxTitle.CanFocus Then txtboxTitle.Focus()
        End If
    End Sub

    Private Sub mnuDeleteCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteCard.Click
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim lngCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        ' Goes through the confirmation prompt, because bolForceDelete keeps its default of False.
        Editor_CardDelete(lngFileIndex, lngCardIndex)
    End Sub

    ''' <summary>
    ''' Removes one card from a file by moving every later card down one slot and shrinking the
    ''' array by one. bolForceDelete skips the first confirmation, and bolShowCard False stops the
    ''' card view from being refreshed afterwards. A file is never left with no cards: removing its
    ''' only card offers to close the whole file instead.
    ''' </summary>
    Public Sub Editor_CardDelete(ByVal intFileIndex As Int32, ByVal intCardIndex As Int32, Optional ByVal bolForceDelete As Boolean = False, Optional ByVal bolShowCard As Boolean = True)

        Dim strTags() As String
        Dim strTemp() As String
        Dim intTagIndex As Int32
        Dim strTag As String
        Dim intResult As Integer
        Dim lngCardIndex As Int32
        Dim lngOldIndex As Int32

        If bolForceDelete = False Then
            ' The prompt shows the card's 1-based number padded to four digits, e.g. index 6
            ' appears as 0007.
            Dim strMcTemp As String = LocString.EditorRequestCardRemoval(AppInfo.LocalLang).Replace("%index", Format(intCardIndex + 1, "0000"))
            intResult = MsgBox(strMcTemp, MsgBoxStyle.OkCancel Or MsgBoxStyle.SystemModal Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1)
            ' Any answer other than OK returns before the file or the card array is touched.
            If intResult <> MsgBoxResult.Ok Then Exit Sub
        End If

        Editor_CardFile_ChangesMade(intFileIndex)
        Editor_SearchWindow_Close()

        With Editor.Files(intFileIndex)
            ' With one card left, the delete becomes a close of the file; cancelling that second
            ' prompt leaves the card and the file open.
            If .Cards.Length = 1 Then
                intResult = MsgBox(LocString.EditorDelLastCard(AppInfo.LocalLang), MsgBoxStyle.OkCancel Or MsgBoxStyle.SystemModal Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1)
                If intResult = MsgBoxResult.Ok Then
                    Editor_CloseFile(intFileIndex, True, False)
                End If
            Else
                ' The status text and progress bar are shown only while cards are being moved, and
                ' hidden again once the array is resized.
                App_StatusSet(True, LocString.EditorDeletingCard(AppInfo.LocalLang))
                With tsProgBar
                    .Value = 0
                    .Visible = True
                End With

                ' Delete Tags from tIndex location
                If .Cards(intCardIndex).Tags IsNot Nothing Then
                    ' Each tag on the card being removed is taken out of the file's tag list; Tags
                    ' is Nothing when the card has no tags, which is why that check comes first.
                    For intTagIndex = 0 To .Cards(intCardIndex).Tags.Length - 1
                        strTag = .Cards(intCardIndex).Tags(intTagIndex)
                        Editor_TagsFileList_RemoveItem(intFileIndex, strTag)
                    Next
                End If

                ReDim strTemp(7)
                ReDim strTags(7)

                ' The bar's values run from 0 to the number of moves minus one, which equals this
                ' Maximum. Example: 10 cards, deleting index 3 gives Maximum 5 and values 0 to 5.
                ' Deleting the last or second-to-last card would give -1 or 0, so Math.Max keeps
                ' Maximum at 1 or more.
                tsProgBar.Maximum = Math.Max((.Cards.Length - 2) - intCardIndex, 1)
                For lngCardIndex = intCardIndex To .Cards.Length - 2
                    tsProgBar.Value = lngCardIndex - intCardIndex
                    ' Each card is assigned one slot lower, overwriting the deleted card; when the
                    ' last card is deleted the loop runs no times.
                    .Cards(lngCardIndex) = .Cards(lngCardIndex + 1)
                Next

                ' Redim Files.Cards once everything is copied over
                lngOldIndex = .Cards.Length - 2
                ' After the moves, the last slot holds the same card as the one before it, so
                ' cutting the upper bound to Length - 2 drops exactly one entry.
                ReDim Preserve .Cards(lngOldIndex)
                ' Folder pointers hold card indexes, and every card after the deleted one has just
                ' moved down by one, so the folders are rebuilt from the shortened array.
                Study_Folders_Rebuild(intFileIndex)

                App_StatusSet(False, "")
                tsProgBar.Visible = False

                ' The view is refreshed only when asked and only for the file the editor shows.
                ' CardIndex is pulled back when it now points past the end, e.g. deleting the last
                ' of 5 cards while viewing index 4 leaves index 3.
                If bolShowCard And intFileIndex = Editor.CurFileIndex Then
                    If .CardIndex > .Cards.Length - 1 Then .CardIndex = .Cards.Length - 1
                    Editor_tscmbCards_Refresh()
                    Editor_ViewCard(.CardIndex, .CardSide)
                End If
            End If
        End With
    End Sub

    Private Sub tsbtnDeleteCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDeleteCard.Click
        ' The toolbar button runs the menu handler, so it saves, confirms and deletes in the same
        ' way.
        mnuDeleteCard_Click(sender, e)
    End Sub
#End Region

#Region " Editor Card Manager "
    Private Sub mnuCardManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardManager.Click
        ' The card on screen is saved before the manager opens, so the manager works on current
        ' card data.
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_Manager_Show()
    End Sub

    Private Sub mnuCardSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardSearch.Click
        ' Saves the side on screen before searching, so the search covers the latest edits.
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        Editor_SearchDocuments()
    End Sub
#End Region

#Region " Editor Quick Search Menu & Search Items "
    Private Sub tstxtQuickSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstxtQuickSearch.GotFocus
        ' On focus the gray placeholder is removed; any text in the box is cleared as well.
        With tstxtQuickSearch
            .ForeColor = System.Drawing.Color.Black
            .Text = ""
        End With
    End Sub

    Private Sub tstxtQuickSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tstxtQuickSearch.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' Whether the box has text is read first, because the LostFocus routine called next
            ' stores the keyword and then replaces the text with the placeholder.
            Dim bolHasText As Boolean = Len(Trim(tstxtQuickSearch.Text)) > 0
            tstxtQuickSearch_LostFocus(sender, e)
            If bolHasText Then tsbtnQuickSearch_Click(sender, e)
        End If
    End Sub

    Private Sub tstxtQuickSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstxtQuickSearch.LostFocus
        With tstxtQuickSearch
            ' The keyword is stored only when the box holds something other than the placeholder,
            ' so leaving the box untouched keeps the previous keyword in Editor.SearchKeyword.
            If .Text <> GUIText.KeywordHere Then Editor.SearchKeyword = Trim(.Text)
            .ForeColor = Drawing.Color.Gray
            .Text = GUIText.KeywordHere
        End With
    End Sub

    Private Sub tsbtnQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnQuickSearch.Click
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        If Len(Trim(tstxtQuickSearch.Text)) > 0 Then
            ' The keyword reaches the search form through its Tag property, set before the form is
            ' shown.
            frmSearchDocuments.Tag = Editor.SearchKeyword
            frmSearchDocuments.Show()
        End If
    End Sub
#End Region

#Region " Editor Card Content Title and GotTo Menu Items "
    Private Sub txtboxTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxTitle.TextChanged
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim lngCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        ' Skipped while a card is being loaded, so filling the title box from card data doesn't
        ' write it back. Otherwise the card's title and its list entry are updated as the user
        ' types, in the form 0007 Title for index 6.
        If Not Editor.IsLoadingCard Then
            Editor.Files(lngFileIndex).Cards(lngCardIndex).Title = txtboxTitle.Text
            tscmbCards.Items(lngCardIndex) = Format(lngCardIndex + 1, "0000") & Space(1) & Editor.Files(lngFileIndex).Cards(lngCardIndex).Title
            Editor_CutCopyPasteRefresh(False)
        End If
    End Sub

    Private Sub tsbtnGoTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnGoTo.Click
        Dim lngCardIndex As Int32 = tscmbCards.SelectedIndex
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        ' The card chosen in the list opens on side 0.
        Editor_ViewCard(lngCardIndex, 0)
    End Sub
#End Region

#Region " Editor Card Content Editor "
    Private Sub rtfboxContent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfboxContent.TextChanged
        Editor_FormatToolbars_Update()
        ' The icon is shown only when the content has text other than white space.
        picIconText.Visible = (Len(Trim(rtfboxContent.Text)) > 0)
    End Sub

    ''' <summary>
    ''' Sets the format buttons to match the formatting at the caret or selection. On Error Resume
    ''' Next lets later lines run when a line fails, e.g. when SelectionFont is Nothing for a
    ''' selection that mixes fonts. IsUpdatingFormatToolbars stays True meanwhile, so the font-size
    ''' change handler ignores the size text set here.
    ''' </summary>
    Public Sub Editor_FormatToolbars_Update()
        On Error Resume Next
        Editor.IsUpdatingFormatToolbars = True
        With rtfboxContent.SelectionFont
            tsbtnBold.Checked = .Bold
            tsbtnItalics.Checked = .Italic
            tsbtnUnderline.Checked = .Underline
            tsbtnStrikThrough.Checked = .Strikeout
        End With

        Dim bolColorMatch As Boolean = False
        ' Seven of the eight slots are filled; the loop checks only the six preset colours, and
        ' the custom button is checked when none of them matches. Example: red selected text
        ' checks Red and clears the others and Custom.
        Dim intFontButtons(7) As ToolStripMenuItem
        intFontButtons(0) = tsbtnColorBlack
        intFontButtons(1) = tsbtnColorBlue
        intFontButtons(2) = tsbtnColorGreen
        intFontButtons(3) = tsbtnColorMagenta
        intFontButtons(4) = tsbtnColorRed
        intFontButtons(5) = tsbtnColorYellow
        intFontButtons(6) = tsbtnColorCustom

        Dim intCounter As Int32
        For intCounter = 0 To 5
            If (rtfboxContent.SelectionColor = intFontButtons(intCounter).ForeColor) Then
                intFontButtons(intCounter).Checked = True
                bolColorMatch = True
            Else
                intFontButtons(intCounter).Checked = False
            End If
        Next

        If Not bolColorMatch Then intFontButtons(6).Checked = True Else intFontButtons(6).Checked = False

        ' Exactly one alignment button ends up checked; for any other alignment value the three
        ' buttons keep their previous state.
        If rtfboxContent.SelectionAlignment = HorizontalAlignment.Center Then
            tsbtnAlignCenter.Checked = True
            tsbtnAlignLeft.Checked = False
            tsbtnAlignRight.Checked = False
        ElseIf rtfboxContent.SelectionAlignment = HorizontalAlignment.Left Then
            tsbtnAlignLeft.Checked = True
            tsbtnAlignCenter.Checked = False
            tsbtnAlignRight.Checked = False
        ElseIf rtfboxContent.SelectionAlignment = HorizontalAlignment.Right Then
            tsbtnAlignRight.Checked = True
            tsbtnAlignLeft.Checked = False
            tsbtnAlignCenter.Checked = False
        End If

        tsbtnBullets.Checked = rtfboxContent.SelectionBullet
        tscmbFont.Text = rtfboxContent.SelectionFont.Name
        ' Sizes below 8 are left out of the size box, and other sizes are cut to whole points,
        ' e.g. 10.5 shows as 10.
        If Not CBool(rtfboxContent.SelectionFont.Size < 8) Then
            tscmbFontSize.Text = Int(rtfboxContent.SelectionFont.Size).ToString
        End If
        Editor.IsUpdatingFormatToolbars = False
    End Sub

    ''' <summary>
    ''' Bold, italic, underline and strike-through all use the same pattern: the button is toggled
    ''' first, and a new style is built from the current font with that one flag inverted and the
    ''' others kept. When SelectionFont is Nothing the control's own font is the base. On an
    ''' exception the button's toggle is undone.
    ''' </summary>
    Private Sub tsbtnBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnBold.Click
        Dim fntTemp As Font
        Dim fntStyle As FontStyle
        tsbtnBold.Checked = Not tsbtnBold.Checked
        Try
            fntTemp = rtfboxContent.SelectionFont
            fntStyle = Nothing
            If fntTemp Is Nothing Then fntTemp = rtfboxContent.Font

            With fntTemp
                ' CInt(True) is -1 in Visual Basic, so -CInt(flag) is 1 or 0 and the sum adds only
                ' the styles that are on. Example: a bold italic font gives 0 for Bold and Italic
                ' for the rest, i.e. Italic alone.
                fntStyle = -CInt(Not (.Bold)) * FontStyle.Bold
                fntStyle = fntStyle + -CInt(.Italic) * FontStyle.Italic
                fntStyle = fntStyle + -CInt(.Underline) * FontStyle.Underline
                fntStyle = fntStyle + -CInt(.Strikeout) * FontStyle.Strikeout
            End With
            rtfboxContent.SelectionFont = (New Font(fntTemp, fntStyle))

        Catch ex As Exception
            tsbtnBold.Checked = Not tsbtnBold.Checked
        End Try
    End Sub

    Private Sub tsbtnItalics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnItalics.Click
        Dim fntTemp As Font
        Dim fntStyle As FontStyle
        tsbtnItalics.Checked = Not tsbtnItalics.Checked
        Try
            fntTemp = rtfboxContent.SelectionFont
            fntStyle = Nothing
            If fntTemp Is Nothing Then fntTemp = rtfboxContent.Font
            With fntTemp
                fntStyle = -CInt(.Bold) * FontStyle.Bold
                ' Same sum as the bold handler, with only the italic flag inverted.
                fntStyle = fntStyle + -CInt(Not (.Italic)) * FontStyle.Italic
                fntStyle = fntStyle + -CInt(.Underline) * FontStyle.Underline
                fntStyle = fntStyle + -CInt(.Strikeout) * FontStyle.Strikeout
            End With
            rtfboxContent.SelectionFont = (New Font(fntTemp, fntStyle))

        Catch ex As Exception
            tsbtnItalics.Checked = Not tsbtnItalics.Checked
        End Try
    End Sub

    Private Sub tsbtnUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnUnderline.Click
        Dim fntTemp As Font
        Dim fntStyle As FontStyle
        tsbtnUnderline.Checked = Not tsbtnUnderline.Checked
        Try
            fntTemp = rtfboxContent.SelectionFont
            fntStyle = Nothing
            If fntTemp Is Nothing Then fntTemp = rtfboxContent.Font
            With fntTemp
                fntStyle = -CInt(.Bold) * FontStyle.Bold
                fntStyle = fntStyle + -CInt(.Italic) * FontStyle.Italic
                ' Same sum, with only the underline flag inverted.
                fntStyle = fntStyle + -CInt(Not (.Underline)) * FontStyle.Underline
                fntStyle = fntStyle + -CInt(.Strikeout) * FontStyle.Strikeout
            End With
            rtfboxContent.SelectionFont = (New Font(fntTemp, fntStyle))

        Catch ex As Exception
            tsbtnUnderline.Checked = Not tsbtnUnderline.Checked
        End Try
    End Sub

    Private Sub tsbtnStrikThrough_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnStrikThrough.Click
        Dim fntTemp As Font
        Dim fntStyle As FontStyle
        tsbtnStrikThrough.Checked = Not tsbtnStrikThrough.Checked
        Try
            fntTemp = rtfboxContent.SelectionFont
            fntStyle = Nothing
            If fntTemp Is Nothing Then fntTemp = rtfboxContent.Font
            With fntTemp
                fntStyle = -CInt(.Bold) * FontStyle.Bold
                fntStyle = fntStyle + -CInt(.Italic) * FontStyle.Italic
                fntStyle = fntStyle + -CInt(.Underline) * FontStyle.Underline
                ' Same sum, with only the strike-out flag inverted.
                fntStyle = fntStyle + -CInt(Not (.Strikeout)) * FontStyle.Strikeout
            End With
            rtfboxContent.SelectionFont = (New Font(fntTemp, fntStyle))

        Catch ex As Exception
            tsbtnStrikThrough.Checked = Not tsbtnStrikThrough.Checked
        End Try
    End Sub

    Private Sub tsbtnColorBlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorBlack.Click
        ' Each preset colour button applies its own ForeColor; Editor_FormatToolbars_Update
        ' compares the selection against those same ForeColor values to decide which button is
        ' checked.
        rtfboxContent.SelectionColor = tsbtnColorBlack.ForeColor
    End Sub

    Private Sub tsbtnColorBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorBlue.Click
        rtfboxContent.SelectionColor = tsbtnColorBlue.ForeColor
    End Sub

    Private Sub tsbtnColorGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorGreen.Click
        rtfboxContent.SelectionColor = tsbtnColorGreen.ForeColor
    End Sub

    Private Sub tsbtnColorMagenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorMagenta.Click
        rtfboxContent.SelectionColor = tsbtnColorMagenta.ForeColor
    End Sub

    Private Sub tsbtnColorRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorRed.Click
        rtfboxContent.SelectionColor = tsbtnColorRed.ForeColor
    End Sub

    Private Sub tsbtnColorYellow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorYellow.Click
        rtfboxContent.SelectionColor = tsbtnColorYellow.ForeColor
    End Sub

    Private Sub tsbtnColorCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnColorCustom.Click
        With ColorDialog
            .Color = rtfboxContent.SelectionColor
            ' The dialog opens with the current selection colour, and the text changes only when
            ' the user confirms with OK.
            If .ShowDialog = DialogResult.OK Then rtfboxContent.SelectionColor = .Color
        End With
    End Sub

    Private Sub tsbtnAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAlignLeft.Click
        rtfboxContent.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub tsbtnAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAlignCenter.Click
        rtfboxContent.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub tsbtnAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAlignRight.Click
        rtfboxContent.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub tsbtnIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnIndent.Click
        ' Indent grows in steps of 10 and stops once it reaches 500; starting from 0, the highest
        ' value is 500.
        If rtfboxContent.SelectionIndent < 500 Then rtfboxContent.SelectionIndent += 10
    End Sub

    Private Sub tsbtnOutdent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnOutdent.Click
        ' Outdent takes 10 only when at least 10 remains, so the indent never goes below zero;
        ' e.g. 5 stays 5.
        If rtfboxContent.SelectionIndent >= 10 Then rtfboxContent.SelectionIndent -= 10
    End Sub

    Private Sub tsbtnBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnBullets.Click
        tsbtnBullets.Checked = Not tsbtnBullets.Checked
        ' The button is toggled first, and its new state sets bullets for the selection.
        rtfboxContent.SelectionBullet = tsbtnBullets.Checked
    End Sub

    Private Sub tscmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbFont.SelectedIndexChanged
        Try
            ' The new face keeps the selection's size and style; if that fails, e.g. because
            ' SelectionFont is Nothing, the control's font supplies size and style. Focus goes
            ' back to the text box either way.
            Dim fntTemp As New Font(CStr(tscmbFont.SelectedItem), rtfboxContent.SelectionFont.Size, rtfboxContent.SelectionFont.Style)
            rtfboxContent.SelectionFont = fntTemp
        Catch ex As Exception
            Dim fntTemp As New Font(CStr(tscmbFont.SelectedItem), rtfboxContent.Font.Size, rtfboxContent.Font.Style)
            rtfboxContent.SelectionFont = fntTemp
        Finally
            If rtfboxContent.CanFocus Then rtfboxContent.Focus()
        End Try
    End Sub

    Private Sub tscmbFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbFontSize.SelectedIndexChanged
        ' Skipped while the toolbar is being synced to the selection, so showing a size doesn't
        ' apply it.
        If Editor.IsUpdatingFormatToolbars Then Exit Sub
        Try
            ' Int drops the fraction of the typed size, e.g. 11.5 becomes 11; the fallback takes
            ' the face from the font list and the full CSng value of the size.
            Dim fntTemp As New Font(rtfboxContent.SelectionFont.FontFamily, Int(tscmbFontSize.Text), rtfboxContent.SelectionFont.Style)
            rtfboxContent.SelectionFont = fntTemp
        Catch ex As Exception
            Dim fntTemp As New Font(CStr(tscmbFont.SelectedItem), CSng(tscmbFontSize.Text), rtfboxContent.Font.Style)
            rtfboxContent.SelectionFont = fntTemp
        Finally
            If rtfboxContent.CanFocus Then rtfboxContent.Focus()
        End Try
    End Sub
#End Region

#Region " Search Documents Tool Bar Button and Online Archive Label "
    Private Sub tsbtnSearchDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSearchDocuments.Click
        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        ' Saves the side on screen before searching, as the menu command does.
        Editor_SearchDocuments()
    End Sub

    Private Sub lblOnlineArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOnlineArchive.Click
        App_ModeChange(AppModes.OnlineArchive, False)
    End Sub

    Private Sub mnuOnlineArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineArchive.Click, lblDownloadsGotoOnlineArchive.Click
        App_ModeChange(AppModes.OnlineArchive, False)
    End Sub
#End Region

#Region " Editor Picture Thumbnails and Navigation properties "
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Pictures are laid out again on resize only in Editor and Study modes.
        If AppInfo.Mode = AppModes.Editor Or AppInfo.Mode = AppModes.Study Then
            Editor_Picture_Arrange()
        End If
    End Sub

    Private Sub tscmbImages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbImages.SelectedIndexChanged
        Dim fileIndex As Int32 = Editor.CurFileIndex
        Dim cardIndex As Int32 = Editor.Files(fileIndex).CardIndex
        Dim side As Int32 = Editor.Files(fileIndex).CardSide

        ' Skipped while the thumbnails are loading, so filling the list doesn't load pictures
        ' again. Otherwise the selected picture of the current side is loaded and its thumbnail is
        ' clicked in code so both stay on the same picture.
        If Editor.IsLoadingThumbnails Then Exit Sub

        Editor_ViewCard_LoadPictures(fileIndex, cardIndex, side, tscmbImages.SelectedIndex)
        Thumbnail_Click(ThumbnailPics(tscmbImages.SelectedIndex), Nothing, -1)

    End Sub

    Private Sub picPicture_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPicture.DoubleClick
        ' An empty picture box adds a picture; one that shows a picture opens the viewer.
        If picPicture.Image Is Nothing Then picPicture_DoubleClick(sender, e) Else tsbtnPictureViewer_Click(sender, e)
    End Sub
#End Region

#Region "Image Rename Methods"
    Private Sub tsbtnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnRename.Click
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim intCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        Dim lngSide As Int32 = Editor.Files(lngFileIndex).CardSide
        Dim intPictureIndex As Int32 = tscmbImages.SelectedIndex
        ' Renames the picture selected in the image list, on the card and side now shown.
        Editor_Picture_Rename(lngFileIndex, intCardIndex, lngSide, intPictureIndex)
    End Sub
#End Region

    Private Sub tsbtnAddAudio2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddAudio2.Click
        ' The second audio button runs the same steps as the first.
        tsbtnAddAudio_Click(sender, e)
    End Sub

    Private Sub tsbtnAddAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddAudio.Click
        Dim lngFileIndex As Int32 = Editor.CurFileIndex
        Dim lngCardIndex As Int32 = Editor.Files(lngFileIndex).CardIndex
        Dim lngSide As Int32 = Editor.Files(lngFileIndex).CardSide

        ' The side on screen is saved and the Audio tab is shown before audio is added to that
        ' card side.
        Editor_SaveCardSide(lngCardIndex, lngSide)
        tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.AUDIO
        Editor_AddAudio(lngFileIndex, lngCardIndex, lngSide)
    End Sub

End Class
