Partial Public Class frmMain

#Region "Audio"

    ''' <summary>
    ''' Sends one MCI command (winmm.dll; on Linux the stand-in of stubs/winmm) and returns its error
    ''' number, 0 on success.
    ''' </summary>
    Private Function Editor_Audio_Mci(ByVal strCommand As String) As Integer
        Return mciSendString(strCommand, "", 0, 0)
    End Function

    ''' <summary>
    ''' The audio list of one card side (0 front, 1 back).
    ''' </summary>
    Private Function Editor_Audio_List(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer) As AudioListStruct()
        If intCardSide = 0 Then
            Return Editor.Files(intFileIndex).Cards(intCardIndex).FrontAudioList
        Else
            Return Editor.Files(intFileIndex).Cards(intCardIndex).BackAudioList
        End If
    End Function

    Private Sub Editor_Audio_SetList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal arrList() As AudioListStruct)
        If intCardSide = 0 Then
            Editor.Files(intFileIndex).Cards(intCardIndex).FrontAudioList = arrList
        Else
            Editor.Files(intFileIndex).Cards(intCardIndex).BackAudioList = arrList
        End If
    End Sub

    ' A list counts as empty when it is Nothing or its first entry has no File, as for pictures.
    Private Function Editor_Audio_Count(ByVal arrList() As AudioListStruct) As Integer
        If arrList Is Nothing OrElse arrList(0).File = "" Then Return 0
        Return arrList.Length
    End Function

    ''' <summary>
    ''' Free edition: at five audio files on a card (front and back together) the limitation dialog is
    ''' shown, and adding goes on only if a trial is running afterwards.
    ''' </summary>
    Private Function Editor_Audio_LimitReached(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer) As Boolean
        If AppInfo.Edition = 0 And Not AppInfo.TrialRunning.Running Then
            If Editor_Audio_Count(Editor_Audio_List(intFileIndex, intCardIndex, 0)) + Editor_Audio_Count(Editor_Audio_List(intFileIndex, intCardIndex, 1)) >= 5 Then
                My.Forms.frmFreeEditionLimitations.ShowDialog()
                If Not AppInfo.TrialRunning.Running Then Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Lets the user pick a .wav or .mp3 file and adds it to the card side.
    ''' </summary>
    Public Sub Editor_AddAudio(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Dim strSourceFileName As String = ""

        Editor_SearchWindow_Close()
        Editor_ScreenKeyboard_Close()
        If Not Editor_Audio_LimitReached(intFileIndex, intCardIndex) Then
            With OpenFileDialog
                .Filter = LocString.FilesAudio(AppInfo.LocalLang) & " (*.wav;*.mp3)|*.wav;*.mp3"
                .CheckFileExists = True
                .FileName = ""
                If My.Computer.FileSystem.DirectoryExists(FileDialogSettings(DialogID.AudioFiles).Path) Then
                    .InitialDirectory = FileDialogSettings(DialogID.AudioFiles).Path
                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                End If
                If .ShowDialog = DialogResult.OK Then
                    strSourceFileName = .FileName
                    FileDialogSettings(DialogID.AudioFiles).Path = My.Computer.FileSystem.GetParentPath(.FileName)
                    FileDialogSettings(DialogID.AudioFiles).Cancelled = False
                Else
                    FileDialogSettings(DialogID.AudioFiles).Cancelled = True
                End If
            End With
        End If
        Editor_ScreenKeyboard_Reshow()

        ' AudioType 0 is wav, 1 is mp3.
        If strSourceFileName <> "" Then
            Editor_Audio_AddFile(intFileIndex, intCardIndex, intCardSide, strSourceFileName, If(LCase(IO.Path.GetExtension(strSourceFileName)) = ".mp3", 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Copies the file into the card's temp folder as the side's next audio member, asks for its name
    ''' and comment (the file name by default) and lists it.
    ''' </summary>
    Public Sub Editor_Audio_AddFile(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal strSourceFileName As String, ByVal intAudioType As Integer)
        Dim arrList() As AudioListStruct = Editor_Audio_List(intFileIndex, intCardIndex, intCardSide)
        Dim intIndex As Integer = Editor_Audio_Count(arrList)
        Dim strTargetFileName As String

        strTargetFileName = Editor.Files(intFileIndex).FileBasePath & Hex(Editor.Files(intFileIndex).Cards(intCardIndex).TempFilePrefix).ToString & If(intCardSide = 0, "_audiofront_", "_audioback_") & intIndex
        Try
            If My.Computer.FileSystem.FileExists(strTargetFileName) Then My.Computer.FileSystem.DeleteFile(strTargetFileName)
            My.Computer.FileSystem.CopyFile(strSourceFileName, strTargetFileName)
        Catch ex As Exception
            ErrorHandler(1022, Err.Number, Err.Description, True, LocString.Error1022(AppInfo.LocalLang), _
                    "strSourceFileName = " & strSourceFileName, _
                    "strTargetFileName = " & strTargetFileName)
            Exit Sub
        End Try

        ReDim Preserve arrList(intIndex)
        arrList(intIndex).File = strTargetFileName
        arrList(intIndex).Name = My.Computer.FileSystem.GetName(strSourceFileName)
        arrList(intIndex).Comment = ""
        arrList(intIndex).AudioType = intAudioType
        Editor_Audio_EditNameAndComment(arrList(intIndex))
        Editor_Audio_SetList(intFileIndex, intCardIndex, intCardSide, arrList)

        ' The list shows the side on screen, which a recording may have left meanwhile.
        If intFileIndex = Editor.CurFileIndex AndAlso intCardIndex = Editor.Files(intFileIndex).CardIndex AndAlso intCardSide = Editor.Files(intFileIndex).CardSide Then
            Editor_ViewCard_LoadAudioToList(intFileIndex, intCardIndex, intCardSide)
            lvAudioFiles.Items(intIndex).Selected = True
        End If
        Editor_CardFile_ChangesMade(intFileIndex)
    End Sub

    ''' <summary>
    ''' Shows frmAudioEdit for the item; OK takes the new name and comment, Cancel keeps the old ones.
    ''' </summary>
    Private Function Editor_Audio_EditNameAndComment(ByRef AudioItem As AudioListStruct) As Boolean
        Editor_ScreenKeyboard_Close()
        With frmAudioEdit
            .txtName.Text = AudioItem.Name
            .txtComment.Text = AudioItem.Comment
            Editor_Audio_EditNameAndComment = (.ShowDialog(Me) = DialogResult.OK)
            If Editor_Audio_EditNameAndComment Then
                AudioItem.Name = .txtName.Text
                AudioItem.Comment = .txtComment.Text
            End If
        End With
        Editor_ScreenKeyboard_Reshow()
    End Function

    ''' <summary>
    ''' Fills lvAudioFiles (name, comment) with the audio files of a card side and shows the audio icon
    ''' when there are any.
    ''' </summary>
    Public Sub Editor_ViewCard_LoadAudioToList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Dim arrList() As AudioListStruct = Editor_Audio_List(intFileIndex, intCardIndex, intCardSide)
        Dim i As Integer

        lvAudioFiles.Items.Clear()
        For i = 0 To Editor_Audio_Count(arrList) - 1
            lvAudioFiles.Items.Add(arrList(i).Name).SubItems.Add(arrList(i).Comment)
        Next i
        picIconAudio.Visible = (lvAudioFiles.Items.Count > 0)
    End Sub

    Private Sub tsbtnPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnPlay.Click, lvAudioFiles.DoubleClick
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim AudioItem As AudioListStruct

        If lvAudioFiles.SelectedIndices.Count = 0 Then Exit Sub
        AudioItem = Editor_Audio_List(intFileIndex, Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide)(lvAudioFiles.SelectedIndices(0))

        ' The members have no extension, so the device type is named: waveaudio for wav, mpegvideo
        ' for mp3.
        Editor_Audio_Mci("close snd")
        If Editor_Audio_Mci("open """ & AudioItem.File & """ type " & If(AudioItem.AudioType = 1, "mpegvideo", "waveaudio") & " alias snd") <> 0 _
            OrElse Editor_Audio_Mci("play snd") <> 0 Then
            ErrorHandler(1023, 0, "", True, LocString.Error1023(AppInfo.LocalLang), "File = " & AudioItem.File)
        End If
    End Sub

    Private Sub tsbtnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnStop.Click
        If Editor.Recording.IsRecording Then
            Editor_Audio_StopRecording()
        Else
            Editor_Audio_Mci("stop snd")
            Editor_Audio_Mci("close snd")
        End If
    End Sub

    Private Sub tsbtnRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnRecord.Click
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer = Editor.Files(intFileIndex).CardIndex

        If Editor.Recording.IsRecording Then Exit Sub
        ' A recording adds an audio file, so the same limit applies.
        If Editor_Audio_LimitReached(intFileIndex, intCardIndex) Then Exit Sub

        Editor_Audio_Mci("close snd")
        If Editor_Audio_Mci("open new type waveaudio alias rec") <> 0 OrElse Editor_Audio_Mci("record rec") <> 0 Then
            Editor_Audio_Mci("close rec")
            ErrorHandler(1025, 0, "", True, LocString.Error1025(AppInfo.LocalLang))
            Exit Sub
        End If

        With Editor.Recording
            .IsRecording = True
            .strTempFilePath = My.Computer.FileSystem.CombinePath(AppInfo.Paths.PathTemp, "Recording " & Format(Now, "yyyy-MM-dd HH-mm-ss") & ".wav")
            .intFileIndex = intFileIndex
            .intCardIndex = intCardIndex
            .intCardSide = Editor.Files(intFileIndex).CardSide
            If .DefaultMaxLen = 0 Then .DefaultMaxLen = 60
            .SecondsLeft = .DefaultMaxLen
            tslblRecording.Text = LocString.EditorRecording(AppInfo.LocalLang) & " " & .SecondsLeft
        End With
        tslblRecording.Visible = True
        TimerRecording.Start()
    End Sub

    Private Sub TimerRecording_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerRecording.Tick
        Editor.Recording.SecondsLeft -= 1
        tslblRecording.Text = LocString.EditorRecording(AppInfo.LocalLang) & " " & Editor.Recording.SecondsLeft
        If Editor.Recording.SecondsLeft <= 0 Then Editor_Audio_StopRecording()
    End Sub

    ''' <summary>
    ''' Ends the recording, saves it as a wav file and adds that to the card side it was made for.
    ''' </summary>
    Private Sub Editor_Audio_StopRecording()
        Dim intResult As Integer

        TimerRecording.Stop()
        tslblRecording.Visible = False
        Editor.Recording.IsRecording = False
        Editor_Audio_Mci("stop rec")
        intResult = Editor_Audio_Mci("save rec """ & Editor.Recording.strTempFilePath & """")
        Editor_Audio_Mci("close rec")
        If intResult <> 0 Then
            ErrorHandler(1025, intResult, "", True, LocString.Error1025(AppInfo.LocalLang), "strTempFilePath = " & Editor.Recording.strTempFilePath)
            Exit Sub
        End If

        With Editor.Recording
            Editor_Audio_AddFile(.intFileIndex, .intCardIndex, .intCardSide, .strTempFilePath, 0)
            Try
                My.Computer.FileSystem.DeleteFile(.strTempFilePath)
            Catch ex As Exception
            End Try
        End With
    End Sub

    Private Sub tsbtnRenameAudio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnRenameAudio.Click
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCardIndex As Integer = Editor.Files(intFileIndex).CardIndex
        Dim intCardSide As Integer = Editor.Files(intFileIndex).CardSide
        Dim intIndex As Integer

        If lvAudioFiles.SelectedIndices.Count = 0 Then Exit Sub
        intIndex = lvAudioFiles.SelectedIndices(0)
        If Editor_Audio_EditNameAndComment(Editor_Audio_List(intFileIndex, intCardIndex, intCardSide)(intIndex)) Then
            Editor_ViewCard_LoadAudioToList(intFileIndex, intCardIndex, intCardSide)
            lvAudioFiles.Items(intIndex).Selected = True
            Editor_CardFile_ChangesMade(intFileIndex)
        End If
    End Sub

    Private Sub tsbtnRemoveAudio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnRemoveAudio.Click
        Dim intFileIndex As Integer = Editor.CurFileIndex

        If lvAudioFiles.SelectedIndices.Count = 0 Then Exit Sub
        If MsgBox(LocString.EditorRequestAudioRemoval(AppInfo.LocalLang), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Editor_Audio_Remove(intFileIndex, Editor.Files(intFileIndex).CardIndex, Editor.Files(intFileIndex).CardSide, lvAudioFiles.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Deletes an audio file of a card side. The later ones move down one place, files included, so
    ''' the member names stay free for the next one added.
    ''' </summary>
    Public Sub Editor_Audio_Remove(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intIndex As Integer)
        Dim arrList() As AudioListStruct = Editor_Audio_List(intFileIndex, intCardIndex, intCardSide)
        Dim strFile As String
        Dim i As Integer

        ' The file may still be open for playing.
        Editor_Audio_Mci("close snd")
        Try
            If My.Computer.FileSystem.FileExists(arrList(intIndex).File) Then My.Computer.FileSystem.DeleteFile(arrList(intIndex).File)
            For i = intIndex To arrList.Length - 2
                strFile = arrList(i).File
                My.Computer.FileSystem.MoveFile(arrList(i + 1).File, strFile)
                arrList(i) = arrList(i + 1)
                arrList(i).File = strFile
            Next i
        Catch ex As Exception
            ErrorHandler(1024, Err.Number, Err.Description, True, LocString.Error1024(AppInfo.LocalLang), "File = " & arrList(intIndex).File)
            Exit Sub
        End Try

        If arrList.Length = 1 Then
            arrList = Nothing
        Else
            ReDim Preserve arrList(arrList.Length - 2)
        End If
        Editor_Audio_SetList(intFileIndex, intCardIndex, intCardSide, arrList)

        If intFileIndex = Editor.CurFileIndex AndAlso intCardIndex = Editor.Files(intFileIndex).CardIndex AndAlso intCardSide = Editor.Files(intFileIndex).CardSide Then
            Editor_ViewCard_LoadAudioToList(intFileIndex, intCardIndex, intCardSide)
        End If
        Editor_CardFile_ChangesMade(intFileIndex)
    End Sub

    Private Sub lvAudioFiles_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAudioFiles.Resize
        ' The name takes a third of the width and the comment the rest, as the designer's 200 and 400.
        colFileName.Width = lvAudioFiles.ClientSize.Width \ 3
        colComment.Width = lvAudioFiles.ClientSize.Width - colFileName.Width
    End Sub

#End Region

End Class
