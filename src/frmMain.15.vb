' Drives the file-manager and editor side of the main form. It draws a per-folder statistics chart
' for the selected card file, and it handles select-all, cut, copy, paste, rename and task
' creation. Toolbar and menu handlers branch on AppInfo.Mode and pass the work to either the
' Manager_ or the Editor_ routines. Cut and Copy fill a clipboard kept in Manager, made of file
' path arrays and folder path strings. Paste later reads that state and carries out the first
' pending operation it finds. Manager.LastControlSelected decides whether Cut, Copy and Rename act
' on the file list or the folder tree.
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports GarroNia.Enumerations

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

#End Region

    ''' <summary>
    ''' Shows the statistics panel for the first selected file in lvFiles, or hides it when nothing
    ''' is selected or bolReset is True. The chart controls are created once, on first use, and
    ''' stored in Manager.StatControls. Each later call only repositions them and refreshes their
    ''' texts and bar heights, so switching between files adds no new controls to the panel.
    ''' </summary>
    Public Sub Manager_LoadSelectedFileDetails(Optional ByVal bolReset As Boolean = False)

        Dim FileInfo As CardFileInfoStruct
        Dim intFolder As Integer

        ' Because of the Exit Sub, none of the chart work below runs while the panel is hidden.
        If lvFiles.SelectedItems.Count = 0 Or bolReset = True Then
            pnlFileStatistics.Visible = False
            lblFileInfoDesc.Visible = False
            lblDescription.Visible = False
            lblAuthor.Visible = False
            lblFileInfoAuthor.Visible = False
            Exit Sub
        Else
            pnlFileStatistics.Visible = True
            lblFileInfoDesc.Visible = True
            lblDescription.Visible = True
            lblAuthor.Visible = True
            lblFileInfoAuthor.Visible = True
        End If

        Dim strFilePath As String
        ' Only the first selected item is shown, even when several files are selected.
        strFilePath = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(0).Text)

        ' The panel has already been made visible above, so for a missing file it keeps showing
        ' the values from the previously selected file.
        If Not My.Computer.FileSystem.FileExists(strFilePath) Then
            Exit Sub
        End If

        FileInfo = App_GetFileInfo(strFilePath)

        'Create labels for Legend
        'Green & red boxes need to be colored in a paint event
        If Manager.StatControls.lblLegendFolder Is Nothing Then
            ' Legend labels sit at x = 5 and are 100 pixels wide, so the ten data columns start to
            ' their right at x = 110. Their y positions of 5, 30 and 55 match the three data rows
            ' below.
            Manager.StatControls.lblLegendFolder = New Label
            Manager.StatControls.lblLegendFolder.Parent = pnlFileStatistics
            Manager.StatControls.lblLegendFolder.AutoSize = False
            Manager.StatControls.lblLegendFolder.TextAlign = ContentAlignment.MiddleRight
            Manager.StatControls.lblLegendFolder.Size = New Size(100, 20)
            Manager.StatControls.lblLegendFolder.Location = New Point(5, 5)
            Manager.StatControls.lblLegendFolder.Text = "Folder"
            Manager.StatControls.lblLegendFolder.Visible = True
        End If

        If Manager.StatControls.lblLegendCards Is Nothing Then
            Manager.StatControls.lblLegendCards = New Label
            Manager.StatControls.lblLegendCards.Parent = pnlFileStatistics
            Manager.StatControls.lblLegendCards.AutoSize = False
            Manager.StatControls.lblLegendCards.TextAlign = ContentAlignment.MiddleRight
            Manager.StatControls.lblLegendCards.Size = New Size(100, 20)
            Manager.StatControls.lblLegendCards.Location = New Point(5, 30)
            Manager.StatControls.lblLegendCards.Text = "Cards"
            Manager.StatControls.lblLegendCards.Visible = True
        End If

        If Manager.StatControls.lblLegendDueCards Is Nothing Then
            Manager.StatControls.lblLegendDueCards = New Label
            Manager.StatControls.lblLegendDueCards.Parent = pnlFileStatistics
            Manager.StatControls.lblLegendDueCards.AutoSize = False
            Manager.StatControls.lblLegendDueCards.TextAlign = ContentAlignment.MiddleRight
            Manager.StatControls.lblLegendDueCards.Size = New Size(100, 20)
            Manager.StatControls.lblLegendDueCards.Location = New Point(5, 55)
            Manager.StatControls.lblLegendDueCards.Text = "Due Cards"
            Manager.StatControls.lblLegendDueCards.Visible = True
        End If

        'Create boxes for the folder number indicator
        If Manager.StatControls.lblStatFolder Is Nothing Then

            ' ReDim with an upper bound of 9 gives ten elements, indexes 0 to 9, one per folder.
            ' The loops below assume exactly this size.
            ReDim Manager.StatControls.lblStatFolder(9)

            For intFolder = 0 To 9
                Manager.StatControls.lblStatFolder(intFolder) = New Label
            Next

        End If

        'Apply changes to the labels
        For intFolder = 0 To 9

            Manager.StatControls.lblStatFolder(intFolder).Parent = pnlFileStatistics
            Manager.StatControls.lblStatFolder(intFolder).AutoSize = False
            Manager.StatControls.lblStatFolder(intFolder).Size = New Size(40, 20)
            ' The x position is 110 + 42 × index. Folder 1 starts at x = 110 and folder 10 at x =
            ' 488, and the 40-pixel width leaves a 2-pixel gap between columns. The card labels,
            ' due-card labels and both bar sets copy this X, so this row fixes the layout of every
            ' column.
            Manager.StatControls.lblStatFolder(intFolder).Location = New Point(5 * 22 + (intFolder * 42), 5)
            ' Folders are shown to the user as 1 to 10, while the arrays index them from 0.
            Manager.StatControls.lblStatFolder(intFolder).Text = (intFolder + 1).ToString
            Manager.StatControls.lblStatFolder(intFolder).TextAlign = ContentAlignment.MiddleCenter
            Manager.StatControls.lblStatFolder(intFolder).Visible = True

        Next


        If Manager.StatControls.lblStatCards Is Nothing Then

            ReDim Manager.StatControls.lblStatCards(9)

            For intFolder = 0 To 9
                Manager.StatControls.lblStatCards(intFolder) = New Label
            Next

        End If

        'Apply changes to the labels
        For intFolder = 0 To 9

            Manager.StatControls.lblStatCards(intFolder).Parent = pnlFileStatistics
            Manager.StatControls.lblStatCards(intFolder).AutoSize = False
            Manager.StatControls.lblStatCards(intFolder).Size = New Size(40, 20)
            ' Reads the folder label's X, so the folder-label loop above must run before this one.
            Manager.StatControls.lblStatCards(intFolder).Location = New Point(Manager.StatControls.lblStatFolder(intFolder).Location.X, 30)
            ' FileInfo.CardsInFolder must have at least ten entries for index 9 to be valid.
            Manager.StatControls.lblStatCards(intFolder).Text = FileInfo.CardsInFolder(intFolder).ToString
            Manager.StatControls.lblStatCards(intFolder).TextAlign = ContentAlignment.MiddleCenter
            Manager.StatControls.lblStatCards(intFolder).Visible = True

        Next

        If Manager.StatControls.lblStatDueCards Is Nothing Then

            ReDim Manager.StatControls.lblStatDueCards(9)

            For intFolder = 0 To 9
                Manager.StatControls.lblStatDueCards(intFolder) = New Label
            Next

        End If

        'Apply changes to the labels
        For intFolder = 0 To 9

            Manager.StatControls.lblStatDueCards(intFolder).Parent = pnlFileStatistics
            Manager.StatControls.lblStatDueCards(intFolder).AutoSize = False
            Manager.StatControls.lblStatDueCards(intFolder).Size = New Size(40, 20)
            Manager.StatControls.lblStatDueCards(intFolder).Location = New Point(Manager.StatControls.lblStatFolder(intFolder).Location.X, 55)
            Manager.StatControls.lblStatDueCards(intFolder).Text = FileInfo.DueCardsInFolder(intFolder).ToString
            Manager.StatControls.lblStatDueCards(intFolder).TextAlign = ContentAlignment.MiddleCenter

            ' A label whose Font has never been set returns its parent panel's font. The check
            ' before Dispose keeps that shared panel font alive on the first pass, and on later
            ' passes it disposes the font created here on the previous call.
            Dim fntOldDue As Font = Manager.StatControls.lblStatDueCards(intFolder).Font
            ' Folders with due cards are made to stand out in bold red. A count of zero resets to
            ' regular black, which matters because the same label is reused when switching files.
            If FileInfo.DueCardsInFolder(intFolder) = 0 Then
                Manager.StatControls.lblStatDueCards(intFolder).Font = New Font(Manager.StatControls.lblStatDueCards(intFolder).Font.FontFamily, Manager.StatControls.lblStatDueCards(intFolder).Font.Size, FontStyle.Regular)
                Manager.StatControls.lblStatDueCards(intFolder).ForeColor = Color.Black
            Else
                Manager.StatControls.lblStatDueCards(intFolder).Font = New Font(Manager.StatControls.lblStatDueCards(intFolder).Font.FontFamily, Manager.StatControls.lblStatDueCards(intFolder).Font.Size, FontStyle.Bold)
                Manager.StatControls.lblStatDueCards(intFolder).ForeColor = Color.Red
            End If
            If Not fntOldDue Is pnlFileStatistics.Font Then fntOldDue.Dispose()

            Manager.StatControls.lblStatDueCards(intFolder).Visible = True

        Next

        If Manager.StatControls.picStatColCount Is Nothing Then

            ReDim Manager.StatControls.picStatColCount(9)

            For intFolder = 0 To 9
                Manager.StatControls.picStatColCount(intFolder) = New PictureBox
            Next

        End If

        Dim intBarHeight As Integer
        Dim intGroundFloor As Integer

        For intFolder = 0 To 9

            'Initialize value
            If FileInfo.CardsCount = 0 Then
                intBarHeight = 0
            Else
                ' Bar height is the folder's share of all cards as a percentage, so it is at most
                ' 100 pixels. For example, 12 cards out of 48 gives CInt(0.25 × 100) = 25 pixels.
                ' A file with no cards gets flat bars instead of a division by zero.
                intBarHeight = Math.Max(CInt((FileInfo.CardsInFolder(intFolder) / FileInfo.CardsCount) * 100), 0)
            End If
            ' All bars stand on the same baseline at y = 180. Each one is placed at 180 minus its
            ' height, so a 25-pixel bar starts at y = 155 and grows upward.
            intGroundFloor = 180

            Manager.StatControls.picStatColCount(intFolder).Parent = pnlFileStatistics
            Manager.StatControls.picStatColCount(intFolder).Size = New Size(20, intBarHeight)
            ' The 20-pixel bar is shifted 10 pixels into the 40-pixel column, which centres it
            ' under the folder number.
            Manager.StatControls.picStatColCount(intFolder).Location = New Point(Manager.StatControls.lblStatFolder(intFolder).Location.X + 10, intGroundFloor - intBarHeight)
            Manager.StatControls.picStatColCount(intFolder).BackColor = Color.Green
            Manager.StatControls.picStatColCount(intFolder).BorderStyle = BorderStyle.FixedSingle
            Manager.StatControls.picStatColCount(intFolder).Visible = True

        Next

        If Manager.StatControls.picStatColDue Is Nothing Then

            ReDim Manager.StatControls.picStatColDue(9)

            For intFolder = 0 To 9
                Manager.StatControls.picStatColDue(intFolder) = New PictureBox
            Next

        End If

        Dim intDueCardsBarHeight As Integer
        Dim intDueCardsGroundFloor As Integer

        For intFolder = 0 To 9

            If FileInfo.CardsInFolder(intFolder) = 0 Then
                intDueCardsBarHeight = 0
            Else
                ' The red bar is the due fraction of the green bar's height, not of all cards.
                ' With 3 due out of 12 cards and a 25-pixel green bar, this gives CInt(0.25 × 25)
                ' = 6 pixels. It relies on the green bars already being sized by the loop above.
                intDueCardsBarHeight = CInt((FileInfo.DueCardsInFolder(intFolder) / FileInfo.CardsInFolder(intFolder)) * Manager.StatControls.picStatColCount(intFolder).Height)
            End If

            intDueCardsGroundFloor = 180

            Manager.StatControls.picStatColDue(intFolder).Parent = pnlFileStatistics
            Manager.StatControls.picStatColDue(intFolder).Size = New Size(20, intDueCardsBarHeight)
            ' Uses the same baseline and X as the green bar, so the red bar covers the bottom of
            ' it rather than standing beside it.
            Manager.StatControls.picStatColDue(intFolder).Location = New Point(Manager.StatControls.lblStatFolder(intFolder).Location.X + 10, intDueCardsGroundFloor - intDueCardsBarHeight)
            Manager.StatControls.picStatColDue(intFolder).BackColor = Color.Red
            ' Without BringToFront the green bar, which is larger and was placed first, could
            ' cover the red bar in the panel's z-order.
            Manager.StatControls.picStatColDue(intFolder).BringToFront()
            Manager.StatControls.picStatColDue(intFolder).BorderStyle = BorderStyle.FixedSingle
            Manager.StatControls.picStatColDue(intFolder).Visible = True

        Next

        'Background color for folder select column
        With StatBackDrawingArea
            ' Three horizontal bands, 30, 25 and 22 pixels tall, lie behind the label rows that
            ' start at y = 5, 30 and 55. They alternate colours so each row can be told apart.
            .FillRectangle(Brushes.LightGreen, New Rectangle(0, 0, pnlFileStatistics.Width, 30))
            .FillRectangle(Brushes.Beige, New Rectangle(0, 30, pnlFileStatistics.Width, 25))
            .FillRectangle(Brushes.LightGreen, New Rectangle(0, 55, pnlFileStatistics.Width, 22))
        End With
        ' The labels let the bands show through; the panel's Paint draws them.
        For Each ctlLabel As Control In pnlFileStatistics.Controls
            If TypeOf ctlLabel Is Label Then ctlLabel.BackColor = Color.Transparent
        Next
        ' Invalidate forces the panel to repaint, so the newly drawn bands and the changed labels
        ' appear at once.
        pnlFileStatistics.Invalidate()

        lblFileInfoDesc.Text = FileInfo.Description
        lblFileInfoAuthor.Text = FileInfo.Author

    End Sub

