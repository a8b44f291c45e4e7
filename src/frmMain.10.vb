' Handles the editor's table toolbar buttons, the source list, clipboard cut/copy/paste and two
' list or label events on the main form. Each table action reads the current file, card and card
' side from Editor and works on that side's table list, FrontTableList for side 0 and
' BackTableList for side 1. After a change it rebuilds the table list view, shows a table and
' calls Editor_CardFile_ChangesMade. The cut, copy and paste menu handlers pass the call to the
' Editor or Manager routine for AppInfo.Mode. In Editor mode, Editor.LastControl picks the target:
' 1 for the title textbox and 0 for the rich text content.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Editor Tables"

    ''' <summary>
    ''' Opens the properties dialog for the table selected in lvTables. The visible card side is
    ''' saved before the dialog runs, so unsaved grid edits are in the model when Editor_Table_Edit
    ''' reads and resizes it.
    ''' </summary>
    Private Sub tsbtnTableProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnTableProperties.Click

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide


        If lvTables.SelectedIndices Is Nothing Then Exit Sub
        If lvTables.SelectedIndices.Count = 0 Then Exit Sub

        Dim intItemIndex As Integer = lvTables.SelectedIndices(0)

        Select Case intItemIndex

            Case -1
                Exit Sub

            Case Else

                'If visible save current cards in this file.
                '-------------------------------------------
                Call Editor_SaveCardSide(intCardIndex, intCardSide)

                ' Runs the modal dialog and writes any confirmed changes straight into the card's
                ' table array.
                Call Editor_Table_Edit(intFileIndex, intCardIndex, intCardSide, intItemIndex)

                ' The flag is set before the list is rebuilt and the table is shown again. It is
                ' not cleared in this method.
                Editor.IsLoadingTable = True
                Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                Call Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, intItemIndex)

                'Saves all tables but most importantly set the save handlers..
                Call Editor_Table_Save(intFileIndex, intCardIndex, intCardSide, intItemIndex)

                ' This runs whether or not the dialog was confirmed, so the file is marked as
                ' changed even after Cancel.
                Call Editor_CardFile_ChangesMade(intFileIndex)

        End Select

    End Sub

    ''' <summary>
    ''' Fills frmTableEdit from one table of the given card side, shows it modally and copies the
    ''' values back only on OK. Columns can grow or shrink, and cell content is resized to match.
    ''' </summary>
    Public Sub Editor_Table_Edit(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)

        Dim x As Integer
        Dim intOldCols As Integer
        Dim intNewCols As Integer
        Dim intRows As Integer

        Editor_SearchWindow_Close()

        ' The on-screen keyboard's position and transparency are stored and the keyboard is closed
        ' while the modal dialog is open. The block at the end of the method reopens it with the
        ' same settings.
        If frmScreenKeyboard.Visible Then
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = frmScreenKeyboard.chkTransparency.Checked
            frmScreenKeyboard.Close()
        Else
            Editor.ScreenKeyboard.IsVisible = False
        End If

        Select Case intCardSide

            Case 0  'Front of card
                With frmTableEdit

                    .txtName.Text = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Name
                    .numCols.Value = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).ColCount
                    .numFontSize.Value = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).FontSize
                    .chkHighlightColHeaders.Checked = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightColHeaders
                    .chkHighlightRowHeaders.Checked = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightRowHeaders

                    ' The name is written first. It stays changed even if the user later cancels
                    ' the column decrease.
                    If .ShowDialog = DialogResult.OK Then

                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Name = .txtName.Text

                        intOldCols = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).ColCount
                        ' Int truncates the decimal control value, so 3.7 gives 3 columns.
                        intNewCols = CInt(Int(CDec(.numCols.Value)))

                        'Check if number of columns decreased...
                        If intOldCols > intNewCols Then
                            ' Lowering the column count discards cells. Cancel leaves the column
                            ' count, cells, font size and highlight settings unchanged.
                            If MsgBox(LocString.EditorDecreasingColCount(AppInfo.LocalLang), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Select
                        End If

                        'Columns...
                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).ColCount = System.Convert.ToInt32(.numCols.Value)
                        ' The column array is resized to the new count. For example, going from 3
                        ' to 5 columns keeps Cols(0..2), and the loop sets Cols(3) and Cols(4) to
                        ' width 200. Going from 5 to 3 trims the array to Cols(0..2), and the loop
                        ' does not run because 5 To 2 is empty.
                        ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Cols(CInt(.numCols.Value) - 1)
                        For x = intOldCols To CInt(.numCols.Value) - 1
                            Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Cols(x).Width = 200
                        Next

                        'Cell content (re-dimension the cell array so to respect the number of 
                        'rows and columns in order to minimize loosing already existing content)...
                        intRows = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).CellContent.GetUpperBound(0)
                        ' ReDim Preserve can only change the last dimension, so rows keep their
                        ' current upper bound and only the column dimension changes. Cells in
                        ' removed columns are lost.
                        ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).CellContent(intRows, intNewCols - 1)

                        'Font size...
                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).FontSize = CInt(.numFontSize.Value)

                        'Highlight...
                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightColHeaders = .chkHighlightColHeaders.Checked
                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightRowHeaders = .chkHighlightRowHeaders.Checked

                    End If

                    .Close()

                    ' Focus returns to the main form after the dialog closes.
                    If Me.CanFocus Then Me.Focus()
                    Me.BringToFront()
                End With

            Case 1  'Back of card

                With frmTableEdit

                    .txtName.Text = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Name
                    .numCols.Value = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).ColCount
                    .numFontSize.Value = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).FontSize
                    .chkHighlightColHeaders.Checked = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightColHeaders
                    .chkHighlightRowHeaders.Checked = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightRowHeaders

                    If .ShowDialog = DialogResult.OK Then

                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Name = .txtName.Text

                        intOldCols = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).ColCount
                        ' The back side repeats the front-side logic step for step against
                        ' BackTableList, with the same truncation, confirmation and 200-width
                        ' default.
                        intNewCols = CInt(Int(CDec(.numCols.Value)))

                        'Check if number of columns decreased...
                        If intOldCols > intNewCols Then
                            If MsgBox(LocString.EditorDecreasingColCount(AppInfo.LocalLang), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Select
                        End If

                        'Columns...
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).ColCount = System.Convert.ToInt32(.numCols.Value)
                        ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Cols(CInt(.numCols.Value) - 1)
                        For x = intOldCols To CInt(.numCols.Value) - 1
                            Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Cols(x).Width = 200
                        Next

                        'Cell content (re-dimension the cell array so to respect the number of 
                        'rows and columns in order to minimize loosing already existing content)...
                        intRows = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).CellContent.GetUpperBound(0)
                        ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).CellContent(intRows, intNewCols - 1)

                        'Font size...
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).FontSize = CInt(.numFontSize.Value)

                        'Highlight...
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightColHeaders = .chkHighlightColHeaders.Checked
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightRowHeaders = .chkHighlightRowHeaders.Checked

                    End If

                    .Close()

                    If Me.CanFocus Then Me.Focus()
                    Me.BringToFront()
                End With

        End Select

        ' Reopens the on-screen keyboard if it was open before the dialog.
        If Editor.ScreenKeyboard.IsVisible Then
            frmScreenKeyboard.Show()
            frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent
        End If

    End Sub

    ''' <summary>
    ''' Removes one table from a card side, closing the gap by shifting later tables down one place.
    ''' It then reloads the list and shows a neighbouring table. The side's table list must hold at
    ''' least one entry.
    ''' </summary>
    Public Sub Editor_Table_Remove(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)

        Dim intMax As Integer
        Dim i As Integer

        Editor_CardFile_ChangesMade(intFileIndex)

        Select Case intCardSide

            Case 0  'Front
                ' intMax is the last valid index, so 0 means only one table exists.
                intMax = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList.Length - 1
                If intMax = 0 Then
                    ' Removing the only table sets the list to Nothing rather than leaving an
                    ' empty array. No table is shown after that.
                    Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList = Nothing
                    Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                Else
                    ' Each later table moves down one place. For example, with 3 tables and
                    ' intItemIndex 0, table 1 goes to 0 and table 2 goes to 1. The ReDim then
                    ' drops the duplicate last slot.
                    For i = intItemIndex To intMax - 1
                        Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(i) = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(i + 1)
                    Next
                    ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intMax - 1)
                    ' If the removed index is still valid, the table that slid into it is shown.
                    ' Otherwise the last table is shown. For example, removing index 2 of 3 leaves
                    ' indices 0..1, so index 1 is shown.
                    If intItemIndex <= Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList.Length - 1 Then
                        Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                        Call Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, intItemIndex)
                    Else
                        Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                        Call Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList.Length - 1)
                    End If
                End If


            Case 1  'Back

                ' The back side follows the same rules on BackTableList.
                intMax = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList.Length - 1
                If intMax = 0 Then
                    Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList = Nothing
                    Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                Else
                    For i = intItemIndex To intMax - 1
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(i) = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(i + 1)
                    Next
                    ReDim Preserve Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intMax - 1)
                    If intItemIndex <= Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList.Length - 1 Then
                        Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                        Call Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, intItemIndex)
                    Else
                        Call Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
                        Call Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList.Length - 1)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the table selected in lvTables from the current card side. Nothing happens when no
    ''' item is selected.
    ''' </summary>
    Private Sub tsbtnDeleteTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDeleteTable.Click

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide


        If lvTables.SelectedIndices Is Nothing Then Exit Sub
        If lvTables.SelectedIndices.Count = 0 Then Exit Sub

        'If visible save current cards in this file.
        '-------------------------------------------
        Call Editor_SaveCardSide(intCardIndex, intCardSide)

        ' The card side has already been saved above, so grid edits to other tables are kept
        ' before the array shifts.
        Dim intItemIndex As Integer = lvTables.SelectedIndices(0)

        Editor_Table_Remove(intFileIndex, intCardIndex, intCardSide, intItemIndex)

    End Sub

    ''' <summary>
    ''' Gives every column of the Table grid an equal share of its width and saves the result into
    ''' the model.
    ''' </summary>
    Private Sub tsbtnSpaceOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSpaceOut.Click

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        Dim intWidth As Integer
        Dim i As Integer

        ' A 25-pixel margin is kept back. For example, a 625-wide grid with 4 columns gives (625 -
        ' 25) / 4 = 150 per column. CInt rounds uneven shares.
        intWidth = Table.Width - 25

        ' With no columns the loop does not run, so there is no division by zero.
        For i = 0 To Table.ColumnCount - 1
            Table.Columns(i).Width = CInt(intWidth / Table.ColumnCount)
        Next

        ' The grid is written back to the table last edited on the current side, using the side's
        ' own last-edited index.
        Select Case intCardSide

            Case 0 'Front
                Call Editor_Table_Save(intFileIndex, intCardIndex, intCardSide, Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront)

            Case 1 'Back
                Call Editor_Table_Save(intFileIndex, intCardIndex, intCardSide, Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack)

        End Select

        Call Editor_CardFile_ChangesMade(intFileIndex)

    End Sub

