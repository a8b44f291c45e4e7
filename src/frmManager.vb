''' <summary>
''' Shows two card files side by side, copies checked cards from the upper (source) list into the
''' lower (target) file, and deletes checked cards from the source file. The data lives in the
''' shared Editor.Files array. Both combos list the files in Editor.Files order, so a combo row
''' doubles as a file index held in intSourceFileIndex or intTargetFileIndex. Loading fills the
''' combos first and then the lists; a combo change stores the new index and redraws that side
''' through Lists_Refresh and List_Refresh. Copy and delete turn the number text of checked rows
''' back into card indices, change Editor.Files through frmMain routines, then refresh the affected
''' list, while bolLoadingList keeps category filter events from firing during a rebuild.
''' </summary>
Public Class frmManager
    ''' <summary>
    ''' Index into Editor.Files of the file shown in the upper list; it also equals the selected row
    ''' of tscmbSourceFiles, because both combos list the files in Editor.Files order.
    ''' </summary>
    Public intSourceFileIndex As Integer
    ''' <summary>
    ''' Index of the file shown in the lower list, or -1 while no target has been chosen, in which
    ''' case that list is left empty and copying is refused.
    ''' </summary>
    Public intTargetFileIndex As Integer
    ''' <summary>
    ''' Starts True so filter events raised while the form is built are ignored; List_Refresh sets
    ''' it True on entry and False on each exit, and the category filter handler acts only while it
    ''' is False.
    ''' </summary>
    Public bolLoadingList As Boolean = True

    Private Sub frmManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos must be filled before the lists, because List_Refresh selects the combo entry
        ' at the stored index and that entry has to exist; 2 refreshes both lists.
        Variables_Load()
        Lists_Refresh(2)

    End Sub


    ''' <summary>
    ''' Rebuilds both file combos from Editor.Files and resets the indices: the source side starts
    ''' on the editor's current file and the target side on none.
    ''' </summary>
    Public Sub Variables_Load()

        Dim intCounter As Integer


        'Set indices
        intSourceFileIndex = Editor.CurFileIndex
        intTargetFileIndex = -1

        'Create filelists
        With tscmbSourceFiles
            'Clear filelists
            .Items.Clear()

            'Add existing files
            For intCounter = 0 To Editor.Files.Length - 1
                ' Files without a target name still get an entry, with the placeholder text, so
                ' the combo rows stay aligned one to one with Editor.Files.
                If Editor.Files(intCounter).TargetFileName = "" Then
                    .Items.Add(My.Resources.MessageStrings.App_General_NoName)
                Else
                    .Items.Add(Editor.Files(intCounter).TargetFileName)
                End If
            Next intCounter
        End With

        ' The target combo gets the same entries in the same order, so a row number means the same
        ' file in both combos.
        With Me.tscmbTargetFiles
            'Clear filelists
            .Items.Clear()

            'Add existing files
            For intCounter = 0 To Editor.Files.Length - 1
                If Editor.Files(intCounter).TargetFileName = "" Then
                    .Items.Add(My.Resources.MessageStrings.App_General_NoName)
                Else
                    .Items.Add(Editor.Files(intCounter).TargetFileName)
                End If
            Next intCounter
        End With
    End Sub

    ''' <summary>
    ''' 0 refreshes the source list, 1 the target list and 2 both, source first; any other value
    ''' does nothing. No category filter is passed, so the source list comes out unfiltered.
    ''' </summary>
    Public Sub Lists_Refresh(ByVal WhichList As Integer)

        'Refresh cards list
        Select Case WhichList
            Case 0
                List_Refresh(0)
            Case 1
                List_Refresh(1)
            Case 2
                List_Refresh(0)
                List_Refresh(1)
        End Select

    End Sub


    ''' <summary>
    ''' Fills the source list (0) or the target list (1) with one row per card of the file stored
    ''' for that side; callers pass only 0 or 1. A non-empty strCatFilter limits the source list to
    ''' cards whose trimmed category matches it without regard to case, and is ignored for the
    ''' target list.
    ''' </summary>
    Public Sub List_Refresh(ByVal intWhichList As Integer, Optional ByVal strCatFilter As String = "")

        Dim intFileIndex As Integer
        Dim litmCardItem As ListViewItem
        Dim Combo As ToolStripComboBox
        Dim ListView As ListView
        Dim intCounter As Integer

        Dim strCardTitle As String = ""
        Dim strCardTags As String = ""

        Status_Set(True, "Lade Liste...")
        ' Set before any combo is changed, so tscmbCatFilter events raised by this refresh do not
        ' start a nested refresh.
        Me.bolLoadingList = True

        'Get current card
        Select Case intWhichList
            ' Each case picks the list view, its combo and its stored file index, so the code
            ' below serves both sides.
            Case 0
                ListView = lvCardsSource
                Combo = tscmbSourceFiles
                intFileIndex = intSourceFileIndex

            Case 1
                ListView = lvCardsTarget
                Combo = tscmbTargetFiles
                intFileIndex = intTargetFileIndex
        End Select

        'Check if cards list is empty
        If intFileIndex = -1 Then
            ' No file chosen for this side: the list is emptied and the combo shows nothing; the
            ' flag and the status are reset here because this path leaves early.
            ListView.Items.Clear()
            Combo.SelectedIndex = -1
            Me.bolLoadingList = False
            Status_Set(False, "")
            Exit Sub
        End If


        'Set combobox properly
        If Not Combo.SelectedIndex = intFileIndex Then Combo.SelectedIndex = intFileIndex

        'Fill list
        With ListView
            ' Setting SelectedIndex above fires the combo's SelectedIndexChanged handler, but the
            ' stored index already matches, so that handler does not refresh a second time.
            .Items.Clear()
            For intCounter = 0 To Editor.Files(intFileIndex).Cards.Length - 1

                ' Example: a filter of " Verbs" keeps a card with category "verbs " because both
                ' sides are trimmed and lowercased; with intWhichList = 1 every card passes.
                If strCatFilter = "" Or _
                    LCase(Trim(strCatFilter)) = LCase(Trim(Editor.Files(intFileIndex).Cards(intCounter).Category)) Or _
                    intWhichList = 1 Then

                    strCardTitle = Editor.Files(intFileIndex).Cards(intCounter).Title

                    ' The first column holds the 1-based card position padded to four digits, e.g.
                    ' card index 4 shows as "0005"; copy and delete turn it back into an index
                    ' with Val(...) - 1, so this text must stay a plain number, and it still names
                    ' the right card after the rows are sorted.
                    litmCardItem = .Items.Add(Format((intCounter + 1), "0000"))
                    litmCardItem.SubItems.Add(strCardTitle)
                    litmCardItem.SubItems.Add(Editor.Files(intFileIndex).Cards(intCounter).Category)

                    ' Cards without tags get an empty cell instead of passing Nothing to Join.
                    If Editor.Files(intFileIndex).Cards(intCounter).Tags Is Nothing Then
                        strCardTags = ""
                    Else
                        strCardTags = Join(Editor.Files(intFileIndex).Cards(intCounter).Tags, ", ")
                    End If

                    litmCardItem.SubItems.Add(strCardTags)
                End If
            Next intCounter

            ' The category combo is rebuilt only on an unfiltered source refresh, so applying a
            ' filter keeps the combo's entries and the chosen one in place.
            If intWhichList = 0 And strCatFilter = "" Then
                'Generate categories list
                Me.tscmbCatFilter.Items.Clear()
                Me.tscmbCatFilter.Items.Add(My.Resources.MessageStrings.App_General_NoCategory)
                ' Entries start at Categories(1); position 0 is not listed, and the placeholder
                ' added above stands for showing all cards.
                For intCounter = 1 To Editor.Files(intFileIndex).Categories.Length - 1
                    Me.tscmbCatFilter.Items.Add(Editor.Files(intFileIndex).Categories(intCounter))
                Next intCounter
                ' Setting the placeholder text fires the filter events, which are ignored because
                ' bolLoadingList is still True.
                Me.tscmbCatFilter.Text = My.Resources.MessageStrings.App_General_NoCategory
            End If

        End With

        Me.bolLoadingList = False
        Status_Set(False, "")
    End Sub

    Private Sub tscmbSourceFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbSourceFiles.SelectedIndexChanged
        ' Skips the reload when List_Refresh itself set SelectedIndex to the index already stored,
        ' so only a real choice by the user reloads the source list.
        If tscmbSourceFiles.SelectedIndex <> intSourceFileIndex Then
            intSourceFileIndex = Me.tscmbSourceFiles.SelectedIndex
            Lists_Refresh(0)
        End If
    End Sub

    Private Sub tscmbTargetFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbTargetFiles.SelectedIndexChanged
        ' Same guard as for the source combo; the file chosen here becomes the copy destination.
        If Me.tscmbTargetFiles.SelectedIndex <> intTargetFileIndex Then
            intTargetFileIndex = Me.tscmbTargetFiles.SelectedIndex
            Lists_Refresh(1)
        End If
    End Sub

    ''' <summary>
    ''' Shows or clears the wait cursor and sets the status text; Lock True is passed before long
    ''' work and False when it ends.
    ''' </summary>
    Public Sub Status_Set(ByVal Lock As Boolean, ByVal txtStatusText As String)

        If Lock Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If
        Me.tsStatusLabel.Text = txtStatusText

        ' Forces the status strip to repaint at once, since the calling loops run on the UI thread
        ' and the new text would otherwise appear only after they finish.
        Me.StatusStrip.Refresh()
    End Sub


    ''' <summary>
    ''' Both list views share this handler; the sender decides which one is sorted by the clicked
    ''' column, with the source list as the fallback.
    ''' </summary>
    Private Sub lvList_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvCardsSource.ColumnClick, lvCardsTarget.ColumnClick
        'Sort list by clicked column
        Dim ListView As ListView

        ListView = Me.lvCardsSource

        If sender Is Me.lvCardsSource Then
            ListView = Me.lvCardsSource
        ElseIf sender Is Me.lvCardsTarget Then
            ListView = Me.lvCardsTarget
        End If

        ' A new comparer is set on every click, so each click sorts by the column just clicked.
        ListView.ListViewItemSorter = New ListViewItemComparer(e.Column)
        ListView.Sort()

    End Sub


    ''' <summary>
    ''' Copies the checked source rows to the end of the target file, but first refuses when both
    ''' sides name the same file or when no target is chosen.
    ''' </summary>
    Private Sub tsbtnCopyDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnCopyDown.Click
        'Copy selected cards to target file
        Dim intCounter2 As Integer = -1
        Dim intSelectedCards() As Integer

        'Do sanity checks
        If Me.intSourceFileIndex = Me.intTargetFileIndex Then
            MsgBox(My.Resources.MessageStrings.frmManager_SourceAndDestinationIdentical_Error, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Kopiervorgang abgebrochen")
            Exit Sub
        End If
        If intTargetFileIndex = -1 Then
            MsgBox(My.Resources.MessageStrings.frmManager_PleaseChooseATargetFile, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        'Get selected items
        For intCounter = 0 To lvCardsSource.Items.Count - 1
            ' Checked rows are read in display order, so after a column sort the cards are
            ' appended in that order.
            If lvCardsSource.Items(intCounter).Checked Then
                intCounter2 += 1
                ReDim Preserve intSelectedCards(intCounter2)
                ' Row text "0012" gives card index 11, whatever position the row has in a sorted
                ' list.
                intSelectedCards(intCounter2) = Val(lvCardsSource.Items(intCounter).Text) - 1
            End If
        Next intCounter

        ' The array is allocated only when a row is checked, so Nothing here means no selection;
        ' the target list is refreshed afterwards either way.
        If intSelectedCards Is Nothing Then
            MsgBox(My.Resources.MessageStrings.frmManager_NoItemsSelected, MsgBoxStyle.Critical)
        Else
            Cards_Copy(intSourceFileIndex, intTargetFileIndex, intSelectedCards)
        End If

        'Refresh target list
        Lists_Refresh(1)

    End Sub


    ''' <summary>
    ''' Appends a copy of each card named in Indices from the source file to the end of the target
    ''' file, in the order given. Each copy takes a new number from the target's
    ''' TempFilePrefixCount, and its body, image and audio files are copied under that number into
    ''' the target's FileBasePath; tags, references and the category are also registered with the
    ''' target file. Indices must be non-empty and hold valid positions in the source file's Cards.
    ''' </summary>
    Public Sub Cards_Copy(ByVal SourceFileIndex As Integer, ByVal TargetFileIndex As Integer, ByVal Indices() As Integer)
        Dim intCounter As Integer
        Dim intCounter2 As Integer
        Dim intCounter3 As Integer
        Dim intCounter4 As Integer

        Dim intStartArrayElement As Integer              'Start of new elements
        Dim intEndArrayElement As Integer                'End of new elements

        Dim strSourceTempFile As String
        Dim strDestinTempFile As String


        Dim strTagBody As String
        Dim intImageCount As Integer
        Dim intTableCount As Integer
        Dim intAudioCount As Integer

        Dim bolCategoryExists As Boolean

        'Prepare
        intStartArrayElement = Editor.Files(TargetFileIndex).Cards.Length     'Index of first element in array that needs to be filled
        Status_Set(True, "Copying cards...")
        ' Example: a target with 10 cards receiving 3 copies gives start 10 and end 12, and the
        ' card named by Indices(k) lands at position 10 + k.
        intEndArrayElement = intStartArrayElement + Indices.Length - 1
        ' One progress step per copied card, so Maximum is the number of indices.
        With tsProgBar
            .Value = 0
            .Maximum = Indices.Length
            .Visible = True
        End With


        'Make changes to file
        frmMain.Editor_CardFile_ChangesMade(TargetFileIndex)

        'Increase Array size to new value
        ReDim Preserve Editor.Files(intTargetFileIndex).Cards(intEndArrayElement)

        'Fill array with new values
        For intCounter = intStartArrayElement To Editor.Files(TargetFileIndex).Cards.Length - 1

            ' intCounter - intStartArrayElement is the position in Indices, so each pass reads one
            ' source card and fills the next new slot.
            tsProgBar.Value = tsProgBar.Value + 1

            'Give card unique number
            With Editor.Files(intTargetFileIndex)
                ' Each copy takes the next counter value, so the file names built below do not
                ' reuse a number this counter has already handed out for the file.
                .TempFilePrefixCount += 1
                .Cards(intCounter).TempFilePrefix = .TempFilePrefixCount


                'Copy data into card
                .Cards(intCounter).Category = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).Category
                ' Plain fields are copied unchanged, so the copy keeps the source card's folder
                ' number and dropping date.
                .Cards(intCounter).FirstItemToShowBack = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FirstItemToShowBack
                .Cards(intCounter).FirstItemToShowFront = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FirstItemToShowFront
                .Cards(intCounter).FolderNo = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FolderNo
                .Cards(intCounter).Tags = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).Tags
                .Cards(intCounter).Title = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).Title
                .Cards(intCounter).FolderDroppingDate = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FolderDroppingDate

                'Tags
                strTagBody = ""
                ' Every tag of the copied card goes through Editor_TagsFileList_AddItem so that
                ' the target file's tag list includes it.
                If .Cards(intCounter).Tags IsNot Nothing Then
                    For intCounter2 = 0 To .Cards(intCounter).Tags.Length - 1
                        strTagBody = (.Cards(intCounter).Tags(intCounter2))

                        'Add Tag to file's list of tags
                        frmMain.Editor_TagsFileList_AddItem(TargetFileIndex, strTagBody)

                    Next intCounter2
                End If

                'BodyFront
                strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BodyFrontRTFFile
                ' The name is built from the new prefix in hex, e.g. prefix 26 gives
                ' "1A_bodyfront.rtf" under the target's FileBasePath; the back body below uses
                ' "_bodyback.rtf".
                strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_bodyfront.rtf"
                ' A missing body is copied as an empty one, as a new card has. The destination
                ' is named by the new prefix, so a file already there is overwritten.
                If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                    My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                Else
                    IO.File.WriteAllBytes(strDestinTempFile, New Byte() {})
                End If

                ' The new card points to its own file in the target's folder rather than to the
                ' source card's file.
                .Cards(intCounter).BodyFrontRTFFile = strDestinTempFile

                'BodyBack
                strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BodyBackRTFFile
                strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_bodyback.rtf"
                If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                    My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                Else
                    IO.File.WriteAllBytes(strDestinTempFile, New Byte() {})
                End If

                .Cards(intCounter).BodyBackRTFFile = strDestinTempFile


                'Front Image
                intImageCount = 0
                ' The count is 0 when the list is Nothing, empty, or has no file name in its first
                ' entry; otherwise every entry is copied, later ones with empty names included.
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList Is Nothing Then
                    intImageCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList.Length = 0 Then
                    intImageCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList(0).File = "" Then
                    intImageCount = 0
                Else
                    intImageCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList.Length
                End If
                ' An empty list stays Nothing (ReDim to -1 would give a zero-length array, which the
                ' readers index at 0).
                If intImageCount > 0 Then ReDim .Cards(intCounter).FrontImageList(intImageCount - 1)

                ' Each image is copied to "<hex prefix>_imagefront_<n>" with n its position, e.g.
                ' "1A_imagefront_0"; when the source file is missing, nothing is copied but the
                ' entry still gets the new path and the name.
                For intCounter2 = 0 To intImageCount - 1
                    strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList(intCounter2).File
                    strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_imagefront_" & intCounter2.ToString
                    If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                        My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                    End If

                    .Cards(intCounter).FrontImageList(intCounter2).File = strDestinTempFile
                    .Cards(intCounter).FrontImageList(intCounter2).Name = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontImageList(intCounter2).Name
                Next intCounter2

                'Back Image
                intImageCount = 0
                ' Back images follow the same counting rule and are stored as "_imageback_<n>".
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList Is Nothing Then
                    intImageCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList.Length = 0 Then
                    intImageCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList(0).File = "" Then
                    intImageCount = 0
                Else
                    intImageCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList.Length
                End If
                If intImageCount > 0 Then ReDim .Cards(intCounter).BackImageList(intImageCount - 1)

                For intCounter2 = 0 To intImageCount - 1
                    strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList(intCounter2).File
                    strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_imageback_" & intCounter2.ToString
                    If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                        My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                    End If

                    .Cards(intCounter).BackImageList(intCounter2).File = strDestinTempFile
                    .Cards(intCounter).BackImageList(intCounter2).Name = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackImageList(intCounter2).Name

                Next intCounter2


                'Front Audio
                intAudioCount = 0
                ' Audio uses the same counting rule and the "_audiofront_<n>" naming, and also
                ' carries over each entry's AudioType and Comment.
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList Is Nothing Then
                    intAudioCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList.Length = 0 Then
                    intAudioCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList(0).File = "" Then
                    intAudioCount = 0
                Else
                    intAudioCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList.Length
                End If
                If intAudioCount > 0 Then ReDim .Cards(intCounter).FrontAudioList(intAudioCount - 1)

                For intCounter2 = 0 To intAudioCount - 1
                    strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList(intCounter2).File
                    strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_audiofront_" & intCounter2.ToString
                    If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                        My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                    End If

                    .Cards(intCounter).FrontAudioList(intCounter2).File = strDestinTempFile
                    .Cards(intCounter).FrontAudioList(intCounter2).Name = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList(intCounter2).Name
                    .Cards(intCounter).FrontAudioList(intCounter2).AudioType = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList(intCounter2).AudioType
                    .Cards(intCounter).FrontAudioList(intCounter2).Comment = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontAudioList(intCounter2).Comment
                Next intCounter2

                'Front Tables
                intTableCount = 0
                ' Tables are counted by the Name of their first entry instead of a file name, and
                ' each entry is copied by assignment without touching any file on disk.
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontTableList Is Nothing Then
                    intTableCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontTableList.Length = 0 Then
                    intTableCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontTableList(0).Name = "" Then
                    intTableCount = 0
                Else
                    intTableCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontTableList.Length
                End If
                If intTableCount > 0 Then ReDim .Cards(intCounter).FrontTableList(intTableCount - 1)

                For intCounter2 = 0 To intTableCount - 1
                    .Cards(intCounter).FrontTableList(intCounter2) = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).FrontTableList(intCounter2)
                Next intCounter2



                'Back Audio
                intAudioCount = 0
                ' Back audio and back tables repeat the front rules, with audio files named
                ' "_audioback_<n>".
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList Is Nothing Then
                    intAudioCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList.Length = 0 Then
                    intAudioCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList(0).File = "" Then
                    intAudioCount = 0
                Else
                    intAudioCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList.Length
                End If
                If intAudioCount > 0 Then ReDim .Cards(intCounter).BackAudioList(intAudioCount - 1)

                For intCounter2 = 0 To intAudioCount - 1
                    strSourceTempFile = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList(intCounter2).File
                    strDestinTempFile = Editor.Files(intTargetFileIndex).FileBasePath & Hex(Editor.Files(intTargetFileIndex).Cards(intCounter).TempFilePrefix).ToString & "_audioback_" & intCounter2.ToString
                    If My.Computer.FileSystem.FileExists(strSourceTempFile) Then
                        My.Computer.FileSystem.CopyFile(strSourceTempFile, strDestinTempFile, True)
                    End If

                    .Cards(intCounter).BackAudioList(intCounter2).File = strDestinTempFile
                    .Cards(intCounter).BackAudioList(intCounter2).Name = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList(intCounter2).Name
                    .Cards(intCounter).BackAudioList(intCounter2).AudioType = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList(intCounter2).AudioType
                    .Cards(intCounter).BackAudioList(intCounter2).Comment = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackAudioList(intCounter2).Comment
                Next intCounter2

                'Back Tables
                intTableCount = 0
                If Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackTableList Is Nothing Then
                    intTableCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackTableList.Length = 0 Then
                    intTableCount = 0
                ElseIf Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackTableList(0).Name = "" Then
                    intTableCount = 0
                Else
                    intTableCount = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackTableList.Length
                End If
                If intTableCount > 0 Then ReDim .Cards(intCounter).BackTableList(intTableCount - 1)

                For intCounter2 = 0 To intTableCount - 1
                    .Cards(intCounter).BackTableList(intCounter2) = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).BackTableList(intCounter2)
                Next intCounter2

                'References
                'Front
                .Cards(intCounter).ReferencesFront = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).ReferencesFront

                ' The empty branches skip registration when the list is Nothing, empty or starts
                ' with an empty string; otherwise each reference of the new card is passed to
                ' Editor_FileReferences_Add for the target file.
                If .Cards(intCounter).ReferencesFront Is Nothing Then
                ElseIf .Cards(intCounter).ReferencesFront.Length = 0 Then
                ElseIf .Cards(intCounter).ReferencesFront(0) = "" Then
                Else
                    For intCounter2 = 0 To .Cards(intCounter).ReferencesFront.Length - 1
                        frmMain.Editor_FileReferences_Add(intTargetFileIndex, Editor.Files(intTargetFileIndex).Cards(intCounter).ReferencesFront(intCounter2))
                    Next intCounter2
                End If


                'Back
                .Cards(intCounter).ReferencesBack = Editor.Files(intSourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).ReferencesBack

                If .Cards(intCounter).ReferencesBack Is Nothing Then
                ElseIf .Cards(intCounter).ReferencesBack.Length = 0 Then
                ElseIf .Cards(intCounter).ReferencesBack(0) = "" Then
                Else
                    For intCounter2 = 0 To .Cards(intCounter).ReferencesBack.Length - 1
                        frmMain.Editor_FileReferences_Add(intTargetFileIndex, Editor.Files(intTargetFileIndex).Cards(intCounter).ReferencesBack(intCounter2))
                    Next intCounter2
                End If

                'Add category to target file
                bolCategoryExists = True
                ' bolCategoryExists stays True only when no category of the target matches the
                ' card's category after trimming and lowercasing, and True then means the category
                ' gets appended.
                For intCounter3 = 0 To Editor.Files(intTargetFileIndex).Categories.Length - 1
                    If Trim(LCase(Editor.Files(intTargetFileIndex).Categories(intCounter3))) = Trim(LCase(Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).Category)) Then
                        bolCategoryExists = False
                        Exit For
                    End If
                Next intCounter3


                ' Example: with "Verbs" already in the target, a card in " verbs" finds a match
                ' and adds nothing; a card in "Nouns" grows Categories by one slot that holds
                ' "Nouns" as spelled on the card.
                If bolCategoryExists Then
                    intCounter4 = Editor.Files(intTargetFileIndex).Categories.Length
                    ReDim Preserve Editor.Files(intTargetFileIndex).Categories(intCounter4)
                    Editor.Files(intTargetFileIndex).Categories(intCounter4) = Editor.Files(SourceFileIndex).Cards(Indices(intCounter - intStartArrayElement)).Category
                End If

            End With

        Next intCounter
        ' Called once for the target file, after every new card and its FolderNo are in place.
        frmMain.Study_Folders_Rebuild(TargetFileIndex)


        'Done
        Status_Set(False, "")
        tsProgBar.Visible = False

    End Sub


    Private Sub tsbtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSelectAll.Click

        List_SelectAll()

    End Sub

    ''' <summary>
    ''' Checks every row of the source list only; the target list is left alone, and both copy and
    ''' delete read only the source list.
    ''' </summary>
    Public Sub List_SelectAll()
        For intCounter = 0 To lvCardsSource.Items.Count - 1
            lvCardsSource.Items(intCounter).Checked = True
        Next intCounter
    End Sub


    Public Sub List_DeselectAll()
        For intCounter = 0 To lvCardsSource.Items.Count - 1
            lvCardsSource.Items(intCounter).Checked = False
        Next intCounter

    End Sub


    Private Sub tsbtnSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSelectNone.Click

        List_DeselectAll()

    End Sub

    Private Sub tscmbSourceFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbSourceFiles.Click

    End Sub

    Private Sub tscmbCatFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbCatFilter.Click

    End Sub

    Private Sub tscmbCatFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbCatFilter.SelectedIndexChanged

        ' Ignored while a list is being rebuilt, so combo changes made by List_Refresh do not
        ' trigger a second refresh.
        If Me.bolLoadingList = False Then
            CategoryFilter_Apply()
        End If


    End Sub

    Public Sub CategoryFilter_Apply()
        ' The placeholder entry means no filter, so the whole source file is listed; any other
        ' text is passed as the category to match.
        If Me.tscmbCatFilter.Text = My.Resources.MessageStrings.App_General_NoCategory Then
            List_Refresh(0)
        Else
            List_Refresh(0, Me.tscmbCatFilter.Text)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub tsbtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDelete.Click
        Cards_DeleteSelected()
    End Sub


    ''' <summary>
    ''' Deletes the checked cards of the source file after the user confirms, and refuses when every
    ''' card is checked; cards are removed one at a time through frmMain.Editor_CardDelete and the
    ''' source list is refreshed afterwards.
    ''' </summary>
    Public Sub Cards_DeleteSelected()
        Dim intFileIndex As Integer
        Dim intSelectedCards() As Integer
        Dim ArrayLength As Integer
        Dim intMax As Integer
        Dim intCounter As Integer

        ' The file is taken from the source combo's row, which matches the stored source index
        ' because both combos list files in Editor.Files order.
        intFileIndex = tscmbSourceFiles.SelectedIndex

        'Get selected items
        For intCounter = 0 To lvCardsSource.Items.Count - 1
            If lvCardsSource.Items(intCounter).Checked Then
                ' The array grows by one slot per checked row; it stays Nothing when no row is
                ' checked, and the method then leaves without a message.
                If intSelectedCards Is Nothing Then
                    ReDim intSelectedCards(0)
                    ArrayLength = 0
                Else
                    ArrayLength = intSelectedCards.Length
                    ReDim Preserve intSelectedCards(ArrayLength)
                End If
                intSelectedCards(ArrayLength) = Val(lvCardsSource.Items(intCounter).Text) - 1
            End If
        Next intCounter

        If intSelectedCards Is Nothing Then
            Exit Sub
        End If
        ' Rows may be sorted; deleting from the highest position down keeps the lower ones valid.
        Array.Sort(intSelectedCards)

        'Sanity check for deletion of all cards in file
        If intSelectedCards.Length = Editor.Files(intFileIndex).Cards.Length Then
            ' A file has to keep at least one card, so checking every row is refused; with 10
            ' cards and 10 checked rows nothing is deleted.
            MsgBox(My.Resources.MessageStrings.frmManager_CannotDeleteAllCards, MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Confirm with user
        If MsgBox(My.Resources.MessageStrings.frmManager_DeleteCardsRequest, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel + MsgBoxStyle.SystemModal, "Löschen bestätigen") = MsgBoxResult.Ok Then

            ' One progress step per card to delete.
            intMax = intSelectedCards.Length - 1

            With tsProgBar
                .Maximum = intMax + 1
                .Value = 0
                .Visible = True
            End With

            Status_Set(True, My.Resources.MessageStrings.frmManager_DeletingCards)

            ' Example: checked cards 7, 2 and 5 are sorted to 2, 5, 7 and deleted as 7, then 5,
            ' then 2.
            For intCounter = intSelectedCards.Length - 1 To 0 Step -1
                tsProgBar.Value = tsProgBar.Value + 1
                ' Repaints the strip on each step so the progress bar moves while the loop holds
                ' the UI thread.
                StatusStrip.Refresh()

                frmMain.Editor_CardDelete(intFileIndex, intSelectedCards(intCounter), True, True)
            Next intCounter

            tsProgBar.Visible = False
            Status_Set(False, "")


            'Refresh cards list
            Lists_Refresh(0)

        End If

    End Sub

End Class
