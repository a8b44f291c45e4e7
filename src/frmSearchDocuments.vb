''' <summary>
''' Searches the editor's open card files for a keyword and lists every hit so the user can jump to
''' it in the main editor. On load the file list is filled from Editor.Files, and list position i
''' stands for Editor.Files(i). Search_Start walks the checked files and cards and tests each search
''' range that is ticked, calling Search_Results_Add for every hit. Search_Results_Add fills one row
''' in lvResults and one slot in the Results array, and stores that slot's index in the row's Tag.
''' Results_JumpToFoundPos later reads the Tag back, saves the card being shown, then opens the
''' hit's card, side, tab and item in frmMain. Screen keyboard focus and the main toolbar button's
''' checked state are kept in step with this form's lifetime.
''' </summary>
Public Class frmSearchDocuments
    Public ScreenKeyboardVisible As Boolean = False

#Region "Form elements"
    ''' <summary>
    ''' One search hit: the file and card it sits in, which element matched (a
    ''' ResultIndexEditorElements value), the item within that element's list (-1 when there is
    ''' none, as for text, title, category and tag), and for references the display name used to
    ''' find the entry again.
    ''' </summary>
    Structure ResultsStruct
        Dim FileIndex As Integer
        Dim CardIndex As Integer
        Dim ElementID As Integer
        Dim ItemIndex As Integer
        Dim SourceRefKey As String
    End Structure
    Public Results() As ResultsStruct                   'Store results in an array