#Region "General Functions & Subroutines"

    ''' <summary>
    ''' One handler serves both the main menu and the context menu. In Manager mode it selects every
    ''' row in lvFiles one by one; in Editor mode it passes the request to Editor_SelectAll.
    ''' </summary>
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click, ctxmnuSelectAll.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager
                For intNewFolderListIndex As Integer = 0 To lvFiles.Items.Count - 1
                    lvFiles.Items(intNewFolderListIndex).Selected = True
                Next

            Case AppModes.Editor

                Editor_SelectAll()

        End Select

    End Sub

    Sub Editor_SelectAll()

        ' Selects all text in whichever editor control last had focus. For any other value of
        ' Editor.LastControl nothing is selected, but the cut/copy/paste refresh below still runs.
        Select Case Editor.LastControl

            Case EditorControls.rtfBoxContent
                With rtfboxContent
                    .SelectionStart = 0
                    .SelectionLength = .TextLength
                End With

            Case EditorControls.txtBoxTitle
                With txtboxTitle
                    .SelectionStart = 0
                    .SelectionLength = .TextLength
                End With


        End Select

        Editor_CutCopyPasteRefresh(False)

    End Sub

#End Region

#Region "Manager Functions & Subroutines"

    Private Sub tbcManageFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbcManageFiles.SelectedIndexChanged

        ' Switching to any other tab leaves LastControlSelected unchanged, so it keeps pointing at
        ' the list or tree that was last used.
        If tbcManageFiles.SelectedIndex = TbcManageFilesTabs.Downloads Then
            ' With the downloads page as the last control, Manager_Rename returns at once, and
            ' Manager_Cut and Manager_Copy clear any pending entries without storing new ones.
            Manager.LastControlSelected = ManagerControls.DownloadsTab
        End If

        ' Runs on every tab change, so toolbar and menu states always follow the newly shown tab.
        Manager_ToolBarsAndMenusRefresh()

    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click

        ' The search window and on-screen keyboard are closed before the modal settings dialog
        ' opens. Only the keyboard is shown again once the dialog returns; the search window stays
        ' closed.
        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()

        frmSettings.ShowDialog(Me)

        Editor_ScreenKeyboard_Reshow()

    End Sub

    ''' <summary>
    ''' Sends Cut either to the file manager or to the editor, depending on the current mode; in any
    ''' other mode the button does nothing.
    ''' </summary>
    Private Sub tsbtnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnCut.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager
                Manager_Cut()

            Case AppModes.Editor
                Editor_Cut()


        End Select

    End Sub

    Public Sub Manager_Cut()

        Dim intItem As Integer

        ' All four clipboard entries are cleared first, so a cut replaces any earlier copy and
        ' only one pending operation exists. The file arrays are reset to one element holding
        ' Nothing, which Manager_Paste treats as empty.
        Manager.LastFolderCopy = ""
        Manager.LastFolderCut = ""

        Manager.LastFileCopy = New String(0) {}
        Manager.LastFileCut = New String(0) {}

        Select Case Manager.LastControlSelected

            Case ManagerControls.ListView

                If lvFiles.SelectedItems.Count > 0 Then
                    ' Stores full paths, built from RecentFolder, for every selected file, so the
                    ' paste still works after the user moves to another folder.
                    ReDim Manager.LastFileCut(lvFiles.SelectedItems.Count - 1)
                    For intItem = 0 To lvFiles.SelectedItems.Count - 1

                        Manager.LastFileCut(intItem) = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(intItem).Text)

                    Next

                    Manager_FileListRefresh()

                End If

            Case ManagerControls.TreeView
                If Not tvFolders.SelectedNode Is Nothing Then

                    ' The node's FullPath, whose first segment is the root node's text, is joined
                    ' to the parent of UserBaseDir to build an absolute folder path.
                    Manager.LastFolderCut = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, ".."), tvFolders.SelectedNode.FullPath)

                End If

        End Select

        Manager_FileListRefresh()
        Manager_ToolBarsAndMenusRefresh()

    End Sub

    ''' <summary>
    ''' Performs exactly one pending operation, checked in this order: copy files, move files, copy
    ''' folder, move folder. Each branch ends with Exit Sub, so if both a file list and a folder
    ''' were stored, only the first non-empty one runs. strTargetFolder applies to files;
    ''' strTargetFolderPath applies only to a folder move.
    ''' </summary>
    Public Sub Manager_Paste(Optional ByVal strTargetFolder As String = "", Optional ByVal strTargetFolderPath As String = "")

        Dim strSourcePath As String
        Dim strTargetFilePath As String
        Dim intDummy As Integer
        Dim strMsg As String

        If strTargetFolder = "" Then
            ' With no target given, files go to the folder selected in the tree. This needs
            ' tvFolders.SelectedNode to be set.
            strTargetFolder = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, ".."), tvFolders.SelectedNode.FullPath)
        End If

        'Copy files
        If Not Manager.LastFileCopy Is Nothing Then
            ' The one-element array holding Nothing that Cut and Copy leave behind fails this
            ' test, so an empty clipboard skips the branch before the Length and string checks
            ' run.
            If Not Manager.LastFileCopy(0) Is Nothing Then
                If Not Manager.LastFileCopy.Length = 0 Then
                    If Not Manager.LastFileCopy(0) = "" Then

                        For intDummy = 0 To Manager.LastFileCopy.Length - 1

                            strSourcePath = Manager.LastFileCopy(intDummy)
                            strTargetFilePath = My.Computer.FileSystem.CombinePath(strTargetFolder, My.Computer.FileSystem.GetName(strSourcePath))

                            ' Source files that no longer exist are skipped without a message.
                            If My.Computer.FileSystem.FileExists(strSourcePath) Then

                                'A file with the target filename already exists
                                If My.Computer.FileSystem.FileExists(strTargetFilePath) Then

                                    ' A name clash only reports that one file, and the loop
                                    ' carries on with the remaining files.
                                    strMsg = LocString.ManagerCannotCopyFileExists(AppInfo.LocalLang).Replace("%filepath", strSourcePath)
                                    MsgBox(strMsg, MsgBoxStyle.Critical)


                                Else

                                    Try

                                        My.Computer.FileSystem.CopyFile(strSourcePath, strTargetFilePath)

                                    Catch Exception As Exception
                                        ErrorHandler(ErrorNumber.ManagerCannotCopyFile, Err.Number, Err.Description, True, LocString.ManagerCannotCopyFile(AppInfo.LocalLang).Replace("%filepath", strSourcePath), "strSourceFilePath = " & strSourcePath, "strTargetFilePath = " & strTargetFilePath)
                                        ' An exception reports the error and stops the paste, so
                                        ' files later in the list are not copied.
                                        Exit Sub

                                    End Try

                                End If

                            End If

                        Next

                        ' The copy list is not cleared, so the same files can be pasted again into
                        ' another folder.
                        Manager_FileListRefresh()
                        Exit Sub

                    End If

                End If

            End If

        End If

        'Move files
        If Not Manager.LastFileCut Is Nothing Then
            If Not Manager.LastFileCut(0) Is Nothing Then
                If Not Manager.LastFileCut.Length = 0 Then
                    If Not Manager.LastFileCut(0) = "" Then

                        For intDummy = 0 To Manager.LastFileCut.Length - 1

                            strSourcePath = Manager.LastFileCut(intDummy)
                            strTargetFilePath = My.Computer.FileSystem.CombinePath(strTargetFolder, My.Computer.FileSystem.GetName(strSourcePath))

                            If My.Computer.FileSystem.FileExists(strSourcePath) Then

                                'A file with the target filename already exists
                                If My.Computer.FileSystem.FileExists(strTargetFilePath) Then

                                    strMsg = LocString.ManagerCannotMoveFileExists(AppInfo.LocalLang).Replace("%filepath", strSourcePath)
                                    MsgBox(strMsg, MsgBoxStyle.Critical)

                                Else

                                    Try

                                        My.Computer.FileSystem.MoveFile(strSourcePath, strTargetFilePath)

                                    Catch Exception As Exception
                                        ErrorHandler(ErrorNumber.ManagerCannotMoveFile, Err.Number, Err.Description, True, LocString.ManagerCannotMoveFile(AppInfo.LocalLang).Replace("%filepath", strSourcePath), "strSourceFilePath = " & strSourcePath, "strTargetFilePath = " & strTargetFilePath)
                                        Exit Sub

                                    End Try

                                End If

                            End If

                        Next

                        ' After a move the cut list goes back to the empty marker, because the
                        ' source paths no longer exist.
                        Manager.LastFileCut = New String(0) {}
                        Manager_ToolBarsAndMenusRefresh()
                        Manager_FileListRefresh()
                        Exit Sub

                    End If

                End If

            End If

        End If

        'Copy folder
        If Not Manager.LastFolderCopy Is Nothing Then
            If Not Trim(Manager.LastFolderCopy) = "" Then

                strSourcePath = Manager.LastFolderCopy
                ' A folder copy always targets RecentFolder, whatever strTargetFolder or
                ' strTargetFolderPath were passed. This line overwrites the parameter.
                strTargetFolderPath = Manager.RecentFolder & "\" & My.Computer.FileSystem.GetName(strSourcePath)

                ' Pasting a folder onto its own path does nothing here. Control falls through to
                ' the move-folder section, which Copy has already cleared.
                If Not strTargetFolderPath = strSourcePath Then

                    'Cannot copy folder into subfolder
                    If (strTargetFolderPath & "\").Contains(strSourcePath & "\") Then

                        MsgBox(LocString.ManagerCannotCopyFolderTargetPartOfSourceDir(AppInfo.LocalLang), MsgBoxStyle.Critical)

                    Else

                        If My.Computer.FileSystem.DirectoryExists(strSourcePath) Then

                            Try

                                My.Computer.FileSystem.CopyDirectory(strSourcePath, strTargetFolderPath)

                            Catch Exception As Exception
                                ErrorHandler(ErrorNumber.ManagerCannotCopyFolder, Err.Number, Err.Description, True, LocString.ManagerCannotCopyFolder(AppInfo.LocalLang), "strSourceFolderPath = " & strSourcePath, "strTargetFolderPath = " & strTargetFolderPath)
                                Exit Sub

                            End Try

                        End If

                        Manager_RefreshFolderTreeView()
                        Exit Sub

                    End If

                End If

            End If
        End If

        'Move folder
        If Not Manager.LastFolderCut Is Nothing Then
            If Not Trim(Manager.LastFolderCut) = "" Then

                strSourcePath = Manager.LastFolderCut
                ' A caller-supplied strTargetFolderPath, for example from a drag onto the tree,
                ' takes priority; otherwise the folder moves into RecentFolder.
                If strTargetFolderPath = "" Then

                    strTargetFolderPath = Manager.RecentFolder & "\" & My.Computer.FileSystem.GetName(strSourcePath)

                End If

                ' Moving a folder onto itself ends the paste without a message and keeps
                ' LastFolderCut for another try.
                If strTargetFolderPath = strSourcePath Then
                    Exit Sub
                End If

                'Cannot move folder into subfolder
                If (strTargetFolderPath & "\").Contains(strSourcePath & "\") Then

                    MsgBox(LocString.ManagerCannotMoveFolderTargetPartOfSourceDir(AppInfo.LocalLang), MsgBoxStyle.Critical)
                    Return

                End If

                If My.Computer.FileSystem.DirectoryExists(strSourcePath) Then

                    Try

                        My.Computer.FileSystem.MoveDirectory(strSourcePath, strTargetFolderPath)

                        Manager_RefreshFolderTreeView()
                        ' After the move, the recent folder becomes the parent of the moved
                        ' folder, so the view shows where it went.
                        Manager_SetNewRecentFolder(My.Computer.FileSystem.CombinePath(strTargetFolderPath, ".."))

                    Catch Exception As Exception
                        ErrorHandler(ErrorNumber.ManagerCannotMoveFolder, Err.Number, Err.Description, True, LocString.ManagerCannotMoveFolder(AppInfo.LocalLang), "strSourceFolderPath = " & strSourcePath, "strTargetFolderPath = " & strTargetFolderPath)
                        ' On failure the sub exits before LastFolderCut is cleared, so the same
                        ' move can be pasted again.
                        Exit Sub

                    End Try

                End If

                ' Reached even when the source folder no longer exists, which drops a stale cut
                ' that can never succeed.
                Manager.LastFolderCut = Nothing
                Manager_RefreshFolderTreeView()
                Exit Sub

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors Manager_Cut but fills the copy entries instead, so a later paste leaves the sources
    ''' in place.
    ''' </summary>
    Public Sub Manager_Copy()

        Dim intItem As Integer

        Manager.LastFolderCopy = ""
        Manager.LastFolderCut = ""

        Manager.LastFileCopy = New String(0) {}
        Manager.LastFileCut = New String(0) {}

        Select Case Manager.LastControlSelected

            Case ManagerControls.ListView

                If lvFiles.SelectedItems.Count > 0 Then
                    ReDim Manager.LastFileCopy(lvFiles.SelectedItems.Count - 1)
                    For intItem = 0 To lvFiles.SelectedItems.Count - 1

                        Manager.LastFileCopy(intItem) = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(intItem).Text)

                    Next

                End If


            Case ManagerControls.TreeView

                If Not tvFolders.SelectedNode Is Nothing Then

                    Manager.LastFolderCopy = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.CombinePath(AppInfo.Paths.UserBaseDir, ".."), tvFolders.SelectedNode.FullPath)

                End If

        End Select

        Manager_FileListRefresh()
        Manager_ToolBarsAndMenusRefresh()

    End Sub

    ''' <summary>
    ''' Sends Copy to the file manager or the editor, depending on the current mode.
    ''' </summary>
    Private Sub tsbtnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnCopy.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager
                Manager_Copy()

            Case AppModes.Editor
                Editor_Copy()


        End Select

    End Sub

    ''' <summary>
    ''' Task creation is only available in Manager mode; in other modes the button does nothing.
    ''' </summary>
    Private Sub tsbtnTaskCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnTaskCreate.Click

        Select Case AppInfo.Mode

            Case AppModes.Manager
                Manager_TaskCreate()

        End Select

    End Sub

    ''' <summary>
    ''' Creates a task for the first selected file only, passing -1 and its full path to
    ''' Tasks_CreateNewTask, then refreshes the task list so the new task appears.
    ''' </summary>
    Public Sub Manager_TaskCreate()

        Dim strFilePath As String

        If lvFiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        strFilePath = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(0).Text)
        Tasks_CreateNewTask(-1, strFilePath)
        Tasks_ListRefresh()

    End Sub

    Private Sub tsbtnRename2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Renames whatever Manager.LastControlSelected points at. With the downloads tab last selected
    ''' it returns at once.
    ''' </summary>
    Sub Manager_Rename()

        Dim strFilePath As String
        Dim strNewFilePath As String = ""

        Select Case Manager.LastControlSelected

            Case ManagerControls.DownloadsTab
                Exit Sub

            Case ManagerControls.ListView

                If lvFiles.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                strFilePath = My.Computer.FileSystem.CombinePath(Manager.RecentFolder, lvFiles.SelectedItems(0).Text)
                ' Passes the ".spbox" extension along with the file's full path, and the file list
                ' is refreshed so it shows the new name.
                Me.Manager_RenameFile(strFilePath, "", ".spbox", strNewFilePath)
                Me.Manager_FileListRefresh()

            Case ManagerControls.TreeView
                ' Both name arguments are empty strings. For the tree, Manager_FolderRename works
                ' out which folder to rename on its own.
                Me.Manager_FolderRename("", "", strNewFilePath)

        End Select

    End Sub

#End Region

End Class