#End Region

#Region "Editor Sources"

    ''' <summary>
    ''' Compares each item's Text with strRefKey. It selects only the first match and stops. Other
    ''' selections are not cleared, and nothing changes if no item matches.
    ''' </summary>
    Public Sub Editor_LVSources_SelectItemFromRefKey(ByVal strRefKey As String)

        'Selects a listview item given a specific reference key.

        Dim i As Integer

        If lvSources.Items.Count = 0 Then Exit Sub

        For i = 0 To lvSources.Items.Count - 1
            If lvSources.Items(i).Text = strRefKey Then
                lvSources.Items(i).Selected = True
                Exit Sub
            End If
        Next i

    End Sub

#End Region

#Region "Right Click Popup And Toolbar"

    ''' <summary>
    ''' Cut from the menu or either context menu goes to the Editor or Manager routine for the
    ''' current mode. Other modes do nothing.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCut.Click, ctxmnuCut.Click, ctxmnuCut2.Click

        '----
        'Right click
        '----

        Select Case AppInfo.Mode

            Case AppModes.Editor
                Editor_Cut()

            Case AppModes.Manager
                Manager_Cut()

        End Select

    End Sub

    ''' <summary>
    ''' Pastes clipboard data into the control last used in the editor. The title takes Unicode text
    ''' only. The content box tries RTF, then bitmap, then Unicode text, then plain text, and stops
    ''' at the first format found.
    ''' </summary>
    Public Sub Editor_Paste()

        Dim x As IDataObject
        Dim y As Object
        Dim intFileIndex As Integer
        Dim intCardIndex As Integer
        Dim intCardSide As Integer

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        ' The clipboard is read once, and each format is then asked for from this data object.
        x = Clipboard.GetDataObject

        Select Case Editor.LastControl

            Case 1  'Textbox, title

                'Get text from clipboard...
                y = x.GetData(DataFormats.UnicodeText, False)

                'Paste text...
                If y IsNot Nothing Then
                    ' Replaces the title's current selection, or inserts at the caret if nothing
                    ' is selected.
                    txtboxTitle.SelectedText = CStr(y)
                Else
                    'Disable menu and toolstrip button since no unicode text is available...
                    mnuPaste.Enabled = False
                    ' With no Unicode text available, both paste controls are disabled until
                    ' something re-enables them.
                    tsbtnPaste.Enabled = False
                End If

            Case 0  'Rich text box, content

                'Get RTF formatted text from clipboard...
                y = x.GetData(DataFormats.Rtf, False)

                'Paste RTF formatted text if RTF is available...
                'Paste image if RTF is not available but a bitmap image is available...
                'Paste unicode text if RTF or bitmap is not available but unicode text is available...
                'If none of the above formats is avaiable, then disable this toolstrip button and menu...

                If y IsNot Nothing Then
                    Try
                        'Get the rtf text from the clipboard data object...
                        Dim strRTF As String
                        strRTF = CStr(y)

                        'Check rft text size...
                        Dim intLen As Long
                        Dim strTemp As String
                        ' The RTF size is measured by writing the string to a temporary file and
                        ' reading the file length in bytes. The temporary file is deleted before
                        ' the size check.
                        strTemp = My.Computer.FileSystem.GetTempFileName
                        My.Computer.FileSystem.WriteAllText(strTemp, strRTF, False)
                        intLen = My.Computer.FileSystem.GetFileInfo(strTemp).Length
                        My.Computer.FileSystem.DeleteFile(strTemp)

                        'if more than approximately 1 mb...
                        If intLen > 1000000 Then
                            ' Pastes over about 1,000,000 bytes are refused with a message, and
                            ' the content is left unchanged.
                            MsgBox(My.Resources.MessageStrings.frmMain_Editor_Paste_RTFTooLarge, MsgBoxStyle.Critical)
                        Else
                            rtfboxContent.SelectedRtf = strRTF
                        End If

                    Catch ex As Exception
                        MsgBox(My.Resources.MessageStrings.frmMain_Editor_Paste_FailedToPasteText, MsgBoxStyle.Critical)
                    End Try
                    ' Once RTF was present, no other format is tried, even if the RTF paste was
                    ' refused or failed.
                    Exit Sub

                End If

                ' A bitmap is used only when no RTF is on the clipboard.
                y = x.GetData(DataFormats.Bitmap)

                If y IsNot Nothing Then
                    Try
                        Dim bmpTemp As System.Drawing.Bitmap
                        bmpTemp = CType(y, System.Drawing.Bitmap)
                        Dim strTemp As String
                        strTemp = My.Computer.FileSystem.GetTempFileName
                        ' The image is saved as a JPEG temporary file because Editor_AddPicture
                        ' takes a file path. The file is deleted after the picture is added.
                        bmpTemp.Save(strTemp, System.Drawing.Imaging.ImageFormat.Jpeg)

                        'Add picture...
                        Editor_AddPicture(intCardIndex, intCardSide, strTemp)

                        'Delete temp file...
                        My.Computer.FileSystem.DeleteFile(strTemp)

                    Catch ex As Exception
                        MsgBox(My.Resources.MessageStrings.frmMain_Editor_Paste_FailedToPasteImage, MsgBoxStyle.Critical)
                    End Try
                    Exit Sub
                End If

                ' Unicode text is tried next, and plain text is the last fallback.
                y = x.GetData(DataFormats.UnicodeText, False)

                If y IsNot Nothing Then
                    rtfboxContent.SelectedText = CStr(y)
                    Exit Sub
                End If

                y = x.GetData(DataFormats.Text, False)

                If y IsNot Nothing Then
                    rtfboxContent.SelectedText = CStr(y)
                Else
                    'Disable menu and toolstrip button since no unicode or unicode text is available...
                    mnuPaste.Enabled = False
                    ' No usable format was found, so the paste menu item and toolbar button are
                    ' disabled.
                    tsbtnPaste.Enabled = False
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Moves the selection of the last-used editor control to the clipboard and then clears it from
    ''' that control.
    ''' </summary>
    Public Sub Editor_Cut()

        Select Case Editor.LastControl

            Case 1  'Textbox, title
                ' The title puts only plain text on the clipboard.
                Clipboard.SetData(DataFormats.Text, txtboxTitle.SelectedText)
                txtboxTitle.SelectedText = ""

            Case 0  'Rich text box, content
                'Put both formats on the clipboard...
                Dim dobClip As New DataObject(DataFormats.Text, rtfboxContent.SelectedText)
                dobClip.SetData(DataFormats.Rtf, rtfboxContent.SelectedRtf)
                ' The content box puts plain text and RTF into one data object so other programs
                ' can pick either format. Passing True keeps the data on the clipboard after the
                ' application exits.
                Clipboard.SetDataObject(dobClip, True)
                'Delete text...
                rtfboxContent.SelectedRtf = ""

        End Select

        ' Refreshes the state of the cut, copy and paste controls after the clipboard changes.
        Editor_CutCopyPasteRefresh(False)

    End Sub

    ''' <summary>
    ''' Works the same way as Editor_Cut but leaves the selection in place.
    ''' </summary>
    Public Sub Editor_Copy()

        Select Case Editor.LastControl

            Case 1  'Textbox, title
                Clipboard.SetData(DataFormats.Text, txtboxTitle.SelectedText)

            Case 0  'Rich text box, content
                'Put both formats on the clipboard...
                Dim dobClip As New DataObject(DataFormats.Text, rtfboxContent.SelectedText)
                dobClip.SetData(DataFormats.Rtf, rtfboxContent.SelectedRtf)
                Clipboard.SetDataObject(dobClip, True)

        End Select

        Editor_CutCopyPasteRefresh(False)

    End Sub

    ''' <summary>
    ''' Paste from the menu, the toolbar or either context menu goes to the routine for the current
    ''' mode. Manager mode is passed two empty strings.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click, tsbtnPaste.Click, ctxmnuPaste.Click, ctxmnuPaste2.Click

        '----
        'Right click
        '----

        Select Case AppInfo.Mode

            Case AppModes.Editor
                Call Editor_Paste()

            Case AppModes.Manager
                Manager_Paste("", "")

        End Select

    End Sub

    ''' <summary>
    ''' Copy from the menu or either context menu is passed on by mode in the same way as cut.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click, ctxmnuCopy.Click, ctxmnuCopy2.Click

        '----
        'Right click
        '----

        Select Case AppInfo.Mode

            Case AppModes.Editor
                Call Editor_Copy()

            Case AppModes.Manager
                Manager_Copy()

        End Select

    End Sub

#End Region

#Region "Listview Events"

    ''' <summary>
    ''' Reacts to a tag being ticked or unticked in lvTags.
    ''' </summary>
    Private Sub lvTags_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvTags.ItemChecked

        Dim intFileIndex As Integer
        Dim intCardIndex As Integer

        ' The indices are read before the loading check, so the current file entry must exist even
        ' for ticks that are then ignored.
        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex

        ' Ticks made while the tag list is being filled are ignored. Outside Editor mode, a tick
        ' reloads the list for the current card; in Editor mode it puts the tag on or off the card.
        If Editor.IsLoadingTagsToList = True Then Exit Sub

        If AppInfo.Mode <> AppModes.Editor Then
            Call Editor_Tags_LoadToList(intCardIndex)
        Else
            Call Editor_TagsCardList_SetItem(intFileIndex, intCardIndex, e.Item.Text, e.Item.Checked)
        End If

    End Sub

    ''' <summary>
    ''' Calls Study_Folder_Change with the fixed arguments 0 and True when the label is clicked.
    ''' </summary>
    Private Sub lblFolderClick1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblFolderClick1.Click
        Call Study_Folder_Change(0, True)
    End Sub

#End Region

End Class