#End Region

    Private Sub frmSearchDocuments_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form comes to the front, the keyword box takes focus and screen keyboard
        ' input is routed to it.
        If txtboxKeyword.CanFocus Then txtboxKeyword.Focus()
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmSearchtxtboxKeyword
    End Sub
    Private Sub frmSearchDocuments_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The toolbar button is unchecked on every close path, both here before the early exit and
        ' again at the end.
        If frmScreenKeyboard.Visible Then
            ' Outside editor mode the screen keyboard only served this form, so it is closed along
            ' with it.
            If AppInfo.Mode <> AppModes.Editor Then
                Editor.ScreenKeyboard.IsVisible = False
                frmScreenKeyboard.Close() 'hide screen keyboard, too
                frmMain.tsbtnSearchDocuments.CheckState = Windows.Forms.CheckState.Unchecked
                Exit Sub
            Else 'set focus to the last focused control, if ScreenkeyBoard visible
                ' In editor mode the keyboard stays open, and its input target moves back to
                ' whichever frmMain text control regains focus; if neither has focus, the target
                ' is left unchanged.
                If frmMain.CanFocus Then frmMain.Focus()
                If frmMain.txtboxTitle.Focused Then 'Title TextBox
                    Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmMaintxtBoxTitle
                ElseIf frmMain.rtfboxContent.Focused Then 'Text Content
                    Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmMainrtfBoxContent
                End If
            End If
        End If
        frmMain.tsbtnSearchDocuments.CheckState = Windows.Forms.CheckState.Unchecked
    End Sub
    Private Sub frmSearchDocuments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Positions the open screen keyboard relative to this form.
        If frmScreenKeyboard.Visible Then frmScreenKeyboard.ArrangePosition(Me)
        frmMain.tsbtnSearchDocuments.CheckState = Windows.Forms.CheckState.Checked

        ' The file list must be filled before QuickSearch_Start below, which ticks an item by file
        ' index.
        Search_DocumentsRange_FillList()
        lvResults_Sort(0)

        ' A non-empty Tag marks an opening from the editor context menu, which searches the
        ' current file for the editor's keyword straight away.
        If Me.Tag <> "" Then 'Form is called from editor context menu
            QuickSearch_Start(Editor.SearchKeyword, Editor.CurFileIndex)
        End If
    End Sub
    ''' <summary>
    ''' Adds one checkable row per entry of Editor.Files, in the same order, so a row's Index is the
    ''' file's index; Search_Start relies on that mapping. Files with no target name are shown with
    ''' the resource "no name" text.
    ''' </summary>
    Sub Search_DocumentsRange_FillList()
        lvSearchFiles.Items.Clear()

        Dim strFileName As String = ""
        For intCurFile As Integer = 0 To Editor.Files.Length - 1
            strFileName = Editor.Files(intCurFile).TargetFileName
            If strFileName = "" Then strFileName = My.Resources.MessageStrings.App_General_NoName '"No name"
            lvSearchFiles.Items.Add(strFileName)
        Next
    End Sub
    Private Sub cmdSelectAllDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectAllDocuments.Click
        For intCurFile As Integer = 0 To lvSearchFiles.Items.Count - 1
            lvSearchFiles.Items(intCurFile).Checked = True
        Next
    End Sub
    Private Sub cmdDeselectAllDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeselectAllDocuments.Click
        For intCurFile As Integer = 0 To lvSearchFiles.Items.Count - 1
            lvSearchFiles.Items(intCurFile).Checked = False
        Next
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#Region "Search functions"
    ''' <summary>
    ''' Puts the keyword into the text box, ticks the given file and starts the search without the
    ''' checks done in cmdStart_Click; the file list must already be filled, or the item lookup
    ''' fails.
    ''' </summary>
    Public Sub QuickSearch_Start(ByVal strKeyword As String, ByVal intFileIndex As Integer)
        txtboxKeyword.Text = strKeyword
        lvSearchFiles.Items(intFileIndex).Checked = True
        Search_Start()
    End Sub

    ''' <summary>
    ''' Tests every card of every ticked file against the ranges ticked in lvSearchRange. The code
    ''' reads those ranges by position: 0 titles, 1 text, 2 images, 3 audio, 4 tables, 5 references,
    ''' 6 categories, 7 tags. Every match uses String.Contains, which is ordinal and case-sensitive,
    ''' so "cat" does not match "Cat". The keyword is used untrimmed.
    ''' </summary>
    Sub Search_Start()
        Dim strContent As String
        Dim srcFileIndex As Integer 'set index of selected file to be searched
        ' A hidden RichTextBox turns card RTF into plain text so that formatting codes are not
        ' matched; it is disposed at the end.
        Dim srcRichTextBox As New RichTextBox
        Dim strSearchFile As String
        Dim strKeyword As String = txtboxKeyword.Text

        tslblStatus.Text = "Searching..."
        With tsProgBar
            .Visible = True
            .Value = 0
        End With
        Search_Results_Clear()
        ' The sorter is removed so rows are not re-sorted as each hit is added; one sort runs
        ' after the search.
        lvResults.ListViewItemSorter = Nothing
        'Search through specified Files
        For intCurFile As Integer = 0 To lvSearchFiles.Items.Count - 1
            If lvSearchFiles.Items(intCurFile).Checked = True Then
                ' Equals intCurFile, because the list rows follow Editor.Files order.
                srcFileIndex = lvSearchFiles.Items(intCurFile).Index
                tslblStatus.Text = "Searching " & Chr(34) & Editor.Files(srcFileIndex).TargetFileName & Chr(34) & "..."
                ' The progress bar shows the card index within the current file, so it restarts
                ' for each file. For a file of 5 cards the maximum is 4.
                tsProgBar.Maximum = Editor.Files(srcFileIndex).Cards.Length - 1
                For intCurrentCard As Integer = 0 To Editor.Files(srcFileIndex).Cards.Length - 1
                    tsProgBar.Value = intCurrentCard
                    ' Repaints the form on every card so that the status text and progress bar
                    ' update while this loop blocks the UI thread.
                    Me.Refresh()
                    'Search through Document Range
                    If lvSearchRange.Items(0).Checked Then '"Titles"
                        Dim strCardTitle As String = Editor.Files(srcFileIndex).Cards(intCurrentCard).Title
                        If strCardTitle.Contains(strKeyword) Then Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.TITLE)
                    End If
                    If lvSearchRange.Items(1).Checked Then '"Text"
                        Try
                            ' Card bodies are read from their decompressed RTF files. A missing
                            ' file is skipped, and any read or RTF parse error is ignored so that
                            ' one bad card does not stop the search.
                            strSearchFile = File_GetDecompressedFilePath(Editor.Files(srcFileIndex).Cards(intCurrentCard).BodyFrontRTFFile)
                            If My.Computer.FileSystem.FileExists(strSearchFile) Then
                                strContent = My.Computer.FileSystem.ReadAllText(strSearchFile)
                                srcRichTextBox.Rtf = strContent
                                If srcRichTextBox.Text.Contains(strKeyword) Then Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.TEXTFRONT)
                            End If
                        Catch myError As Exception
                        End Try
                        Try
                            strSearchFile = File_GetDecompressedFilePath(Editor.Files(srcFileIndex).Cards(intCurrentCard).BodyBackRTFFile)
                            If My.Computer.FileSystem.FileExists(strSearchFile) Then
                                strContent = My.Computer.FileSystem.ReadAllText(strSearchFile)
                                srcRichTextBox.Rtf = strContent
                                If srcRichTextBox.Text.Contains(strKeyword) Then Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.TEXTBACK)
                            End If
                        Catch myError As Exception
                        End Try
                    End If
                    If lvSearchRange.Items(2).Checked Then '"Images"
                        'Search through front image's names
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontImageList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontImageList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontImageList(0).File <> "" Then
                            For intCurItem As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontImageList.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontImageList(intCurItem).Name.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.IMAGE_FRONT, intCurItem)
                                End If
                            Next
                        End If
                        'Search through back image's names
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackImageList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackImageList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackImageList(0).File <> "" Then
                            For intCurItem As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).BackImageList.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackImageList(intCurItem).Name.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.IMAGE_BACK, intCurItem)
                                End If
                            Next
                        End If
                    End If
                    If lvSearchRange.Items(3).Checked Then '"Audio files"
                        ' An audio item matches on its Name or, failing that, its Comment; the
                        ' ElseIf keeps an item that matches in both to a single hit.
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList(0).File <> "" Then
                            For intCurItem As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList(intCurItem).Name.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.AUDIO_FRONT, intCurItem)
                                ElseIf Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontAudioList(intCurItem).Comment.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.AUDIO_FRONT, intCurItem)
                                End If
                            Next
                        End If
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList(0).File <> "" Then
                            For intCurItem As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList(intCurItem).Name.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.AUDIO_BACK, intCurItem)
                                ElseIf Editor.Files(srcFileIndex).Cards(intCurrentCard).BackAudioList(intCurItem).Comment.Contains(strKeyword) Then
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.AUDIO_BACK, intCurItem)
                                End If
                            Next
                        End If
                    End If
                    If lvSearchRange.Items(4).Checked Then '"Tables"
                        ' Every cell of every table is checked, and each matching cell adds a hit,
                        ' so a table with the keyword in three cells gives three rows with the
                        ' same table index. Empty (Nothing) cells are skipped.
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList(0).Name <> "" Then
                            For intCurTable As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList.Length - 1
                                For intRow As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList(intCurTable).CellContent.GetUpperBound(0)
                                    For intCol As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList(intCurTable).CellContent.GetUpperBound(1)
                                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList(intCurTable).CellContent(intRow, intCol) Is Nothing Then Continue For
                                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).FrontTableList(intCurTable).CellContent(intRow, intCol).Contains(strKeyword) Then
                                            Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.TABLE_FRONT, intCurTable)
                                        End If
                                    Next
                                Next
                            Next
                        End If
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList(0).Name <> "" Then
                            For intCurTable As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList.Length - 1
                                For intRow As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList(intCurTable).CellContent.GetUpperBound(0)
                                    For intCol As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList(intCurTable).CellContent.GetUpperBound(1)
                                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList(intCurTable).CellContent(intRow, intCol) Is Nothing Then Continue For
                                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).BackTableList(intCurTable).CellContent(intRow, intCol).Contains(strKeyword) Then
                                            Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.TABLE_BACK, intCurTable)
                                        End If
                                    Next
                                Next
                            Next
                        End If
                    End If
                    If lvSearchRange.Items(5).Checked Then '"References"
                        ' A reference string is split on ';' and its first part is the display
                        ' name. For "Source A;page 4" that is "Source A", which is stored as
                        ' SourceRefKey so the jump can find the entry in the sources list.
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront(0) <> "" Then
                            For intCurRef As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront(intCurRef) Is Nothing Then Continue For
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront(intCurRef).Contains(strKeyword) Then
                                    Dim strSourceName() As String = Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesFront(intCurRef).Split(";"c)
                                    Dim strDisplayName As String = strSourceName(0)
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.REFERENCE_FRONT, intCurRef, strDisplayName)
                                End If
                            Next
                        End If
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack IsNot Nothing AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack.Length <> 0 AndAlso _
                           Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack(0) <> "" Then
                            For intCurRef As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack.Length - 1
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack(intCurRef) Is Nothing Then Continue For
                                If Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack(intCurRef).Contains(strKeyword) Then
                                    Dim strSourceName() As String = Editor.Files(srcFileIndex).Cards(intCurrentCard).ReferencesBack(intCurRef).Split(";"c)
                                    Dim strDisplayName As String = strSourceName(0)
                                    Search_Results_Add(srcFileIndex, intCurrentCard, ResultIndexEditorElements.REFERENCE_BACK, intCurRef, strDisplayName)
                                End If
                            Next
                        End If
                    End If
                    If lvSearchRange.Items(6).Checked Then '"Categories"
                        ' Categories give at most one hit per card.
                        If Editor.Files(srcFileIndex).Cards(intCurrentCard).Category.Contains(strKeyword) Then Search_Results_Add(intCurFile, intCurrentCard, ResultIndexEditorElements.CATEGORY)
                    End If
                    If lvSearchRange.Items(7).Checked Then '"Tags"
                        ' Each matching tag adds its own hit, so a card with two matching tags is
                        ' listed twice. Nothing entries are skipped.
                        For intCurTag As Integer = 0 To Editor.Files(srcFileIndex).Cards(intCurrentCard).Tags.Length - 1
                            If Editor.Files(srcFileIndex).Cards(intCurrentCard).Tags(intCurTag) Is Nothing Then Continue For
                            If Editor.Files(srcFileIndex).Cards(intCurrentCard).Tags(intCurTag).Contains(strKeyword) Then Search_Results_Add(intCurFile, intCurrentCard, ResultIndexEditorElements.TAG)
                        Next
                    End If
                Next
            End If
        Next
        ' Sorts by column 1, the zero-padded card number, so the hits appear in card order.
        lvResults_Sort(1)
        tslblStatus.Text = lvResults.Items.Count & Strings.Space(1) & My.Resources.MessageStrings.frmSearchDocuments_MatchesFound '" match(es) found."
        tsProgBar.Visible = False
        btnJumpTo.Enabled = lvResults.Items.Count > 0
        srcRichTextBox.Dispose()
    End Sub

    ''' <summary>
    ''' Empties the result list and leaves Results with one unused slot, which the first
    ''' Search_Results_Add then takes as index 0.
    ''' </summary>
    Sub Search_Results_Clear()
        lvResults.Items.Clear()
        ReDim Results(0)
    End Sub
    ''' <summary>
    ''' Adds a row showing file name, one-based card number, card title and element label, and
    ''' records the hit in Results. The row's Tag holds the Results index, so sorting the list never
    ''' breaks the link between a row and its hit.
    ''' </summary>
    Sub Search_Results_Add(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intElementID As Integer, Optional ByVal intItemIndex As Integer = -1, Optional ByVal strRefKey As String = "")
        Dim intNewSize As Integer 'new size of Results()
        Dim lviNewItem As ListViewItem 'create new listviewitem
        Dim strFileName As String = Editor.Files(intFileIndex).TargetFileName
        If strFileName = "" Then strFileName = My.Resources.MessageStrings.App_General_NoName  ' "No name"
        Dim strElement As String = ""
        Dim strCardTitle As String = Editor.Files(intFileIndex).Cards(intCardIndex).Title

        lviNewItem = lvResults.Items.Add(strFileName)
        ' Zero-based card index 4 is shown as "0005". The padding keeps text sorting in numeric
        ' order, for example 0002 before 0010.
        lviNewItem.SubItems.Add(Format(intCardIndex + 1, "0000"))
        lviNewItem.SubItems.Add(strCardTitle)

        'Display text in search results element column
        Select Case intElementID
            Case ResultIndexEditorElements.TEXTFRONT   '0
                strElement = "Text (front)"
            Case ResultIndexEditorElements.TEXTBACK    '1
                strElement = "Text (back)"
            Case ResultIndexEditorElements.CATEGORY    '2
                strElement = "Category"
            Case ResultIndexEditorElements.TAG         '3
                strElement = "Tag"
            Case ResultIndexEditorElements.TITLE       '4
                strElement = "Title"
            Case ResultIndexEditorElements.IMAGE_FRONT '5
                strElement = "Image files (front)"
            Case ResultIndexEditorElements.IMAGE_BACK  '6
                strElement = "Image files (back)"
            Case ResultIndexEditorElements.AUDIO_FRONT '7
                strElement = "Audio files (front)"
            Case ResultIndexEditorElements.AUDIO_BACK  '8
                strElement = "Audio files (back)"
            Case ResultIndexEditorElements.TABLE_FRONT '9
                strElement = "Tables (front)"
            Case ResultIndexEditorElements.TABLE_BACK  '10
                strElement = "Tables (back)"
            Case ResultIndexEditorElements.REFERENCE_FRONT '11
                strElement = "References (front)"
            Case ResultIndexEditorElements.REFERENCE_BACK '12
                strElement = "References (back)"
        End Select
        lviNewItem.SubItems.Add(strElement)
        intNewSize = Results.Length
        ' When the new row is the only one, the list was just cleared and Results is reset to slot
        ' 0. Otherwise the array grows by one. With three stored hits (Length 3), intNewSize is 3,
        ' the array grows to Length 4, and the hit goes in slot 3.
        If lvResults.Items.Count = 1 Then
            intNewSize = 0
            ReDim Results(intNewSize)
        Else
            ReDim Preserve Results(intNewSize)
        End If
        With Results(intNewSize)
            .FileIndex = intFileIndex
            .CardIndex = intCardIndex
            .ElementID = intElementID
            .ItemIndex = intItemIndex
            .SourceRefKey = strRefKey
        End With
        lviNewItem.Tag = intNewSize
    End Sub

    ''' <summary>
    ''' A search needs a keyword that is not blank after trimming and at least one ticked range. The
    ''' GoTo skips the range error as soon as one ticked range is found.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        If Trim(txtboxKeyword.Text) = "" Then
            MsgBox("You have to provide a keyword!", MsgBoxStyle.Critical)
            If txtboxKeyword.CanFocus = True Then txtboxKeyword.Focus()
            Exit Sub
        Else
            For intCurSearchOption As Integer = 0 To lvSearchRange.Items.Count - 1
                If lvSearchRange.Items(intCurSearchOption).Checked Then GoTo StartSearch
            Next
            MsgBox("You have to provide a search range!", MsgBoxStyle.Critical)
            Exit Sub
        End If
