Partial Public Class frmMain

    ' A card file (.spbox) is a header of member lines (size;compressed;name) between the tags
    ' <belvaza_cardfile> and </belvaza_cardfile>, followed by the members' bytes in that order.
    ' The first member, "index", holds the file and card data as tag and key=value lines; the
    ' others are the files of the file's temp folder (FileBasePath): gzip card bodies, pictures and
    ' audio, stored unchanged.

#Region "New, open, save"

    ''' <summary>
    ''' Adds an empty file with one card and shows it. Slot 0 is reused when Editor_KillAllFiles
    ''' left it empty.
    ''' </summary>
    Public Sub Editor_CreateAndShowNewFile()

        Dim intFileIndex As Integer = Editor.Files.Length

        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)
        If Not Editor.Files(0).Initialized Then intFileIndex = 0 Else ReDim Preserve Editor.Files(intFileIndex)

        Editor.Files(intFileIndex) = New FileStruct
        With Editor.Files(intFileIndex)
            .FileBasePath = Editor_CardFile_NewBasePath()
            ReDim .Folders(9)
            .Categories = New String() {""}
            .TagsAll = New TagsAllStruct() {}
            .ReferencesAll = New String() {}
            .UseRTFCompression = True
            .TargetFilePath = ""
            .TargetFileName = ""
            .Description = ""
            .Author = ""
            .DateCreated = Now
            .DateLastEdited = DateNever
            .DateLastStudied = DateNever
            .Initialized = True
            .AutoSaveSeconds = My.Settings.intAutoSaveTime * 60
        End With
        Editor.CurFileIndex = intFileIndex

        Editor_AddNewCard(0)
        ' The first card does not count as a change.
        Editor.Files(intFileIndex).ChangedSinceLastSaving = False

        Editor.FileInitialized = True
        Editor_TabsRefresh()
        Editor_tscmbCards_Refresh()
        Editor_ViewCard(0, 0)
        AutoSaveTimer.Enabled = My.Settings.intAutoSaveTime > 0
        App_ToolbarAndMenu_Refresh()

    End Sub

    ''' <summary>
    ''' Inserts an empty card at intCardIndex of the current file; later cards move up one slot.
    ''' Returns False when the free edition's limit or the prefix counter stops it.
    ''' </summary>
    Public Function Editor_AddNewCard(ByVal intCardIndex As Integer) As Boolean

        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardsCount As Integer = 0
        Dim intLoop As Integer

        If Editor.Files(intFileIndex).Cards IsNot Nothing Then intCardsCount = Editor.Files(intFileIndex).Cards.Length

        'Einschränkung der freien Edition: 50 Karten pro Datei
        If AppInfo.Edition = 0 And Not AppInfo.TrialRunning.Running Then
            If intCardsCount >= 50 Then
                My.Forms.frmFreeEditionLimitations.ShowDialog()
                If Not AppInfo.TrialRunning.Running Then Return False
            End If
        End If

        With Editor.Files(intFileIndex)
            If .TempFilePrefixCount = Long.MaxValue Then
                ErrorHandler(1020, 0, LocString.Error1020(AppInfo.LocalLang), True)
                Return False
            End If
            .TempFilePrefixCount += 1

            ReDim Preserve .Cards(intCardsCount)
            For intLoop = intCardsCount To intCardIndex + 1 Step -1
                .Cards(intLoop) = .Cards(intLoop - 1)
            Next

            .Cards(intCardIndex) = New CardsStruct
            .Cards(intCardIndex).TempFilePrefix = .TempFilePrefixCount
            .Cards(intCardIndex).BodyFrontRTFFile = .FileBasePath & Hex(.TempFilePrefixCount) & "_bodyfront.rtf"
            .Cards(intCardIndex).BodyBackRTFFile = .FileBasePath & Hex(.TempFilePrefixCount) & "_bodyback.rtf"
            .Cards(intCardIndex).Title = ""
            .Cards(intCardIndex).Category = ""
            .Cards(intCardIndex).Tags = New String() {}
            .Cards(intCardIndex).FolderDroppingDate = Today
            .Cards(intCardIndex).LastEditedTableItemIndexFront = -1
            .Cards(intCardIndex).LastEditedTableItemIndexBack = -1
            ' Empty bodies are zero-byte files.
            IO.File.WriteAllBytes(.Cards(intCardIndex).BodyFrontRTFFile, New Byte() {})
            IO.File.WriteAllBytes(.Cards(intCardIndex).BodyBackRTFFile, New Byte() {})
        End With

        Study_Folders_Rebuild(intFileIndex)
        Editor_tscmbCards_Refresh()
        Editor_CardFile_ChangesMade(intFileIndex)

        Return True

    End Function

    ''' <summary>
    ''' Opens a card file; with "" the open dialog asks for it. A file that is already open is
    ''' shown instead.
    ''' </summary>
    Public Sub Editor_SelectAndOpenFile(ByVal strFilePath As String)

        Dim intFileIndex As Integer
        Dim fsCardFile As FileStruct
        Dim strMessage As String

        If strFilePath = "" Then
            With OpenFileDialog
                .Filter = LocString.FilesBelvaZa(AppInfo.LocalLang) & " (*.spbox)|*.spbox"
                .CheckFileExists = True
                .FileName = ""
                If My.Computer.FileSystem.DirectoryExists(FileDialogSettings(DialogID.CardFiles).Path) Then .InitialDirectory = FileDialogSettings(DialogID.CardFiles).Path
                If .ShowDialog <> DialogResult.OK Then
                    FileDialogSettings(DialogID.CardFiles).Cancelled = True
                    Exit Sub
                End If
                strFilePath = .FileName
                FileDialogSettings(DialogID.CardFiles).Path = My.Computer.FileSystem.GetParentPath(.FileName)
                FileDialogSettings(DialogID.CardFiles).Cancelled = False
            End With
        End If

        Editor_SaveCardSide(Editor.Files(Editor.CurFileIndex).CardIndex, Editor.Files(Editor.CurFileIndex).CardSide)

        For intFileIndex = 0 To Editor.Files.Length - 1
            If Editor.Files(intFileIndex).Initialized And LCase(Editor.Files(intFileIndex).TargetFilePath) = LCase(strFilePath) Then
                Editor.CurFileIndex = intFileIndex
                Editor_TabsRefresh()
                Editor_tscmbCards_Refresh()
                Editor_ViewCard(Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide)
                Exit Sub
            End If
        Next

        If File_IsReadOnly(strFilePath) Then
            MsgBox(LocString.EditorOpeningFailedFileIsReadOnly(AppInfo.LocalLang).Replace("%filepath", strFilePath), MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Study mode holds one file: the open one is saved and closed first.
        If AppInfo.Mode = AppModes.Study And Editor.Files(0).Initialized Then Editor_CloseFile(Editor.CurFileIndex, False, True)

        App_StatusSet(True, LocString.EditorLoadingFile(AppInfo.LocalLang))
        fsCardFile.FileBasePath = Editor_CardFile_NewBasePath()
        Try
            strMessage = Editor_CardFile_Read(strFilePath, fsCardFile, False)
        Catch ex As Exception
            strMessage = LocString.Error1018(AppInfo.LocalLang)
        End Try
        If strMessage <> "" Then
            App_StatusSet(False, "")
            MsgBox(strMessage, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An untouched new file gives its slot to the opened one.
        intFileIndex = Editor.Files.Length
        If Not Editor.Files(0).Initialized Or (intFileIndex = 1 And Editor.Files(0).TargetFilePath = "" And Not Editor.Files(0).ChangedSinceLastSaving) Then
            intFileIndex = 0
        Else
            ReDim Preserve Editor.Files(intFileIndex)
        End If

        fsCardFile.TargetFilePath = strFilePath
        fsCardFile.UseRTFCompression = True
        fsCardFile.Initialized = True
        fsCardFile.AutoSaveSeconds = My.Settings.intAutoSaveTime * 60
        Editor.Files(intFileIndex) = fsCardFile
        Editor.CurFileIndex = intFileIndex
        Study_Folders_Rebuild(intFileIndex)

        Editor.FileInitialized = True
        AutoSaveTimer.Enabled = My.Settings.intAutoSaveTime > 0
        If AppInfo.Mode = AppModes.Study Then Study_RecentFiles_Add(strFilePath) Else Editor_RecentFiles_Add(strFilePath)
        Editor_TabsRefresh()
        Editor_tscmbCards_Refresh()
        If AppInfo.Mode = AppModes.Study Then
            Study_Folder_Change(fsCardFile.FolderIndex)
        Else
            Editor_ViewCard(0, 0)
        End If
        App_ToolbarAndMenu_Refresh()

    End Sub

    ''' <summary>
    ''' Writes the file to TargetFilePath; without one the save dialog (FileDialogSettings(1))
    ''' asks for it, and only when bolInteractive. FileDialogSettings(1).Cancelled tells the
    ''' callers whether it was saved.
    ''' </summary>
    Public Function Editor_SaveCardFile(ByVal intFileIndex As Integer, Optional ByVal bolInteractive As Boolean = True) As Boolean

        Dim strFilePath As String = Editor.Files(intFileIndex).TargetFilePath

        FileDialogSettings(DialogID.SaveFiles).Cancelled = True

        If strFilePath = "" Then
            If Not bolInteractive Then Return False
            With SaveFileDialog
                .DefaultExt = "spbox"
                .AddExtension = True
                .Filter = LocString.FilesBelvaZa(AppInfo.LocalLang) & " (*.spbox)|*.spbox"
                .OverwritePrompt = True
                .FileName = Editor.Files(intFileIndex).TargetFileName
                If My.Computer.FileSystem.DirectoryExists(FileDialogSettings(DialogID.SaveFiles).Path) Then .InitialDirectory = FileDialogSettings(DialogID.SaveFiles).Path
                If .ShowDialog <> DialogResult.OK Then Return False
                strFilePath = .FileName
                FileDialogSettings(DialogID.SaveFiles).Path = My.Computer.FileSystem.GetParentPath(.FileName)
            End With
        End If

        If My.Computer.FileSystem.FileExists(strFilePath) AndAlso File_IsReadOnly(strFilePath) Then
            MsgBox(LocString.EditorSavingFailedReadOnly(AppInfo.LocalLang).Replace("%filepath", strFilePath), MsgBoxStyle.Critical)
            Return False
        End If

        App_StatusSet(True, LocString.EditorSavingFile(AppInfo.LocalLang))
        Try
            Editor_CardFile_Write(intFileIndex, strFilePath)
        Catch ex As Exception
            App_StatusSet(False, "")
            ErrorHandler(1005, Err.Number, Err.Description, True, LocString.Error1005(AppInfo.LocalLang), "strFilePath = " & strFilePath)
            Return False
        End Try
        FileDialogSettings(DialogID.SaveFiles).Cancelled = False

        With Editor.Files(intFileIndex)
            .TargetFilePath = strFilePath
            If .TargetFileName = "" Then .TargetFileName = IO.Path.GetFileNameWithoutExtension(strFilePath)
            .ChangedSinceLastSaving = False
            .AutoSaveSeconds = My.Settings.intAutoSaveTime * 60
        End With
        If AppInfo.Mode = AppModes.Study Then Study_RecentFiles_Add(strFilePath) Else Editor_RecentFiles_Add(strFilePath)
        Editor_TabsRefresh()
        App_StatusSet(False, "")

        Return True

    End Function

    ''' <summary>
    ''' Asks whether the current file's changes are saved, and saves on Yes. bolForceSave saves
    ''' without asking. A save that did not happen returns Cancel.
    ''' </summary>
    Public Function Editor_MsgBox_SaveChanges(ByVal bolForceSave As Boolean) As MsgBoxResult

        Dim intResult As MsgBoxResult = MsgBoxResult.Yes
        Dim strTitle As String = Editor.Files(Editor.CurFileIndex).TargetFileName

        If strTitle = "" Then strTitle = My.Resources.MessageStrings.App_General_NoName
        If Not bolForceSave Then
            intResult = MsgBox(LocString.MsgEditorSaveChanges(AppInfo.LocalLang).Replace("%file", strTitle), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
        End If
        If intResult = MsgBoxResult.Yes AndAlso Not Editor_SaveCardFile(Editor.CurFileIndex, True) Then intResult = MsgBoxResult.Cancel

        Return intResult

    End Function

    Public Sub Editor_CardFile_ChangesMade(ByVal intFileIndex As Integer)

        Editor.Files(intFileIndex).ChangedSinceLastSaving = True
        Editor.Files(intFileIndex).DateLastEdited = Now
        ' The tab may not exist yet while a file is being built.
        If intFileIndex < tcFileTabs.TabPages.Count AndAlso Not tcFileTabs.TabPages(intFileIndex).Text.EndsWith("*") Then
            tcFileTabs.TabPages(intFileIndex).Text &= "*"
        End If

    End Sub

    ''' <summary>
    ''' One tab per open file: its title, or the no-name text, and "*" when changed.
    ''' </summary>
    Public Sub Editor_TabsRefresh()

        Dim intFileIndex As Integer
        Dim strText As String

        tcFileTabs.TabPages.Clear()
        For intFileIndex = 0 To Editor.Files.Length - 1
            If Editor.Files(intFileIndex).Initialized Then
                strText = Editor.Files(intFileIndex).TargetFileName
                If strText = "" Then strText = My.Resources.MessageStrings.App_General_NoName
                If Editor.Files(intFileIndex).ChangedSinceLastSaving Then strText &= "*"
                tcFileTabs.TabPages.Add(strText)
            End If
        Next
        If Editor.CurFileIndex < tcFileTabs.TabPages.Count Then tcFileTabs.SelectedIndex = Editor.CurFileIndex

        If AppInfo.Mode = AppModes.Editor Then
            tcFileTabs.Visible = tcFileTabs.TabPages.Count > 0
            pnlCloseButton.Visible = tcFileTabs.TabPages.Count > 0
        End If

    End Sub

    ''' <summary>
    ''' The cards list of the current file: "0001 Title" per card.
    ''' </summary>
    Public Sub Editor_tscmbCards_Refresh()

        Dim intCardIndex As Integer

        tscmbCards.Items.Clear()
        With Editor.Files(Editor.CurFileIndex)
            For intCardIndex = 0 To .Cards.Length - 1
                tscmbCards.Items.Add(Format(intCardIndex + 1, "0000") & Space(1) & .Cards(intCardIndex).Title)
            Next
            If .CardIndex < tscmbCards.Items.Count Then tscmbCards.SelectedIndex = .CardIndex
        End With

    End Sub

    ''' <summary>
    ''' Reads only the index of a card file: title, description, author, dates and the cards and
    ''' due cards per folder. A file that cannot be read gives empty counts.
    ''' </summary>
    Friend Function App_GetFileInfo(ByVal strFilePath As String) As CardFileInfoStruct

        Dim cfiInfo As CardFileInfoStruct
        Dim intFileIndex As Integer = Editor.Files.Length
        Dim intCardIndex As Integer

        cfiInfo.FileName = My.Computer.FileSystem.GetName(strFilePath)
        ReDim cfiInfo.CardsInFolder(9)
        ReDim cfiInfo.DueCardsInFolder(9)

        ' The index is read into a spare slot, so that the study code's due rule applies to it.
        ReDim Preserve Editor.Files(intFileIndex)
        Try
            If Editor_CardFile_Read(strFilePath, Editor.Files(intFileIndex), True) = "" Then
                With Editor.Files(intFileIndex)
                    cfiInfo.FileTitle = .TargetFileName
                    cfiInfo.Description = .Description
                    cfiInfo.Author = .Author
                    cfiInfo.DateCreated = .DateCreated
                    cfiInfo.DateLastEdited = .DateLastEdited
                    cfiInfo.DateLastStudied = .DateLastStudied
                    cfiInfo.CardsCount = .Cards.Length
                    For intCardIndex = 0 To .Cards.Length - 1
                        Editor_CheckCardDueDate(intFileIndex, intCardIndex)
                        cfiInfo.CardsInFolder(.Cards(intCardIndex).FolderNo) += 1
                        If .Cards(intCardIndex).IsDueToday Then
                            cfiInfo.DueCardsInFolder(.Cards(intCardIndex).FolderNo) += 1
                            cfiInfo.DueCardsCount += 1
                        End If
                    Next
                End With
            End If
        Catch ex As Exception
        End Try
        ReDim Preserve Editor.Files(intFileIndex - 1)

        Return cfiInfo

    End Function

#End Region

#Region "Card file format"

    Private Function Editor_CardFile_NewBasePath() As String

        Static intFolderCount As Integer

        intFolderCount += 1
        Editor_CardFile_NewBasePath = My.Computer.FileSystem.CombinePath(AppInfo.Paths.PathTemp, "file" & intFolderCount) & "\"
        My.Computer.FileSystem.CreateDirectory(Editor_CardFile_NewBasePath)

    End Function

    Private Sub Editor_CardFile_Write(ByVal intFileIndex As Integer, ByVal strFilePath As String)

        Dim tflMembers As New List(Of TempFileList)
        Dim bytIndex() As Byte = System.Text.Encoding.UTF8.GetBytes(Editor_CardFile_IndexText(intFileIndex, tflMembers))
        Dim strHeader As String
        Dim bytPart() As Byte

        strHeader = "<belvaza_cardfile>" & vbLf & "version=" & AppInfo.Versions.FileVersion & vbLf
        strHeader &= bytIndex.Length & ";False;index" & vbLf
        For Each tflMember As TempFileList In tflMembers
            strHeader &= FileLen(tflMember.TargetFileName) & ";" & tflMember.RTFCompress & ";" & My.Computer.FileSystem.GetName(tflMember.TargetFileName) & vbLf
        Next
        strHeader &= "</belvaza_cardfile>" & vbLf

        Using fsFile As New IO.FileStream(strFilePath, IO.FileMode.Create, IO.FileAccess.Write)
            bytPart = System.Text.Encoding.UTF8.GetBytes(strHeader)
            fsFile.Write(bytPart, 0, bytPart.Length)
            fsFile.Write(bytIndex, 0, bytIndex.Length)
            For Each tflMember As TempFileList In tflMembers
                bytPart = IO.File.ReadAllBytes(tflMember.TargetFileName)
                fsFile.Write(bytPart, 0, bytPart.Length)
            Next
        End Using

    End Sub

    ''' <summary>
    ''' The index text; the files it names are added to tflMembers.
    ''' </summary>
    Private Function Editor_CardFile_IndexText(ByVal intFileIndex As Integer, ByVal tflMembers As List(Of TempFileList)) As String

        Dim strContent As String = "<belvaza_cards>" & vbLf

        With Editor.Files(intFileIndex)
            strContent &= "title=" & .TargetFileName & vbLf
            strContent &= "author=" & .Author & vbLf
            ' Line breaks are kept as markers, as in the files the import reads.
            strContent &= "description=" & Replace(Replace(.Description, vbCr, "<$Chr(13)>"), vbLf, "<$Chr(10)>") & vbLf
            strContent &= "created=" & Editor_CardFile_DateText(.DateCreated) & vbLf
            strContent &= "edited=" & Editor_CardFile_DateText(.DateLastEdited) & vbLf
            strContent &= "studied=" & Editor_CardFile_DateText(.DateLastStudied) & vbLf
            strContent &= "prefixcount=" & .TempFilePrefixCount & vbLf
            For Each strCategory As String In .Categories
                strContent &= "category=" & strCategory & vbLf
            Next
            For Each tasTag As TagsAllStruct In .TagsAll
                strContent &= "tag=" & tasTag.Count & ";" & tasTag.Name & vbLf
            Next
            For Each strReference As String In .ReferencesAll
                strContent &= "reference=" & strReference & vbLf
            Next

            For Each crdCard As CardsStruct In .Cards
                strContent &= "<card>" & vbLf
                strContent &= "prefix=" & crdCard.TempFilePrefix & vbLf
                strContent &= "title=" & crdCard.Title & vbLf
                strContent &= "folder=" & crdCard.FolderNo & vbLf
                strContent &= "droppingdate=" & Editor_CardFile_DateText(crdCard.FolderDroppingDate) & vbLf
                strContent &= "category=" & crdCard.Category & vbLf
                strContent &= "firstfront=" & crdCard.FirstItemToShowFront & vbLf
                strContent &= "firstback=" & crdCard.FirstItemToShowBack & vbLf
                For Each strTag As String In crdCard.Tags
                    strContent &= "tag=" & strTag & vbLf
                Next
                strContent &= Editor_CardFile_SideText("front", crdCard.BodyFrontRTFFile, crdCard.FrontImageList, crdCard.FrontAudioList, crdCard.FrontTableList, crdCard.ReferencesFront, tflMembers)
                strContent &= Editor_CardFile_SideText("back", crdCard.BodyBackRTFFile, crdCard.BackImageList, crdCard.BackAudioList, crdCard.BackTableList, crdCard.ReferencesBack, tflMembers)
                strContent &= "</card>" & vbLf
            Next
        End With

        Return strContent & "</belvaza_cards>" & vbLf

    End Function

    Private Function Editor_CardFile_SideText(ByVal strSide As String, ByVal strBodyFile As String, ByVal imgList() As ImageListStruct, ByVal audList() As AudioListStruct, ByVal tblList() As TableListStruct, ByVal strReferences() As String, ByVal tflMembers As List(Of TempFileList)) As String

        Dim strContent As String = "<" & strSide & ">" & vbLf
        Dim intRow, intCol As Integer

        tflMembers.Add(New TempFileList With {.TargetFileName = strBodyFile, .RTFCompress = True})
        strContent &= "body=" & My.Computer.FileSystem.GetName(strBodyFile) & vbLf
        If imgList IsNot Nothing Then
            For Each imgItem As ImageListStruct In imgList
                tflMembers.Add(New TempFileList With {.TargetFileName = imgItem.File})
                strContent &= "image=" & My.Computer.FileSystem.GetName(imgItem.File) & ";" & imgItem.Name & vbLf
            Next
        End If
        If audList IsNot Nothing Then
            For Each audItem As AudioListStruct In audList
                tflMembers.Add(New TempFileList With {.TargetFileName = audItem.File})
                strContent &= "audio=" & My.Computer.FileSystem.GetName(audItem.File) & ";" & audItem.AudioType & vbLf
                strContent &= "audioname=" & audItem.Name & vbLf
                strContent &= "audiocomment=" & audItem.Comment & vbLf
            Next
        End If
        If tblList IsNot Nothing Then
            For Each tblItem As TableListStruct In tblList
                strContent &= "<table>" & vbLf
                strContent &= "name=" & tblItem.Name & vbLf
                strContent &= "fontsize=" & tblItem.FontSize & vbLf
                strContent &= "colcount=" & tblItem.ColCount & vbLf
                strContent &= "hlcols=" & tblItem.HighlightColHeaders & vbLf
                strContent &= "hlrows=" & tblItem.HighlightRowHeaders & vbLf
                For Each cppCol As ColPropsStruct In tblItem.Cols
                    strContent &= "col=" & cppCol.Width & vbLf
                Next
                ' Cells row by row; their text keeps the table's own line break markers.
                strContent &= "cells=" & (tblItem.CellContent.GetUpperBound(0) + 1) & ";" & (tblItem.CellContent.GetUpperBound(1) + 1) & vbLf
                For intRow = 0 To tblItem.CellContent.GetUpperBound(0)
                    For intCol = 0 To tblItem.CellContent.GetUpperBound(1)
                        strContent &= "cell=" & tblItem.CellContent(intRow, intCol) & vbLf
                    Next
                Next
                strContent &= "</table>" & vbLf
            Next
        End If
        If strReferences IsNot Nothing Then
            For Each strReference As String In strReferences
                strContent &= "reference=" & strReference & vbLf
            Next
        End If

        Return strContent & "</" & strSide & ">" & vbLf

    End Function

    Private Function Editor_CardFile_DateText(ByVal datDate As Date) As String

        If datDate = DateNever Then Return ""
        Return datDate.ToString("s", Globalization.CultureInfo.InvariantCulture)

    End Function

    Private Function Editor_CardFile_TextDate(ByVal strDate As String) As Date

        If strDate = "" Then Return DateNever
        Return Date.ParseExact(strDate, "s", Globalization.CultureInfo.InvariantCulture)

    End Function

    ''' <summary>
    ''' Reads a card file into fsCardFile, whose FileBasePath receives the members (unless
    ''' bolIndexOnly). Returns "" or the message why the file is refused.
    ''' </summary>
    Private Function Editor_CardFile_Read(ByVal strFilePath As String, ByRef fsCardFile As FileStruct, ByVal bolIndexOnly As Boolean) As String

        Dim tflMembers As New List(Of TempFileList)
        Dim strLine As String
        Dim strParts() As String
        Dim bytMember() As Byte

        Using fsFile As New IO.FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            If Editor_CardFile_ReadLine(fsFile) <> "<belvaza_cardfile>" Then Return LocString.Error1018(AppInfo.LocalLang)
            If Val(Editor_CardFile_ReadLine(fsFile).Replace("version=", "")) > AppInfo.Versions.FileVersion Then
                Return LocString.ErrorUnsupportedFileFormat(AppInfo.LocalLang)
            End If

            strLine = Editor_CardFile_ReadLine(fsFile)
            Do Until strLine = "</belvaza_cardfile>"
                strParts = strLine.Split(New Char() {";"c}, 3)
                tflMembers.Add(New TempFileList With {.size = CInt(strParts(0)), .RTFCompress = CBool(strParts(1)), .TargetFileName = strParts(2)})
                strLine = Editor_CardFile_ReadLine(fsFile)
            Loop

            For Each tflMember As TempFileList In tflMembers
                ReDim bytMember(tflMember.size - 1)
                fsFile.Read(bytMember, 0, tflMember.size)
                If tflMember.TargetFileName = "index" Then
                    Editor_CardFile_ReadIndex(System.Text.Encoding.UTF8.GetString(bytMember), fsCardFile)
                    If bolIndexOnly Then Exit For
                Else
                    IO.File.WriteAllBytes(fsCardFile.FileBasePath & tflMember.TargetFileName, bytMember)
                End If
            Next
        End Using

        Return ""

    End Function

    ''' <summary>
    ''' One LF-terminated line; at the end of the file, what is left.
    ''' </summary>
    Private Function Editor_CardFile_ReadLine(ByVal fsFile As IO.FileStream) As String

        Dim lstBytes As New List(Of Byte)
        Dim intByte As Integer = fsFile.ReadByte()

        If intByte = -1 Then Throw New IO.EndOfStreamException()
        Do Until intByte = -1 Or intByte = 10
            lstBytes.Add(CByte(intByte))
            intByte = fsFile.ReadByte()
        Loop

        Return System.Text.Encoding.UTF8.GetString(lstBytes.ToArray())

    End Function

    Private Sub Editor_CardFile_ReadIndex(ByVal strIndex As String, ByRef fsCardFile As FileStruct)

        Dim intCard As Integer = -1
        Dim strSide As String = ""
        Dim strKey, strValue As String
        Dim strParts() As String
        Dim strBody As String = ""
        Dim imgList() As ImageListStruct = Nothing
        Dim audList() As AudioListStruct = Nothing
        Dim tblList() As TableListStruct = Nothing
        Dim strReferences() As String = Nothing
        Dim intCell As Integer

        With fsCardFile
            .Categories = New String() {}
            .TagsAll = New TagsAllStruct() {}
            .ReferencesAll = New String() {}
            ReDim .Folders(9)

            For Each strLine As String In strIndex.Split(New Char() {vbLf})
                If strLine.StartsWith("<") Then
                    Select Case strLine
                        Case "<card>"
                            intCard += 1
                            ReDim Preserve .Cards(intCard)
                            .Cards(intCard).Tags = New String() {}
                            .Cards(intCard).LastEditedTableItemIndexFront = -1
                            .Cards(intCard).LastEditedTableItemIndexBack = -1
                        Case "<front>", "<back>"
                            strSide = strLine
                            imgList = Nothing
                            audList = Nothing
                            tblList = Nothing
                            strReferences = Nothing
                        Case "</front>"
                            .Cards(intCard).BodyFrontRTFFile = strBody
                            .Cards(intCard).FrontImageList = imgList
                            .Cards(intCard).FrontAudioList = audList
                            .Cards(intCard).FrontTableList = tblList
                            .Cards(intCard).ReferencesFront = strReferences
                            strSide = ""
                        Case "</back>"
                            .Cards(intCard).BodyBackRTFFile = strBody
                            .Cards(intCard).BackImageList = imgList
                            .Cards(intCard).BackAudioList = audList
                            .Cards(intCard).BackTableList = tblList
                            .Cards(intCard).ReferencesBack = strReferences
                            strSide = ""
                        Case "<table>"
                            ReDim Preserve tblList(If(tblList Is Nothing, 0, tblList.Length))
                            tblList(tblList.Length - 1).Cols = New ColPropsStruct() {}
                    End Select
                    Continue For
                End If

                If Not strLine.Contains("=") Then Continue For
                strKey = strLine.Substring(0, strLine.IndexOf("="))
                strValue = strLine.Substring(strLine.IndexOf("=") + 1)

                Select Case strKey
                    Case "title"
                        If intCard = -1 Then .TargetFileName = strValue Else .Cards(intCard).Title = strValue
                    Case "author"
                        .Author = strValue
                    Case "description"
                        .Description = strValue.Replace("<$Chr(13)>", vbCr).Replace("<$Chr(10)>", vbLf)
                    Case "created"
                        .DateCreated = Editor_CardFile_TextDate(strValue)
                    Case "edited"
                        .DateLastEdited = Editor_CardFile_TextDate(strValue)
                    Case "studied"
                        .DateLastStudied = Editor_CardFile_TextDate(strValue)
                    Case "prefixcount"
                        .TempFilePrefixCount = CLng(strValue)
                    Case "category"
                        If intCard = -1 Then
                            ReDim Preserve .Categories(.Categories.Length)
                            .Categories(.Categories.Length - 1) = strValue
                        Else
                            .Cards(intCard).Category = strValue
                        End If
                    Case "tag"
                        If intCard = -1 Then
                            strParts = strValue.Split(New Char() {";"c}, 2)
                            ReDim Preserve .TagsAll(.TagsAll.Length)
                            .TagsAll(.TagsAll.Length - 1).Count = CInt(strParts(0))
                            .TagsAll(.TagsAll.Length - 1).Name = strParts(1)
                        Else
                            ReDim Preserve .Cards(intCard).Tags(.Cards(intCard).Tags.Length)
                            .Cards(intCard).Tags(.Cards(intCard).Tags.Length - 1) = strValue
                        End If
                    Case "reference"
                        If strSide = "" Then
                            ReDim Preserve .ReferencesAll(.ReferencesAll.Length)
                            .ReferencesAll(.ReferencesAll.Length - 1) = strValue
                        Else
                            ReDim Preserve strReferences(If(strReferences Is Nothing, 0, strReferences.Length))
                            strReferences(strReferences.Length - 1) = strValue
                        End If
                    Case "prefix"
                        .Cards(intCard).TempFilePrefix = CLng(strValue)
                    Case "folder"
                        .Cards(intCard).FolderNo = CInt(strValue)
                    Case "droppingdate"
                        .Cards(intCard).FolderDroppingDate = Editor_CardFile_TextDate(strValue)
                    Case "firstfront"
                        .Cards(intCard).FirstItemToShowFront = CInt(strValue)
                    Case "firstback"
                        .Cards(intCard).FirstItemToShowBack = CInt(strValue)
                    Case "body"
                        strBody = .FileBasePath & strValue
                    Case "image"
                        strParts = strValue.Split(New Char() {";"c}, 2)
                        ReDim Preserve imgList(If(imgList Is Nothing, 0, imgList.Length))
                        imgList(imgList.Length - 1).File = .FileBasePath & strParts(0)
                        imgList(imgList.Length - 1).Name = strParts(1)
                    Case "audio"
                        strParts = strValue.Split(";"c)
                        ReDim Preserve audList(If(audList Is Nothing, 0, audList.Length))
                        audList(audList.Length - 1).File = .FileBasePath & strParts(0)
                        audList(audList.Length - 1).AudioType = CInt(strParts(1))
                    Case "audioname"
                        audList(audList.Length - 1).Name = strValue
                    Case "audiocomment"
                        audList(audList.Length - 1).Comment = strValue
                    Case "name"
                        tblList(tblList.Length - 1).Name = strValue
                    Case "fontsize"
                        tblList(tblList.Length - 1).FontSize = CInt(strValue)
                    Case "colcount"
                        tblList(tblList.Length - 1).ColCount = CInt(strValue)
                    Case "hlcols"
                        tblList(tblList.Length - 1).HighlightColHeaders = CBool(strValue)
                    Case "hlrows"
                        tblList(tblList.Length - 1).HighlightRowHeaders = CBool(strValue)
                    Case "col"
                        With tblList(tblList.Length - 1)
                            ReDim Preserve .Cols(.Cols.Length)
                            .Cols(.Cols.Length - 1).Width = strValue
                        End With
                    Case "cells"
                        strParts = strValue.Split(";"c)
                        ReDim tblList(tblList.Length - 1).CellContent(CInt(strParts(0)) - 1, CInt(strParts(1)) - 1)
                        intCell = 0
                    Case "cell"
                        With tblList(tblList.Length - 1)
                            .CellContent(intCell \ (.CellContent.GetUpperBound(1) + 1), intCell Mod (.CellContent.GetUpperBound(1) + 1)) = strValue
                        End With
                        intCell += 1
                End Select
            Next
        End With

    End Sub

#End Region

End Class
