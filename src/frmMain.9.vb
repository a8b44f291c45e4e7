Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'PROCEDURE TABLES

    'Purpose: Adds the card 'table'
    'Takes: [Integer]File Index, [Integer]Card Index, [Integer]Card Side
    'Returns: Nothing
    Sub Editor_Table_Add(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)

        ' A stays -1 when the dialog is cancelled; otherwise it becomes the index of the table
        ' that was filled.
        Dim Cnt2, A As Integer
        A = -1

        'Close the search window
        Editor_SearchWindow_Close()

        'Remember whether the keyboard was visible, then
        'temporarily hide it
        If My.Forms.frmScreenKeyboard.Visible Then
            ' The keyboard's position and transparency are stored before Close so the block after
            ' ExitPoint can show it again in the same state. That block also runs when the dialog
            ' is cancelled.
            Editor.ScreenKeyboard.IsVisible = True
            Editor.ScreenKeyboard.Location = My.Forms.frmScreenKeyboard.Location
            Editor.ScreenKeyboard.IsTransparent = _
            My.Forms.frmScreenKeyboard.chkTransparency.Checked
            My.Forms.frmScreenKeyboard.Close()
        Else
            Editor.ScreenKeyboard.IsVisible = False

        End If

        'Show dialog box
        With My.Forms.frmTableEdit
            ' Preset on every call so the dialog opens with a placeholder name and 3 columns
            ' instead of whatever the form held before.
            .txtName.Text = My.Resources.MessageStrings.App_General_NoName
            .numCols.Value = 3

            'If user cancels dialog, quit procedure
            If .ShowDialog() <> Windows.Forms.DialogResult.OK Then
                ' On cancel the jump skips the changes-made flag and the list reload, so the card
                ' stays unchanged and unmarked; only the keyboard is restored.
                GoTo ExitPoint
            Else
                Dim CurFile As Integer = intFileIndex
                Dim CurCard As Integer = intCardIndex
                Select Case intCardSide
                    Case 0 'Front

                        'If there are no table items yet, resize table
                        If Editor.Files(CurFile).Cards(CurCard).FrontTableList Is Nothing Then
                            ReDim Editor.Files(CurFile).Cards(CurCard).FrontTableList(0)
                            A = 0
                        ElseIf Editor.Files(CurFile).Cards(CurCard).FrontTableList.Length = 0 Then
                            ReDim Editor.Files(CurFile).Cards(CurCard).FrontTableList(0)
                            A = 0

                            'If there are, and the first one is empty, use this one
                        ElseIf Editor.Files(CurFile).Cards(CurCard).FrontTableList(0).Name = "" Then
                            ' Comparing with "" also matches a Name of Nothing under VB string
                            ' comparison, so an unnamed slot 0 is reused rather than a second slot
                            ' being added.
                            A = 0

                            'Otherwise, resize table to add another item
                        Else
                            ' A equals the old length, so ReDim Preserve grows the list by one and
                            ' A indexes the new last slot. For example, two tables give A = 2 and
                            ' a length of 3.
                            A = Editor.Files(CurFile).Cards(CurCard).FrontTableList.Length
                            ReDim Preserve Editor.Files(CurFile).Cards(CurCard).FrontTableList(A)
                        End If

                        'Assign values to newly added table
                        ReDim Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).CellContent _
                        (2, CType(Int(My.Forms.frmTableEdit.numCols.Value) - 1, Integer))

                        ' CellContent was dimensioned just above as (2, cols - 1): three rows by
                        ' numCols columns, indexed (row, column). With the default 3 columns that
                        ' is a 3 x 3 grid, and Editor_ViewCard_ShowTable takes the row count from
                        ' its first dimension.
                        Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).Name = My.Forms.frmTableEdit.txtName.Text
                        ' Int truncates the dialog's Decimal value, so ColCount matches the number
                        ' of CellContent columns and Cols entries.
                        Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).ColCount = CType(Int(My.Forms.frmTableEdit.numCols.Value), Integer)
                        Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).HighlightColHeaders = My.Forms.frmTableEdit.chkHighlightColHeaders.Checked
                        Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).HighlightRowHeaders = My.Forms.frmTableEdit.chkHighlightRowHeaders.Checked
                        Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).FontSize = CType(Int(My.Forms.frmTableEdit.numFontSize.Value), Integer)
                        ReDim Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).Cols(CType(Int(My.Forms.frmTableEdit.numCols.Value) - 1, Integer))

                        For Cnt2 = 0 To Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).Cols.Length - 1
                            ' Every new column starts 200 pixels wide; Editor_Table_Save later
                            ' overwrites these with the grid's widths.
                            Editor.Files(CurFile).Cards(CurCard).FrontTableList(A).Cols(Cnt2).Width = 200
                        Next


                    Case 1 'Back

                        'If there are no table items yet, resize table
                        If Editor.Files(CurFile).Cards(CurCard).BackTableList Is Nothing Then
                            ReDim Editor.Files(CurFile).Cards(CurCard).BackTableList(0)
                            A = 0
                        ElseIf Editor.Files(CurFile).Cards(CurCard).BackTableList.Length = 0 Then
                            ReDim Editor.Files(CurFile).Cards(CurCard).BackTableList(0)
                            A = 0

                            'If there are, and the first one is empty, use this one
                        ElseIf Editor.Files(CurFile).Cards(CurCard).BackTableList(0).Name = "" Then
                            A = 0

                            'Otherwise, resize table to add another item
                        Else
                            A = Editor.Files(CurFile).Cards(CurCard).BackTableList.Length
                            ReDim Preserve Editor.Files(CurFile).Cards(CurCard).BackTableList(A)
                        End If

                        'Assign values to newly added table
                        ReDim Editor.Files(CurFile).Cards(CurCard).BackTableList(A).CellContent _
                        (2, CType(Int(My.Forms.frmTableEdit.numCols.Value) - 1, Integer))

                        Editor.Files(CurFile).Cards(CurCard).BackTableList(A).Name = My.Forms.frmTableEdit.txtName.Text
                        Editor.Files(CurFile).Cards(CurCard).BackTableList(A).ColCount = CType(Int(My.Forms.frmTableEdit.numCols.Value), Integer)
                        Editor.Files(CurFile).Cards(CurCard).BackTableList(A).HighlightColHeaders = My.Forms.frmTableEdit.chkHighlightColHeaders.Checked
                        Editor.Files(CurFile).Cards(CurCard).BackTableList(A).HighlightRowHeaders = My.Forms.frmTableEdit.chkHighlightRowHeaders.Checked
                        Editor.Files(CurFile).Cards(CurCard).BackTableList(A).FontSize = CType(Int(My.Forms.frmTableEdit.numFontSize.Value), Integer)
                        ReDim Editor.Files(CurFile).Cards(CurCard).BackTableList(A).Cols(CType(Int(My.Forms.frmTableEdit.numCols.Value) - 1, Integer))

                        For Cnt2 = 0 To Editor.Files(CurFile).Cards(CurCard).BackTableList(A).Cols.Length - 1
                            Editor.Files(CurFile).Cards(CurCard).BackTableList(A).Cols(Cnt2).Width = 200
                        Next
                End Select

            End If
            .Close()
        End With

        'Focus on form
        If Me.CanFocus Then Me.Focus()
        Me.BringToFront()

        ' A stays 0 only when the new table went into slot 0. Resetting the last-edited index to
        ' -1 keeps a later selection of item 0 from being skipped in lvTables_SelectedIndexChanged
        ' as the table already shown.
        If A = 0 Then
            Select Case intCardSide
                Case 0
                    Editor.Files(intFileIndex).Cards(intCardIndex) _
                    .LastEditedTableItemIndexFront = -1
                Case 1
                    Editor.Files(intFileIndex).Cards(intCardIndex) _
                    .LastEditedTableItemIndexBack = -1
            End Select
        End If

        'Run procedure to indicate that changes have been
        'made to file
        Editor_CardFile_ChangesMade(intFileIndex)

        'Reload tables list
        Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)

