Partial Public Class frmMain

#Region "View and save a card"

    ''' <summary>
    ''' Shows a side of a card of the current file. In study mode title and text are read-only and
    ''' the side opens on its first item to show.
    ''' </summary>
    Public Sub Editor_ViewCard(ByVal intCardIndex As Integer, ByVal intCardSide As Integer)

        ' The card is always taken from the file open in the current tab; only the card index and
        ' side come from the caller.
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim strTempFile As String
        Dim strRtf As String

        ' A file that is not initialized leaves the screen unchanged, with no message.
        If Not Editor.Files(intFileIndex).Initialized Then Exit Sub
        ' Indexes outside the card array are reported to the user as one-based, four-digit
        ' numbers; for example, index 4 shows as "0005".
        If intCardIndex < 0 Or intCardIndex > Editor.Files(intFileIndex).Cards.Length - 1 Then
            MsgBox(LocString.Error1017(AppInfo.LocalLang).Replace("%index", Format(intCardIndex + 1, "0000")), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' While this flag is set, change handlers such as dtpFolderDroppingDate_ValueChanged
        ' ignore the values this method puts into the controls. Without it, loading a card would
        ' count as an edit.
        Editor.IsLoadingCard = True
        ' The index and side are stored before anything is loaded, because later calls such as
        ' Editor_Picture_Remove read them to find the card on screen.
        Editor.Files(intFileIndex).CardIndex = intCardIndex
        Editor.Files(intFileIndex).CardSide = intCardSide

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            txtboxTitle.Text = .Title

            ' The body is kept compressed; a decompressed copy is read and deleted.
            Try
                ' Any side value other than Front selects the back body file.
                strTempFile = File_GetDecompressedFilePath(If(intCardSide = CardSideEnum.Front, .BodyFrontRTFFile, .BodyBackRTFFile))
                strRtf = My.Computer.FileSystem.ReadAllText(strTempFile)
                My.Computer.FileSystem.DeleteFile(strTempFile)
                ' An empty body clears the box instead of being assigned as RTF.
                If strRtf = "" Then rtfboxContent.Clear() Else rtfboxContent.Rtf = strRtf
            Catch ex As Exception
                ' A body that cannot be read is reported, and loading goes on with the title,
                ' pictures, tables and the rest.
                ErrorHandler(1006, Err.Number, Err.Description, True, LocString.Error1006(AppInfo.LocalLang))
            End Try
            ' Editor_SaveCardSide marks the file as changed only when Modified is set, so the flag
            ' is reset here to count only edits made after loading.
            rtfboxContent.Modified = False
            ' Undo takes back only the user's own edits, not the loading of the card.
            txtboxTitle.ClearUndo()
            rtfboxContent.ClearUndo()

            If intCardSide = CardSideEnum.Front Then
                lblCardInfo.Text = LocString.lblCardFront(AppInfo.LocalLang).Replace("%index", Format(intCardIndex + 1, "0000"))
                cmbShowFirstItem.SelectedIndex = .FirstItemToShowFront
                ' For the side now shown, no table item counts as last edited. The other side's
                ' value is left as it is.
                .LastEditedTableItemIndexFront = -1
            Else
                lblCardInfo.Text = LocString.lblCardBack(AppInfo.LocalLang).Replace("%index", Format(intCardIndex + 1, "0000"))
                cmbShowFirstItem.SelectedIndex = .FirstItemToShowBack
                .LastEditedTableItemIndexBack = -1
            End If
            ' FolderNo is used directly as the combo index; folder 1 is number 0, as the reset
            ' menu shows.
            cmbFolder.SelectedIndex = .FolderNo
            dtpFolderDroppingDate.Value = .FolderDroppingDate

            ' The category list is reloaded before the lookup, so FindStringExact searches the
            ' current categories. An empty category selects the no-category entry, and a name that
            ' is not found gives -1, which means no selection.
            Editor_Categories_LoadToList()
            cmbCategories.SelectedIndex = cmbCategories.FindStringExact(If(.Category = "", My.Resources.MessageStrings.App_General_NoCategory, .Category))
        End With

        ' Pictures open on the first one, and tables open on the first one only if the side has
        ' any.
        Editor_Tags_LoadToList(intCardIndex)
        Editor_ViewCard_LoadPictures(intFileIndex, intCardIndex, intCardSide, 0)
        Editor_ViewCard_LoadAudioToList(intFileIndex, intCardIndex, intCardSide)
        Editor_ViewCard_LoadTablesToList(intFileIndex, intCardIndex, intCardSide)
        If lvTables.Items.Count > 0 Then Editor_ViewCard_ShowTable(intFileIndex, intCardIndex, intCardSide, 0)
        Editor_ViewCard_LoadReferencesToList(intFileIndex, intCardIndex, intCardSide)

        ' Both text boxes become read-only in study mode and editable in any other mode.
        txtboxTitle.ReadOnly = AppInfo.Mode = AppModes.Study
        rtfboxContent.ReadOnly = AppInfo.Mode = AppModes.Study
        ' In study mode the combo index doubles as the tab index, so the side opens on its chosen
        ' first item.
        If AppInfo.Mode = AppModes.Study Then tbcCardTabs.SelectedIndex = cmbShowFirstItem.SelectedIndex
        ' These guards leave the card combo and the file tabs unchanged when they have fewer
        ' entries than the index.
        If intCardIndex < tscmbCards.Items.Count Then tscmbCards.SelectedIndex = intCardIndex
        If intFileIndex < tcFileTabs.TabPages.Count Then tcFileTabs.SelectedIndex = intFileIndex
        PanelCard.Visible = True
        gbTools.Visible = True
        lblFileLoad.Visible = False

        ' The flag is cleared before the toolbars and status are refreshed, so they react as they
        ' do to the user's own actions.
        Editor.IsLoadingCard = False
        Editor_FormatToolbars_Update()
        Editor_CutCopyPasteRefresh(False)
        If AppInfo.Mode = AppModes.Study Then Study_StatusRefresh() Else Editor_StatusRefresh()

    End Sub

    ''' <summary>
    ''' Writes the side on screen back into the card: body, category and first item to show. The
    ''' title is written as it is typed.
    ''' </summary>
    Public Sub Editor_SaveCardSide(ByVal intCardIndex As Integer, ByVal intCardSide As Integer)

        ' As in Editor_ViewCard, the file is the current one; only the card and side are passed
        ' in.
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim strTempFile As String

        If Not Editor.Files(intFileIndex).Initialized Then Exit Sub

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            ' The body is written to a temporary file first, because the compressed copy is made
            ' from a file path.
            strTempFile = My.Computer.FileSystem.GetTempFileName()
            ' The closing \par of the last paragraph is left out: Mono's reader turns it into one
            ' more line break each time the card is shown.
            My.Computer.FileSystem.WriteAllText(strTempFile, System.Text.RegularExpressions.Regex.Replace(rtfboxContent.Rtf, "\\par\s*}\s*$", "}"), False)
            ' The compressed copy replaces the body file of the chosen side; a side other than
            ' Front writes the back.
            File_GetCompressedFilePath(strTempFile, If(intCardSide = CardSideEnum.Front, .BodyFrontRTFFile, .BodyBackRTFFile))
            My.Computer.FileSystem.DeleteFile(strTempFile)

            ' The no-category placeholder is stored as an empty string, the reverse of the mapping
            ' in Editor_ViewCard.
            .Category = cmbCategories.Text
            If .Category = My.Resources.MessageStrings.App_General_NoCategory Then .Category = ""
            If intCardSide = CardSideEnum.Front Then .FirstItemToShowFront = cmbShowFirstItem.SelectedIndex Else .FirstItemToShowBack = cmbShowFirstItem.SelectedIndex
        End With

        ' Body, category and first item are always written back. The file is marked as changed
        ' only for body edits made since Editor_ViewCard reset Modified.
        If rtfboxContent.Modified Then
            Editor_CardFile_ChangesMade(intFileIndex)
            ' The flag is reset so that the next save of the same, unedited side does not mark the
            ' file again.
            rtfboxContent.Modified = False
        End If

    End Sub

    ''' <summary>
    ''' All three format toolbars are switched together. Entering the content box switches them on
    ''' in editor mode, and nothing in this method switches them off.
    ''' </summary>
    Public Sub Editor_FormatToolbars_Enabled(ByVal bolEnabled As Boolean)

        tsFormatMain.Enabled = bolEnabled
        tsFormatSub.Enabled = bolEnabled
        tsFormatSub2.Enabled = bolEnabled

    End Sub

    ''' <summary>
    ''' One list item per table of the side, in list order. Without tables the grid hides.
    ''' </summary>
    Public Sub Editor_ViewCard_LoadTablesToList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)

        Dim tblList() As TableListStruct

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            ' A Nothing list means that the side has no tables.
            tblList = If(intCardSide = CardSideEnum.Front, .FrontTableList, .BackTableList)
        End With

        ' The flag lets list handlers ignore the items added while the list is rebuilt.
        Editor.IsLoadingTable = True
        lvTables.Items.Clear()
        If tblList IsNot Nothing Then
            For Each tblItem As TableListStruct In tblList
                lvTables.Items.Add(tblItem.Name)
            Next
        End If
        Editor.IsLoadingTable = False

        ' The table grid is hidden when there are no tables, but it is not made visible here when
        ' there are some.
        If tblList Is Nothing Then Table.Visible = False
        picIconTable.Visible = tblList IsNot Nothing

    End Sub

#End Region

#Region "Pictures"

    ''' <summary>
    ''' One thumbnail per picture of the side; picture intImageIndex is shown. The pictures are
    ''' copied into memory, so their files stay free to be replaced or deleted.
    ''' </summary>
    Public Sub Editor_ViewCard_LoadPictures(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intImageIndex As Integer)

        Dim imgList() As ImageListStruct
        Dim intLoop As Integer

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            imgList = If(intCardSide = CardSideEnum.Front, .FrontImageList, .BackImageList)
        End With

        ' The preview holds the very Image object of a thumbnail, because Thumbnail_Click assigns
        ' it without copying. It is therefore cleared before those images are disposed below.
        picPicture.Image = Nothing
        ' Each thumbnail owns its Bitmap copy, so the image and the control are both disposed
        ' before the array is dropped.
        If ThumbnailPics IsNot Nothing Then
            For Each picThumbnail As PictureBox In ThumbnailPics
                picThumbnail.Image.Dispose()
                picThumbnail.Dispose()
            Next
            ThumbnailPics = Nothing
        End If

        Editor.IsLoadingThumbnails = True
        tscmbImages.Items.Clear()
        If imgList IsNot Nothing Then
            ' There is one PictureBox for each picture, in list order, so the thumbnail index
            ' equals the picture index.
            ReDim ThumbnailPics(imgList.Length - 1)
            For intLoop = 0 To imgList.Length - 1
                ThumbnailPics(intLoop) = New PictureBox
                ThumbnailPics(intLoop).SizeMode = PictureBoxSizeMode.Zoom
                ThumbnailPics(intLoop).BorderStyle = BorderStyle.FixedSingle
                ' Image.FromStream needs its stream for the image's lifetime. The image is
                ' therefore copied into a new Bitmap so that the stream and the source image can
                ' both be closed at once.
                Using fsImage As New IO.FileStream(imgList(intLoop).File, IO.FileMode.Open, IO.FileAccess.Read)
                    Using imgFile As Image = Image.FromStream(fsImage)
                        ThumbnailPics(intLoop).Image = New Bitmap(imgFile)
                    End Using
                End Using
                ' Thumbnails are only added here; Editor_Picture_Arrange sets their positions.
                ImagesSplitContainer.Panel1.Controls.Add(ThumbnailPics(intLoop))
                AddHandler ThumbnailPics(intLoop).Click, AddressOf Thumbnail_Click
                ' Combo items follow the same order, so a combo index selects the matching
                ' thumbnail.
                tscmbImages.Items.Add(imgList(intLoop).Name)
            Next
        End If
        Editor.IsLoadingThumbnails = False

        picIconImage.Visible = imgList IsNot Nothing
        ' With pictures, Thumbnail_Click shows picture intImageIndex and arranges the panel.
        ' Without pictures, only the arranging runs, which hides the selector.
        If imgList IsNot Nothing Then Thumbnail_Click(Nothing, Nothing, intImageIndex) Else Editor_Picture_Arrange()

    End Sub

    ''' <summary>
    ''' Shows the clicked thumbnail's picture; search results pass the picture index instead.
    ''' </summary>
    Public Sub Thumbnail_Click(ByVal sender As Object, ByVal e As EventArgs, Optional ByVal intPictureIndex As Integer = -1)

        ' On a real click, the index is the sender's position in ThumbnailPics.
        If intPictureIndex = -1 Then intPictureIndex = Array.IndexOf(ThumbnailPics, sender)

        ' The preview shares the thumbnail's Image object instead of a copy.
        picPicture.Image = ThumbnailPics(intPictureIndex).Image
        Editor.Files(Editor.CurFileIndex).RecentPicPreviewIndex = intPictureIndex
        ' The flag keeps the combo's change handler from acting on this selection.
        Editor.IsLoadingThumbnails = True
        tscmbImages.SelectedIndex = intPictureIndex
        Editor.IsLoadingThumbnails = False
        Editor_Picture_Arrange()

    End Sub

    ''' <summary>
    ''' Thumbnails in a column, the selector beside the one shown; a picture larger than its
    ''' place is zoomed.
    ''' </summary>
    Public Sub Editor_Picture_Arrange()

        Dim intLoop As Integer
        Dim pnlThumbnails As Panel = ImagesSplitContainer.Panel1

        lblPicSelector.Visible = ThumbnailPics IsNot Nothing
        If ThumbnailPics IsNot Nothing Then
            For intLoop = 0 To ThumbnailPics.Length - 1
                ' Thumbnail i is 60 pixels high, with a 10-pixel gap between thumbnails, and is
                ' shifted by the scroll offset, which is negative when scrolled. For example, i =
                ' 2 at no scroll gives top 10 + 140 = 150. The left 22 pixels are left free for
                ' the selector at x = 3.
                ThumbnailPics(intLoop).SetBounds(22, 10 + intLoop * 70 + pnlThumbnails.AutoScrollPosition.Y, pnlThumbnails.Width - 30, 60)
            Next
            ' Adding 21 to the thumbnail top places the selector near the middle of the 60-pixel
            ' thumbnail.
            If tscmbImages.SelectedIndex >= 0 Then lblPicSelector.Location = New Point(3, ThumbnailPics(tscmbImages.SelectedIndex).Top + 21)
        End If

        ' For example, an 800×600 image in a 400×300 box is zoomed to fit, while a 200×100 image
        ' is centred at its own size and never enlarged.
        If picPicture.Image IsNot Nothing AndAlso (picPicture.Image.Width > picPicture.Width Or picPicture.Image.Height > picPicture.Height) Then
            picPicture.SizeMode = PictureBoxSizeMode.Zoom
        Else
            picPicture.SizeMode = PictureBoxSizeMode.CenterImage
        End If

    End Sub

    ''' <summary>
    ''' Removes the picture chosen in tscmbImages from the card side on screen; the later pictures'
    ''' files move down, so that file names keep following the list index.
    ''' </summary>
    Public Sub Editor_Picture_Remove()

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer = Editor.Files(intFileIndex).CardIndex
        Dim intCardSide As Integer = Editor.Files(intFileIndex).CardSide
        Dim intImageIndex As Integer = tscmbImages.SelectedIndex
        Dim imgList() As ImageListStruct
        Dim intLoop As Integer

        ' With no picture chosen, nothing is asked or removed.
        If intImageIndex = -1 Then Exit Sub
        If MsgBox(LocString.EditorConfirmImageRemoval(AppInfo.LocalLang), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            imgList = If(intCardSide = CardSideEnum.Front, .FrontImageList, .BackImageList)
        End With

        ' The preview is cleared before the files change, and the reload below shows the new
        ' picture.
        picPicture.Image = Nothing
        Try
            My.Computer.FileSystem.DeleteFile(imgList(intImageIndex).File)
            ' For example, removing index 0 of three pictures deletes file 0, then moves file 1 to
            ' file 0 and file 2 to file 1. The names shift along with the files, and the last
            ' entry is dropped below.
            For intLoop = intImageIndex To imgList.Length - 2
                My.Computer.FileSystem.MoveFile(imgList(intLoop + 1).File, imgList(intLoop).File)
                imgList(intLoop).Name = imgList(intLoop + 1).Name
            Next
        Catch ex As Exception
            ' After a file error, the list is still shortened and saved below.
            ErrorHandler(1013, Err.Number, Err.Description, True, LocString.Error1013(AppInfo.LocalLang))
        End Try
        ' Removing the only picture sets the list to Nothing, which the loaders treat as no
        ' pictures. ReDim Preserve makes a new array, so it has to be written back to the card.
        If imgList.Length = 1 Then imgList = Nothing Else ReDim Preserve imgList(imgList.Length - 2)

        With Editor.Files(intFileIndex).Cards(intCardIndex)
            If intCardSide = CardSideEnum.Front Then .FrontImageList = imgList Else .BackImageList = imgList
        End With
        ' The picture at the same index is shown, or the new last one. For example, removing index
        ' 2 of three shows index Min(2, 1) = 1.
        Editor_ViewCard_LoadPictures(intFileIndex, intCardIndex, intCardSide, If(imgList Is Nothing, 0, Math.Min(intImageIndex, imgList.Length - 1)))
        Editor_CardFile_ChangesMade(intFileIndex)

    End Sub

#End Region

#Region "Editor events"

    ''' <summary>
    ''' Cut, copy, paste and select all work on the control last entered; the screen keyboard
    ''' types into it.
    ''' </summary>
    Private Sub rtfboxContent_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtfboxContent.Enter, rtfboxContent.GotFocus

        ' mnuUndo_Click uses LastControl to pick which box to undo.
        Editor.LastControl = EditorControls.rtfBoxContent
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmMainrtfBoxContent
        ' Entering the box enables the format toolbars only in editor mode. In study mode they
        ' keep their current state.
        If AppInfo.Mode = AppModes.Editor Then Editor_FormatToolbars_Enabled(True)
        Editor_FormatToolbars_Update()
        Editor_CutCopyPasteRefresh(False)

    End Sub

    ''' <summary>
    ''' The selection can change with each click or drag in the body, or when the mouse is released
    ''' in the title. Each of these refreshes the cut, copy and paste state.
    ''' </summary>
    Private Sub rtfboxContent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rtfboxContent.Click, rtfboxContent.MouseDown, rtfboxContent.MouseUp, txtboxTitle.MouseUp

        Editor_CutCopyPasteRefresh(True)

    End Sub

    Private Sub txtboxTitle_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtboxTitle.Enter

        ' Unlike the content box, entering the title leaves the format toolbars as they are.
        Editor.LastControl = EditorControls.txtBoxTitle
        Editor.ScreenKeyboard.Focus = EditorScreenKeyboardControls.frmMaintxtBoxTitle
        Editor_CutCopyPasteRefresh(False)

    End Sub

    ''' <summary>
    ''' The text's context menu follows the Edit menu.
    ''' </summary>
    Private Sub ctxmenuText_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmenuText.Opening

        Editor_CutCopyPasteRefresh(True)
        ' The items copy the enabled state of the Edit menu items that were refreshed just above.
        ctxmnuCut2.Enabled = mnuCut.Enabled
        ctxmnuCopy2.Enabled = mnuCopy.Enabled
        ctxmnuPaste2.Enabled = mnuPaste.Enabled
        ctxmnuSelectAll.Enabled = mnuSelectAll.Enabled

    End Sub

    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndo.Click

        ' Any LastControl other than the title undoes the content box.
        If Editor.LastControl = EditorControls.txtBoxTitle Then txtboxTitle.Undo() Else rtfboxContent.Undo()
        Editor_CutCopyPasteRefresh(False)

    End Sub

    Private Sub lvTables_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles lvTables.Resize

        ' The single column follows the list width minus 25 pixels; for example, a width of 200
        ' gives 175.
        ColumnHeader8.Width = lvTables.Width - 25

    End Sub

#End Region

End Class