StartSearch:
        Search_Start()
    End Sub

    Private Sub lvResults_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvResults.ColumnClick
        lvResults_Sort(e.Column)
    End Sub
    ''' <summary>
    ''' Sorts the results ascending by the given column; it is also used after Load and after each
    ''' search.
    ''' </summary>
    Sub lvResults_Sort(ByVal intColIndex As Integer)
        lvResults.ListViewItemSorter = New ListViewItemComparer(intColIndex) 'Sort ascending
        lvResults.Sort()
    End Sub

    Private Sub lvResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.DoubleClick
        ' Val converts the row's Tag back to the Results index that was stored when the row was
        ' added.
        If lvResults.Items.Count > 0 Then Results_JumpToFoundPos(CInt(Val(lvResults.SelectedItems(0).Tag)))
    End Sub
    ''' <summary>
    ''' Opens the hit in frmMain. Text hits and classification hits (category and tag) only set a
    ''' tab in intTabToSelect. List-type hits set intListIndexToSelect to a tab, then select their
    ''' item in that tab's control. Title hits only open the front side.
    ''' </summary>
    Sub Results_JumpToFoundPos(ByVal intResultIndex As Integer)
        Dim intCurFile As Integer = Editor.CurFileIndex
        Dim intCurCard As Integer = Editor.Files(intCurFile).CardIndex
        Dim intCurSide As Integer = Editor.Files(intCurFile).CardSide
        Dim intTabToSelect As Integer = -1
        Dim intListIndexToSelect As Integer = -1
        ' The card currently shown is saved before the view switches to the hit.
        frmMain.Editor_SaveCardSide(intCurCard, intCurSide)

        With Results(intResultIndex)
            intCurFile = .FileIndex
            intCurCard = .CardIndex
            Select Case .ElementID
                Case ResultIndexEditorElements.TEXTFRONT '0
                    intCurSide = CardSideEnum.Front : intTabToSelect = CardPropertiesTabIndex.TEXT
                Case ResultIndexEditorElements.TEXTBACK  '1
                    intCurSide = CardSideEnum.Back : intTabToSelect = CardPropertiesTabIndex.TEXT
                Case ResultIndexEditorElements.CATEGORY  '2
                    intCurSide = CardSideEnum.Front : intTabToSelect = CardPropertiesTabIndex.CLASSIFICATION
                Case ResultIndexEditorElements.TAG       '3
                    intCurSide = CardSideEnum.Front : intTabToSelect = CardPropertiesTabIndex.CLASSIFICATION
                Case ResultIndexEditorElements.TITLE     '4
                    intCurSide = CardSideEnum.Front
                Case ResultIndexEditorElements.IMAGE_FRONT '5
                    intCurSide = CardSideEnum.Front : intListIndexToSelect = CardPropertiesTabIndex.IMAGES
                Case ResultIndexEditorElements.IMAGE_BACK  '6
                    intCurSide = CardSideEnum.Back : intListIndexToSelect = CardPropertiesTabIndex.IMAGES
                Case ResultIndexEditorElements.AUDIO_FRONT '7
                    intCurSide = CardSideEnum.Front : intListIndexToSelect = CardPropertiesTabIndex.AUDIO
                Case ResultIndexEditorElements.AUDIO_BACK  '8
                    intCurSide = CardSideEnum.Back : intListIndexToSelect = CardPropertiesTabIndex.AUDIO
                Case ResultIndexEditorElements.TABLE_FRONT '9
                    intCurSide = CardSideEnum.Front : intListIndexToSelect = CardPropertiesTabIndex.TABLES
                Case ResultIndexEditorElements.TABLE_BACK  '10
                    intCurSide = CardSideEnum.Back : intListIndexToSelect = CardPropertiesTabIndex.TABLES
                Case ResultIndexEditorElements.REFERENCE_FRONT '11
                    intCurSide = CardSideEnum.Front : intListIndexToSelect = CardPropertiesTabIndex.ACTIVE_REFERENCES
                Case ResultIndexEditorElements.REFERENCE_BACK '12
                    intCurSide = CardSideEnum.Back : intListIndexToSelect = CardPropertiesTabIndex.ACTIVE_REFERENCES
            End Select
            ' The current file switches to the hit's file before the card is viewed, since
            ' intCurCard and intCurSide refer to a card in that file.
            Editor.CurFileIndex = Results(intResultIndex).FileIndex
            frmMain.Editor_ViewCard(intCurCard, intCurSide)
            If intListIndexToSelect <> -1 Then
                ' The tab is shown before its list control is told which item to select. The Case
                ' values below are the numbers of the ResultIndexEditorElements entries noted
                ' above.
                frmMain.tbcCardTabs.SelectedIndex = intListIndexToSelect
                Select Case .ElementID
                    Case 5, 6 'image files
                        ' For image hits, the thumbnail at ItemIndex is passed to frmMain's click
                        ' handler to select it.
                        frmMain.Thumbnail_Click(Nothing, Nothing, Results(intResultIndex).ItemIndex)
                    Case 7, 8 'Audio files
                        frmMain.lvAudioFiles.Items(Results(intResultIndex).ItemIndex).Selected = True
                    Case 9, 10 'Tables
                        frmMain.lvTables.Items(Results(intResultIndex).ItemIndex).Selected = True
                    Case 11, 12 'Sources/References
                        ' Reference hits are found again by the display name saved during the
                        ' search, not by their position in the list.
                        frmMain.Editor_LVSources_SelectItemFromRefKey(Results(intResultIndex).SourceRefKey)
                End Select
            End If
            ' Text hits open the text tab; category and tag hits only open the classification tab,
            ' because there is no item to select.
            If intTabToSelect <> -1 Then 'tab to select
                frmMain.tbcCardTabs.SelectTab(intTabToSelect)
            End If
        End With
    End Sub
    Private Sub lvResults_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.ItemActivate
        ' The jump button is enabled whenever the list has at least one row.
        btnJumpTo.Enabled = lvResults.Items.Count > 0
    End Sub
    Private Sub btnJumpTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJumpTo.Click
        ' Jumps to the first selected row only; with no row selected, nothing happens.
        If lvResults.SelectedItems.Count > 0 Then Results_JumpToFoundPos(CInt(Val(lvResults.SelectedItems(0).Tag)))
    End Sub
    Private Sub lvResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.SelectedIndexChanged
    End Sub
#End Region

#Region "Screen Keyboard"
    Private Sub txtboxKeyword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtboxKeyword.KeyDown
        ' Pressing Enter in the keyword box runs the same checks and search as the Start button.
        If e.KeyCode = Keys.Enter Then
            cmdStart_Click(sender, e)
        End If
    End Sub
    Private Sub txtboxKeyword_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtboxKeyword.Enter
        ' Sends screen keyboard input to the keyword box whenever it gains focus.
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmSearchtxtboxKeyword
    End Sub
    Private Sub btnScreenKeyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScreenKeyboard.Click
        ' Opens the screen keyboard only if it is hidden; clicking again while it is shown does
        ' nothing.
        If frmScreenKeyboard.Visible = False Then frmScreenKeyboard.Show()
    End Sub
#End Region

End Class