ExitPoint:

        'Set up screen keyboard again, if necessary
        If Editor.ScreenKeyboard.IsVisible = True Then
            My.Forms.frmScreenKeyboard.Show()
            My.Forms.frmScreenKeyboard.Location = Editor.ScreenKeyboard.Location
            My.Forms.frmScreenKeyboard.chkTransparency.Checked = Editor.ScreenKeyboard.IsTransparent

        End If


    End Sub

    'Purpose: Displays the table contents and adds rows/columns/cells
    'Takes: [Integer]intFileIndex, [Integer]intCardIndex, [Integer]intCardSide,
    '       [Integer]intItemIndex
    'Returns: Nothing
    Sub Editor_ViewCard_ShowTable(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)

        Dim CntCol, CntRow As Integer
        Dim IntRowCount, IntColCount As Integer
        IntRowCount = -1
        IntColCount = -1

        'Quit procedure if there are no table items for this
        'card side
        Select Case intCardSide
            ' Only a Name of Nothing marks an absent table here; a table named "" still loads.
            Case 0
                If Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Name Is Nothing Then
                    Exit Sub
                End If
            Case 1
                If Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Name Is Nothing Then
                    Exit Sub
                End If
        End Select

        'Set last-edited to current index
        Select Case intCardSide
            Case 0 'Front
                Editor.Files(intFileIndex).Cards(intCardIndex) _
                .LastEditedTableItemIndexFront = intItemIndex

            Case 1 'Back
                Editor.Files(intFileIndex).Cards(intCardIndex) _
                .LastEditedTableItemIndexBack = intItemIndex

        End Select

        'We are now loading
        Editor.IsLoadingTable = True

        'Set up table grid, and populate table
        With Me.Table
            ' IsLoadingTable is already set, so the cell writes below do not run
            ' Editor_Table_Save, and the list selection near the end does not reload through
            ' lvTables_SelectedIndexChanged. Shrinking to one row and no column first drops the
            ' previous table's rows and columns before the real size is set (under Mono, a new row
            ' that is kept gets no cells for columns added later).
            .RowCount = 1
            .ColumnCount = 0
            ' Presentation mode makes the grid read-only; the same mode disables all edit menus in
            ' Editor_CutCopyPasteRefresh.
            .ReadOnly = AppInfo.Mode = AppModes.Study
            With Editor

                'Set up table grid, and populate table
                Select Case intCardSide
                    Case 0 'Front
                        IntColCount = .Files(intFileIndex).Cards(intCardIndex) _
                        .FrontTableList(intItemIndex).ColCount
                        ' The row count comes from CellContent's first dimension, which holds
                        ' rows; an upper bound of 2 gives 3 rows. The column count comes from
                        ' ColCount, so CellContent's second dimension and Cols must hold at least
                        ' ColCount entries.
                        IntRowCount = .Files(intFileIndex).Cards(intCardIndex) _
                        .FrontTableList(intItemIndex).CellContent.GetUpperBound(0) + 1
                        Me.Table.ColumnCount = IntColCount
                        Me.Table.RowCount = IntRowCount
                        Me.Table.DefaultCellStyle.Font = New Font("MS Sans Serif", _
                                                                Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex). _
                                                                FontSize, _
                        FontStyle.Regular)
                        For CntCol = 0 To .Files(intFileIndex).Cards(intCardIndex) _
                        .FrontTableList(intItemIndex).ColCount - 1
                            ' Widths are converted back to Integer because Editor_Table_Save
                            ' stores them as strings.
                            Me.Table.Columns(CntCol).Width = _
                            CType(.Files(intFileIndex).Cards(intCardIndex) _
                            .FrontTableList(intItemIndex).Cols(CntCol).Width, Integer)
                        Next

                        For CntRow = 0 To IntRowCount - 1
                            For CntCol = 0 To IntColCount - 1

                                'If row index equals one, and the column header highlight is enabled,
                                'then colour cell grey to highlight it
                                If CntRow = 0 Then
                                    ' Row 0 is checked first, so the top-left cell takes the
                                    ' column-header style (darker grey, bold) rather than the
                                    ' row-header one. Row headers in column 0 get a lighter grey
                                    ' and keep the default regular font.
                                    If .Files(intFileIndex).Cards(intCardIndex). _
                                    FrontTableList(intItemIndex).HighlightColHeaders = True Then
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.FromArgb(192, 192, 192)
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.Font = New Font("MS Sans Serif", _
                                        .Files(intFileIndex).Cards(intCardIndex). _
                                        FrontTableList(intItemIndex).FontSize, FontStyle.Bold)

                                    Else
                                        'Otherwise, use a white cell
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.White
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.Font = New Font("MS Sans Serif", _
                                        .Files(intFileIndex).Cards(intCardIndex). _
                                        FrontTableList(intItemIndex).FontSize, FontStyle.Regular)

                                    End If

                                    'If the column index equals zero, and the row header highlight is
                                    'enabled, then highlight cell in grey
                                ElseIf CntCol = 0 Then
                                    If .Files(intFileIndex).Cards(intCardIndex). _
                                    FrontTableList(intItemIndex).HighlightRowHeaders = True Then
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.FromArgb(223, 223, 223)
                                    Else
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.White

                                    End If
                                End If

                                'Add cell content
                                If .Files(intFileIndex).Cards(intCardIndex) _
                                .FrontTableList(intItemIndex).CellContent(CntRow, CntCol) Is Nothing Then

                                    ' A Nothing cell, as Editor_Table_Save leaves an empty grid
                                    ' cell, shows as an empty string.
                                    Me.Table.Item(CntCol, CntRow).Value = ""
                                Else
                                    ' Stored text holds carriage returns and line feeds as the
                                    ' <!CH13> and <!CH10> markers. They are turned back into
                                    ' characters here, and Editor_Table_Save encodes them the same
                                    ' way, so both places must change together.
                                    Me.Table.Item(CntCol, CntRow).Value = _
                                    .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).CellContent(CntRow, CntCol) _
                                    .Replace("<!CH13>", CR).Replace("<!CH10>", LF)
                                End If
                            Next
                        Next

                    Case 1 'Back
                        IntColCount = .Files(intFileIndex).Cards(intCardIndex) _
                        .BackTableList(intItemIndex).ColCount
                        IntRowCount = .Files(intFileIndex).Cards(intCardIndex) _
                        .BackTableList(intItemIndex).CellContent.GetUpperBound(0) + 1
                        Me.Table.ColumnCount = IntColCount
                        Me.Table.RowCount = IntRowCount
                        Me.Table.DefaultCellStyle.Font = New Font("MS Sans Serif", _
                        Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex). _
                        FontSize, FontStyle.Regular)
                        For CntCol = 0 To .Files(intFileIndex).Cards(intCardIndex) _
                        .BackTableList(intItemIndex).ColCount - 1
                            Me.Table.Columns(CntCol).Width = _
                            CType(.Files(intFileIndex).Cards(intCardIndex) _
                            .BackTableList(intItemIndex).Cols(CntCol).Width, Integer)
                        Next

                        For CntRow = 0 To IntRowCount - 1
                            For CntCol = 0 To IntColCount - 1


                                'If row index equals one, and the column header highlight is enabled,
                                'then colour cell grey to highlight it
                                If CntRow = 0 Then
                                    If .Files(intFileIndex).Cards(intCardIndex). _
                                    BackTableList(intItemIndex).HighlightColHeaders = True Then
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.FromArgb(192, 192, 192)
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.Font = New Font("MS Sans Serif", _
                                        .Files(intFileIndex).Cards(intCardIndex). _
                                        BackTableList(intItemIndex).FontSize, FontStyle.Bold)

                                    Else
                                        'Otherwise, use a white cell
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.White
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.Font = New Font("MS Sans Serif", _
                                        .Files(intFileIndex).Cards(intCardIndex). _
                                        BackTableList(intItemIndex).FontSize, FontStyle.Regular)

                                    End If

                                    'If the column index equals zero, and the row header highlight is
                                    'enabled, then highlight cell in grey
                                ElseIf CntCol = 0 Then
                                    If .Files(intFileIndex).Cards(intCardIndex). _
                                    BackTableList(intItemIndex).HighlightRowHeaders = True Then
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.FromArgb(223, 223, 223)
                                    Else
                                        Me.Table.Item(CntCol, CntRow) _
                                        .Style.BackColor = Color.White

                                    End If
                                End If

                                'Add cell content
                                If .Files(intFileIndex).Cards(intCardIndex) _
                                .BackTableList(intItemIndex).CellContent(CntRow, CntCol) Is Nothing Then

                                    Me.Table.Item(CntCol, CntRow).Value = ""
                                Else
                                    Me.Table.Item(CntCol, CntRow).Value = _
                                    .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).CellContent(CntRow, CntCol) _
                                    .Replace("<!CH13>", CR).Replace("<!CH10>", LF)
                                End If
                            Next
                        Next

                End Select

            End With

            'Select current row in table contents list
            lvTables.Items(intItemIndex).Selected = True

            'Show table (it is re-created each time tab is loaded)
            Me.Table.Visible = True

            'Set current cell to the top-left one
            Me.Table.CurrentCell = Me.Table.Item(0, 0)

            'Initiate focus on this table
            If Me.Table.CanFocus Then
                ' Setting CurrentCell just above raises Table_CellEnter, which restyles that cell
                ' and records the selected list item as last edited. IsLoadingTable is cleared
                ' after this block, and while it is True Editor_Table_Save does nothing.
                Me.Table.Focus()
            End If

        End With

        'We are finished loading
        Editor.IsLoadingTable = False

    End Sub

    'Purpose: Refreshes the states of the cut and copy menu and
    'toolbar items
    'Takes: [Boolean]TextSelectionBegun - Whether text selection
    '       in rtf boxes has begun; used only to prevent accidentally
    '       deleting text if user has not selected any (by ctrl-c
    '       without selecting any text etc). Default is 'False'
    'Returns: Nothing
    Sub Editor_CutCopyPasteRefresh(Optional ByVal TextSelectionBegun As Boolean = False)


        'While title box is in focus, enable 'cut' and 'copy' menu
        'if text is currently selected; enable respective edit
        'commands; disable paste if text is not in clipboard.
        'Disable these menus otherwise

        If AppInfo.Mode <> AppModes.Study Then

            With Editor
                ' LastControl 1 is the title box and 0 is the card content, per the comments
                ' below. Any other value leaves the menus as they are. Only presentation mode, or
                ' card content on a tab other than 0, reaches the block that disables everything.
                Select Case .LastControl
                    Case 1
                        Me.mnuUndo.Enabled = Me.txtboxTitle.CanUndo
                        Me.mnuCopy.Enabled = Len(Me.txtboxTitle.SelectedText) > 0
                        Me.mnuCut.Enabled = Len(Me.txtboxTitle.SelectedText) > 0
                        Me.tsbtnCut.Enabled = Len(Me.txtboxTitle.SelectedText) > 0
                        Me.tsbtnCopy.Enabled = Len(Me.txtboxTitle.SelectedText) > 0
                        ' Only plain text formats enable paste for the title box.
                        Me.mnuPaste.Enabled = Me.ClipBoard_ContainsData(0)
                        Me.tsbtnPaste.Enabled = Me.ClipBoard_ContainsData(0)
                        Me.mnuSelectAll.Enabled = True
                        Exit Sub

                    Case 0

                        'If card content is in focus, enable 'Paste' menu
                        'if there is text or image in clipboard and we are
                        'not looking at the table content. If the card content
                        'was the last control in focus, enable 'undo', 'cut' and
                        'copy' menu items if they are applicable. Otherwise
                        'disable
                        If Me.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.TEXT Then
                            Me.mnuUndo.Enabled = Me.rtfboxContent.CanUndo

                            'Always enable 'select all' menu since it does not
                            'apply to a text selection
                            Me.mnuSelectAll.Enabled = True
                            ' Content paste is enabled for plain or RTF text; an image alone on
                            ' the clipboard (format 2) does not enable it.
                            Me.mnuPaste.Enabled = Me.ClipBoard_ContainsData(0) _
                            Or Me.ClipBoard_ContainsData(1)

                            Me.tsbtnPaste.Enabled = Me.ClipBoard_ContainsData(0) _
                            Or Me.ClipBoard_ContainsData(1)

                            'If user has begun text selection process, enable menus based
                            'on validity of text selection; otherwise disable both menus.
                            'This step is necessary because 'TextSelectionBegun' also is true
                            'even if user has clicked selection bars.
                            If TextSelectionBegun = True Then
                                Me.mnuCopy.Enabled = Len(Me.rtfboxContent.SelectedText) > 0
                                Me.mnuCut.Enabled = Len(Me.rtfboxContent.SelectedText) > 0
                                Me.tsbtnCopy.Enabled = Len(Me.rtfboxContent.SelectedText) > 0
                                Me.tsbtnCut.Enabled = Len(Me.rtfboxContent.SelectedText) > 0

                            Else
                                Me.mnuCopy.Enabled = False
                                Me.mnuCut.Enabled = False
                                Me.tsbtnCut.Enabled = False
                                Me.tsbtnCopy.Enabled = False

                            End If
                            Exit Sub
                        End If

                    Case Else
                        Exit Sub

                End Select

            End With
        End If

        'Disable menus
        Me.mnuUndo.Enabled = False
        Me.mnuCopy.Enabled = False
        Me.mnuCut.Enabled = False
        Me.tsbtnCut.Enabled = False
        Me.tsbtnCopy.Enabled = False
        Me.mnuPaste.Enabled = False
        Me.tsbtnPaste.Enabled = False
        Me.mnuSelectAll.Enabled = False

    End Sub

    'Purpose: Checks whether clipboard contains requested data
    'Takes: [Integer]intFormat - Format, as follows:
    '           0 - Text
    '           1 - RTF
    '           2 - Image
    'Returns: Bool
    Function ClipBoard_ContainsData(ByVal intFormat As Integer) As Boolean

        ' Any format other than 0, 1 or 2 returns False, the default for a Boolean function with
        ' no Return.
        Select Case intFormat
            Case 0
                ' Either the ANSI or the Unicode text format counts as text.
                Return My.Computer.Clipboard.ContainsText(TextDataFormat.Text) _
                Or My.Computer.Clipboard.ContainsText(TextDataFormat.UnicodeText)

            Case 1
                Return My.Computer.Clipboard.ContainsText(TextDataFormat.Rtf)

            Case 2
                Return My.Computer.Clipboard.ContainsImage

        End Select

    End Function

    'Purpose: Saves table content
    'Takes: [Integer]intFileIndex, [Integer]intCardIndex, [Integer]intCardSide, _
    '       [Integer]intItemIndex
    'Returns: Nothing
    Sub Editor_Table_Save(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intItemIndex As Integer)

        Dim intCntCol, intCntRow As Integer
        Dim intColCount, intRowCount As Integer
        intColCount = 0
        intRowCount = 0

        'Quit procedure if no table has been loaded yet
        If intFileIndex = -1 Or intCardIndex = -1 Or _
        intCardSide = -1 Or intItemIndex = -1 Then Exit Sub

        'If we are currently populating the table, do not run the
        'following code, as it will run when each table cell is
        'populated, therefore taking a lot of time
        If Editor.IsLoadingTable = True Then
            Exit Sub
        End If

        'Save content
        With Editor
            Select Case intCardSide
                Case 0 'Front

                    'Quit procedure if there is no content yet
                    If .Files(intFileIndex).Cards(intCardIndex).FrontTableList Is Nothing Then Exit Sub

                    'Set up cell content matrix
                    intColCount = .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).ColCount
                    ' The loops below use the stored ColCount read just above, before it is
                    ' replaced by the grid's ColumnCount. The row count comes from the grid, so
                    ' rows added in the grid are saved. For example, a grid of 4 rows with a
                    ' stored ColCount of 3 gives a new 4 x 3 CellContent.
                    intRowCount = Me.Table.RowCount
                    .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).ColCount = Me.Table.ColumnCount

                    For intCntCol = 0 To intColCount - 1
                        ' Widths are kept as strings; Editor_ViewCard_ShowTable converts them back
                        ' to Integer.
                        .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Cols(intCntCol).Width = _
                        CType(Me.Table.Columns(intCntCol).Width, String)
                    Next

                    ' CellContent is replaced, not resized. Cells outside the new bounds are
                    ' dropped, and cells whose grid value is Nothing stay Nothing.
                    .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).CellContent _
                    = New String(intRowCount - 1, intColCount - 1) {}

                    'Add cell content
                    For intCntRow = 0 To intRowCount - 1
                        For intCntCol = 0 To intColCount - 1
                            If Me.Table.Item(intCntCol, intCntRow).Value IsNot Nothing Then
                                .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex). _
                                CellContent(intCntRow, intCntCol) = _
                                CType(Me.Table.Item(intCntCol, intCntRow).Value, String) _
                                .Replace(CR, "<!CH13>").Replace(LF, "<!CH10>")
                            End If
                        Next
                    Next

                Case 1 'Back

                    'Quit procedure if there is no content yet
                    If .Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing Then Exit Sub

                    'Set up array for table widths
                    intColCount = .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).ColCount
                    ' Same rule as the front side: the loops use the stored column count, and rows
                    ' come from the grid.
                    intRowCount = Me.Table.RowCount
                    .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).ColCount = Me.Table.ColumnCount

                    For intCntCol = 0 To intColCount - 1
                        .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Cols(intCntCol).Width = _
                        CType(Me.Table.Columns(intCntCol).Width, String)
                    Next

                    .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).CellContent _
                    = New String(intRowCount - 1, intColCount - 1) {}

                    For intCntRow = 0 To intRowCount - 1
                        For intCntCol = 0 To intColCount - 1
                            If Me.Table.Item(intCntCol, intCntRow).Value IsNot Nothing Then

                                .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex). _
                                CellContent(intCntRow, intCntCol) = _
                                CType(Me.Table.Item(intCntCol, intCntRow).Value, String) _
                                .Replace(CR, "<!CH13>").Replace(LF, "<!CH10>")
                            End If
                        Next
                    Next

            End Select

        End With

    End Sub

    'Purpose: Indicates that the table has gained focus
    'Takes: Standard
    'Returns: Standard
    Private Sub Table_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Table.CellEnter

        Dim bolHArow, bolHAcol As Boolean
        Dim intFileIndex, intCardIndex, intCardSide, intItemIndex As Integer
        Dim strFontSize As Single

        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        ' This stays -1 unless a list item is selected. With no selection the last-edited index is
        ' set to -1 and no cell is restyled.
        intItemIndex = -1

        'Set last edited item
        If Me.lvTables.SelectedIndices Is Nothing = True Then

            Select Case intCardSide
                Case 0 'Front
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront = _
                    -1

                Case 1 'Back
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack = _
                    -1

            End Select
            Exit Sub
        ElseIf Me.lvTables.SelectedIndices.Count = 0 Then

            Select Case intCardSide
                Case 0 'Front
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront = _
                    -1

                Case 1 'Back
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack = _
                    -1

            End Select
            Exit Sub
        Else

            ' The first selected list index is used as the table index, because the list rows
            ' follow the order of the card side's table list.
            intItemIndex = Me.lvTables.SelectedIndices(0)

            Select Case intCardSide
                Case 0 'Front
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexFront = intItemIndex

                Case 1 'Back
                    Editor.Files(intFileIndex).Cards(intCardIndex).LastEditedTableItemIndexBack = intItemIndex

            End Select
        End If

        Select Case intCardSide
            Case 0 'Front
                ' These checks run after the last-edited index is set, so it is updated even when
                ' no table exists at that index.
                If Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList Is Nothing = True Then Exit Sub
                If Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).Name Is Nothing = True Then Exit Sub

            Case 1 'Back
                If Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing = True Then Exit Sub
                If Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).Name Is Nothing = True Then Exit Sub

        End Select

        With Editor
            Select Case intCardSide
                Case 0 'Front
                    bolHArow = .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightRowHeaders
                    bolHAcol = .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).HighlightColHeaders
                    strFontSize = .Files(intFileIndex).Cards(intCardIndex).FrontTableList(intItemIndex).FontSize

                Case 1 'Back
                    bolHArow = .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightRowHeaders
                    bolHAcol = .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).HighlightColHeaders
                    strFontSize = .Files(intFileIndex).Cards(intCardIndex).BackTableList(intItemIndex).FontSize

            End Select
        End With

        ' Only the entered cell is restyled, using the stored table's highlight flags and font
        ' size; other cells keep the style Editor_ViewCard_ShowTable gave them.
        If Not Me.Table.CurrentCell Is Nothing Then
            If Me.Table.CurrentCell.RowIndex = 0 Then
                If bolHAcol = True Then
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.BackColor = Color.FromArgb(193, 193, 193)
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.Font = New Font("MS Sans Serif", strFontSize, FontStyle.Bold)

                Else
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.BackColor = Color.White
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.Font = New Font("MS Sans Serif", strFontSize, FontStyle.Regular)

                End If
            ElseIf Me.Table.CurrentCell.ColumnIndex = 0 Then
                If bolHArow = True Then
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.BackColor = Color.FromArgb(223, 223, 223)
                Else
                    Me.Table.Item(Me.Table.CurrentCell.ColumnIndex, Me.Table.CurrentCell.RowIndex) _
                    .Style.BackColor = Color.White

                End If
            End If
        End If
        'Record which control has gained focus
        Editor.ScreenKeyboard.Focus = 2

    End Sub

    'Purpose: Handles changes to table item list
    'Takes: Standard
    'Returns: Standard
    Private Sub lvTables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTables.SelectedIndexChanged

        Dim intFileIndex, intCardIndex, intCardSide, intIndex As Integer
        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        'If edit component is loading, quit
        If Editor.IsLoadingTable = True Then Exit Sub

        'If a list item is selected, save the previous task
        'and load another
        If Me.lvTables.Items.Count > 0 And Me.lvTables.SelectedIndices Is Nothing _
        = False Then

            ' Selecting the table already recorded as last edited does not reload it, so the grid
            ' is not rebuilt for the same table.
            If Me.lvTables.SelectedIndices.Count > 0 Then
                intIndex = Me.lvTables.SelectedIndices(0)

                Select Case intCardSide
                    Case 0 'Front
                        If intIndex = Editor.Files(intFileIndex).Cards(intCardIndex). _
                        LastEditedTableItemIndexFront Then Exit Sub

                    Case 1 'Back
                        If intIndex = Editor.Files(intFileIndex).Cards(intCardIndex). _
                        LastEditedTableItemIndexBack Then Exit Sub

                End Select

                Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, intIndex)

            End If
        End If

    End Sub

    'Purpose: Adds a table to card
    'Takes: Standard
    'Returns: Standard
    Private Sub tsbtnAddTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddTable.Click, tsbtnAddTable2.Click

        Dim intFileIndex, intCardIndex, intCardSide, intCount, intItemIndex As Integer

        intItemIndex = -1
        intFileIndex = Editor.CurFileIndex
        intCardIndex = Editor.Files(intFileIndex).CardIndex
        intCardSide = Editor.Files(intFileIndex).CardSide

        'Save card
        Editor_SaveCardSide(intCardIndex, intCardSide)

        'Switch to tables tab and exit sub if free limitations are reached
        Me.tbcCardTabs.SelectedIndex = CardPropertiesTabIndex.TABLES

        ' The limit applies only to the free edition outside a running trial. A side counts as
        ' having no tables when its list is Nothing or slot 0 has an empty name, the slot
        ' Editor_Table_Add reuses; otherwise its full length counts. For example, 3 front and 2
        ' back tables give 5 and block the add.
        If AppInfo.Edition = AppEditions.Free And Not AppInfo.TrialRunning.Running = True Then
            If Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList Is Nothing OrElse _
            Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList(0).Name = "" Then

                If Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing OrElse _
                Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(0).Name = "" Then
                    intCount = 0
                Else
                    intCount = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList.Length
                End If

            ElseIf Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing OrElse _
            Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList(0).Name = "" Then
                intCount = Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList.Length

            Else
                intCount = Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList.Length _
                + Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList.Length
            End If

            If intCount >= 5 Then
                frmFreeEditionLimitations.ShowDialog()

                ' After the limitations dialog closes, adding continues only if a trial is now
                ' running.
                If AppInfo.TrialRunning.Running = False Then
                    Exit Sub
                End If
            End If
        End If

        'Add table
        Editor_Table_Add(intFileIndex, intCardIndex, intCardSide)

        ' The new table is the last list entry. When slot 0 was reused the length is 1, so this is
        ' index 0.
        Select Case intCardSide
            Case 0 'Front
                If Editor.Files(intFileIndex).Cards(intCardIndex).FrontTableList Is Nothing Then Exit Sub
                intItemIndex = Editor.Files(intFileIndex).Cards(intCardIndex) _
                .FrontTableList.Length - 1

            Case 1 'Back
                If Editor.Files(intFileIndex).Cards(intCardIndex).BackTableList Is Nothing Then Exit Sub
                intItemIndex = Editor.Files(intFileIndex).Cards(intCardIndex) _
                .BackTableList.Length - 1

        End Select
        If intItemIndex < 0 Then Exit Sub
        Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, intItemIndex)
    End Sub

End Class
