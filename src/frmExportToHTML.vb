''' <summary>
''' Exports the cards of one editor file as a static web page: an index.htm built from a chosen
''' template, with "audio" and "images" folders beside it. On load the form lists the templates, and
''' OK is enabled only while the output box names an existing folder. OK runs Export_Start, which
''' splits the template at marker comments into eleven fragments and appends the header once. It
''' then appends fragments with placeholders filled for each card side, copies media files into the
''' folders, adds the tail and writes the page. The caller must put the index of the file in
''' Editor.Files into Tag before the export runs.
''' </summary>
Public Class frmExportToHTML
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Export_Start reports its own errors in message boxes and returns, and the dialog then
        ' still closes with OK.
        Me.Export_Start()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmExportToHTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CmbTemplates_Fill()
    End Sub

    Private Sub CmbTemplates_Fill()
        ' GetFiles returns full paths, but only the bare names go into the combo. Export_Start
        ' joins the selected name to TemplateDir again, so the combo text must stay a plain file
        ' name.
        Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(AppInfo.Paths.TemplateDir, FileIO.SearchOption.SearchTopLevelOnly, "*.htm")

        cmbTemplates.Items.Clear()
        For i As Integer = 0 To files.Count - 1
            Me.cmbTemplates.Items.Add( _
                My.Computer.FileSystem.GetName(files.Item(i)) _
            )
        Next

        ' With no templates in the folder the combo stays empty and nothing is selected.
        If cmbTemplates.Items.Count > 0 Then cmbTemplates.SelectedIndex = 0

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With Me.FolderBrowserDialog
            .ShowNewFolderButton = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOutputPath.Text = .SelectedPath
            End If
        End With
    End Sub
    Private Sub txtOutputPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOutputPath.TextChanged
        Dim path As String = txtOutputPath.Text
        ' Runs on every keystroke and after Browse sets the text. Empty text or a folder that does
        ' not exist disables OK.
        btnOK.Enabled = My.Computer.FileSystem.DirectoryExists(path)
    End Sub

    Private Sub Export_Start()
        ' Tag is set by the code that opens the form. It is the index of the exported file in
        ' Editor.Files.
        Dim f As Integer = CInt(Me.Tag)
        Dim cardCount As Integer = Editor.Files(f).Cards.Length
        
        Dim templateHTML As String = My.Computer.FileSystem.ReadAllText( _
            My.Computer.FileSystem.CombinePath(AppInfo.Paths.TemplateDir, cmbTemplates.Text))
        ' Fragments 0 to 10 hold the pieces between the ten markers, and ti(0) to ti(9) hold the
        ' positions of those markers in the template.
        Dim templateFragments(10) As String

        Dim ti(9) As Integer
        Dim audioDir As String, imgDir As String
        Dim tTitle As String, tAuthor As String
        Dim tDescription As String, tAuthorEMail As String
        ' The hidden RichTextBox only turns each side's RTF into plain text. It is reused for
        ' every side, and each assignment replaces the previous content.
        Dim c As Integer,  tmpRTB As New RichTextBox
        Dim cEmptyCount As Integer = 0

        ' The value is set to the card index at the start of each card, so the last value shown is
        ' cardCount - 1.
        tsProgBar.Maximum = cardCount
        tsProgBar.Visible = True
        tslblStatus.Text = My.Resources.MessageStrings.frmExportToHTML_Exporting

        With txtOutputPath
            audioDir = My.Computer.FileSystem.CombinePath(.Text, "audio")
            imgDir = My.Computer.FileSystem.CombinePath(.Text, "images")
        End With

        ' Both media folders are created before any card is read, even when no card has media. A
        ' failure aborts the export before anything is written.
        If My.Computer.FileSystem.DirectoryExists(audioDir) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(audioDir)
            Catch ex As Exception
                MsgBox("Cannot create audio directory: " & audioDir, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

        If My.Computer.FileSystem.DirectoryExists(imgDir) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(imgDir)
            Catch ex As Exception
                MsgBox("Cannot create image directory: " & imgDir, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

        ' The template must contain each marker once, in this order: CARD, IMAGE, IMAGE#END,
        ' AUDIO, AUDIO#END, TABLE, TABLE#END, REFERENCE, REFERENCE#END, CARD#END. Each fragment
        ' runs from one marker to the next, and Replace strips the leading marker. A missing
        ' marker makes IndexOf return -1, and a marker out of order makes the length negative;
        ' either way Substring throws.
        ti(0) = templateHTML.IndexOf("<!-- ITERATE#CARD -->")
        templateFragments(0) = templateHTML.Substring(0, ti(0))

        ti(1) = templateHTML.IndexOf("<!-- ITERATE#IMAGE -->")
        ' Fragment 1 is the per-side header holding the card placeholders. Fragments 2, 4 and 8
        ' are repeated once per image, audio clip and reference. Fragments 3, 5, 7 and 9 are the
        ' fixed text between those runs.
        templateFragments(1) = templateHTML.Substring(ti(0), ti(1) - ti(0)).Replace("<!-- ITERATE#CARD -->", "")

        ti(2) = templateHTML.IndexOf("<!-- ITERATE#IMAGE#END -->")
        templateFragments(2) = templateHTML.Substring(ti(1), ti(2) - ti(1)).Replace("<!-- ITERATE#IMAGE -->", "")

        ti(3) = templateHTML.IndexOf("<!-- ITERATE#AUDIO -->")
        templateFragments(3) = templateHTML.Substring(ti(2), ti(3) - ti(2)).Replace("<!-- ITERATE#IMAGE#END -->", "")

        ti(4) = templateHTML.IndexOf("<!-- ITERATE#AUDIO#END -->")
        templateFragments(4) = templateHTML.Substring(ti(3), ti(4) - ti(3)).Replace("<!-- ITERATE#AUDIO -->", "")

        ti(5) = templateHTML.IndexOf("<!-- ITERATE#TABLE -->")
        templateFragments(5) = templateHTML.Substring(ti(4), ti(5) - ti(4)).Replace("<!-- ITERATE#AUDIO#END -->", "")

        ti(6) = templateHTML.IndexOf("<!-- ITERATE#TABLE#END -->")
        templateFragments(6) = templateHTML.Substring(ti(5), ti(6) - ti(5)).Replace("<!-- ITERATE#TABLE -->", "")

        ti(7) = templateHTML.IndexOf("<!-- ITERATE#REFERENCE -->")
        templateFragments(7) = templateHTML.Substring(ti(6), ti(7) - ti(6)).Replace("<!-- ITERATE#TABLE#END -->", "")

        ti(8) = templateHTML.IndexOf("<!-- ITERATE#REFERENCE#END -->")
        templateFragments(8) = templateHTML.Substring(ti(7), ti(8) - ti(7)).Replace("<!-- ITERATE#REFERENCE -->", "")

        ti(9) = templateHTML.IndexOf("<!-- ITERATE#CARD#END -->")
        templateFragments(9) = templateHTML.Substring(ti(8), ti(9) - ti(8)).Replace("<!-- ITERATE#REFERENCE#END -->", "")

        ' Fragment 10 is everything after the CARD#END marker. It is appended once, after the last
        ' card.
        templateFragments(10) = templateHTML.Substring(ti(9), Len(templateHTML) - ti(9)).Replace("<!-- ITERATE#CARD#END -->", "")

        tTitle = Me.HTMLEscape(Editor.Files(f).TargetFileName)
        tAuthor = Me.HTMLEscape(Editor.Files(f).Author)
        tDescription = Me.HTMLEscape(Editor.Files(f).Description)
        tAuthorEMail = txtAuthorEMail.Text

        ' The header is filled only once. Title, author and description are escaped, and the
        ' e-mail text is inserted exactly as typed.
        Dim outStr As String = templateFragments(0).Replace("$title", tTitle).Replace("$author", tAuthor).Replace("$description", tDescription).Replace("$email", tAuthorEMail)

        cEmptyCount = 0
        ' Each card yields up to two sections: j = 0 for the front and j = 1 for the back.
        For c = 0 To cardCount - 1
            tsProgBar.Value = c
            Me.Refresh()
            For j As Integer = 0 To 1
                ' When empty fronts are left out, each skipped front increases cEmptyCount. Later
                ' section numbers shift down by that count, so the anchors stay consecutive.
                If chkLeaveEmptyFrontSides.Checked AndAlso j = 0 AndAlso frmMain.Editor_CardSide_IsEmpty(f, c, 0) Then 'j=0 -> front, j=1->back
                    cEmptyCount += 1
                    Continue For
                End If

                ' Section index = 2c + j - cEmptyCount. With no skips, card 0 gives 0 and 1, and
                ' card 1 gives 2 and 3. If card 1's front is skipped, its back becomes 2 * 1 + 1 -
                ' 1 = 2 and card 2's front becomes 3.
                Dim strCardIndex As String = ((c * 2) + j - cEmptyCount).ToString
                Dim strNextIndex As String = ""
                Dim strPreviousIndex As String = ""

                ' The very first section links back to "centerbox". Every other section links to
                ' the anchor one below its own index.
                If c = 0 And j = 0 Then
                    strPreviousIndex = "centerbox"
                Else
                    strPreviousIndex = "card" & ((2 * c) + j - cEmptyCount - 1).ToString
                End If

                ' Only the back of the last card gets an empty next link. Every other section
                ' points to its own index + 1.
                If c = cardCount - 1 And j = 1 Then
                    strNextIndex = ""
                Else
                    strNextIndex = "card" & ((2 * c) - cEmptyCount + j + 1).ToString
                End If

                Dim cContent As String = ""
                Dim tmpRTFFile As String = ""
                Dim tmpRichText As String = ""

                Select Case j
                    ' The path returned here is read and then deleted, so each side works on its
                    ' own temporary file.
                    Case 0 : tmpRTFFile = File_GetDecompressedFilePath(Editor.Files(f).Cards(c).BodyFrontRTFFile)
                    Case 1 : tmpRTFFile = File_GetDecompressedFilePath(Editor.Files(f).Cards(c).BodyBackRTFFile)
                End Select
                tmpRichText = My.Computer.FileSystem.ReadAllText(tmpRTFFile)

                ' If the text is not valid RTF, setting Rtf throws and the raw file text is shown
                ' instead.
                Try
                    tmpRTB.Rtf = tmpRichText
                Catch ex As Exception
                    tmpRTB.Text = tmpRichText
                End Try

                ' Deleting right after reading keeps temporary files from building up, one per
                ' side.
                My.Computer.FileSystem.DeleteFile(tmpRTFFile)

                ' Only the plain text is kept, so fonts, colours and other formatting do not reach
                ' the HTML.
                cContent = Me.HTMLEscape(tmpRTB.Text)

                ' Card numbers are 1-based for display, while the index c and the media file names
                ' stay 0-based.
                Dim cNumber As String = (c + 1).ToString
                Dim cTitle As String = Me.HTMLEscape(Editor.Files(f).Cards(c).Title)
                Dim cSide As String = ""
                Select Case j
                    Case 0 : cSide = "Front"
                    Case 1 : cSide = "Back"
                End Select

                ' $cardtext is replaced last, so placeholder-like words inside the card text are
                ' not replaced again.
                outStr += (templateFragments(1).Replace("$previouscardindex", strPreviousIndex).Replace("$nextcardindex", strNextIndex).Replace( _
                          "$cardindex", strCardIndex).Replace("$cardno", cNumber).Replace("$cardside", cSide).Replace("$cardtitle", cTitle).Replace("$cardtext", cContent))

                Dim imgCount As Integer = 0
                Select Case j
                    ' A list counts only when it exists and its first entry has a file name. A
                    ' list whose first slot is empty is treated as having no images at all.
                    Case 0 : If Not Editor.Files(f).Cards(c).FrontImageList Is Nothing AndAlso Editor.Files(f).Cards(c).FrontImageList(0).File <> "" Then imgCount = Editor.Files(f).Cards(c).FrontImageList.Length
                    Case 1 : If Not Editor.Files(f).Cards(c).BackImageList Is Nothing AndAlso Editor.Files(f).Cards(c).BackImageList(0).File <> "" Then imgCount = Editor.Files(f).Cards(c).BackImageList.Length
                End Select

                Dim srcImage As String = ""
                Dim dstImage As String = "", imgAlt As String = ""
                For k As Integer = 0 To imgCount - 1
                    Select Case j
                        Case 0 : srcImage = Editor.Files(f).Cards(c).FrontImageList(k).File : imgAlt = Me.HTMLEscape(Editor.Files(f).Cards(c).FrontImageList(k).Name)
                        Case 1 : srcImage = Editor.Files(f).Cards(c).BackImageList(k).File : imgAlt = Me.HTMLEscape(Editor.Files(f).Cards(c).BackImageList(k).Name)
                    End Select

                    ' The name comes from card, side and slot, and ".jpg" is used whatever the
                    ' source format. CopyFile overwrites the file of an earlier export.
                    dstImage = My.Computer.FileSystem.CombinePath(imgDir, "image_" & c.ToString & "_" & j.ToString & "_" & k.ToString & ".jpg")
                    ' A missing source file is skipped silently, but the img tag below is still
                    ' written with the planned name. A failed copy shows a message and the export
                    ' goes on.
                    If My.Computer.FileSystem.FileExists(srcImage) Then
                        Try
                            My.Computer.FileSystem.CopyFile(srcImage, dstImage, True)
                        Catch ex As Exception
                            MsgBox("Cannot copy image: " & srcImage, MsgBoxStyle.Critical)
                        End Try
                    End If

                    ' The link is relative to index.htm and uses forward slashes, so the output
                    ' folder can be moved as a whole.
                    Dim htmlDstImg As String = "./images/" & My.Computer.FileSystem.GetName(dstImage)
                    outStr += (templateFragments(2).Replace("$imagesrc", htmlDstImg).Replace("$imagealt", imgAlt))

                Next
                outStr += (templateFragments(3))

                Dim acCount As Integer = 0
                Select Case j
                    ' Audio lists are counted by the same first-entry rule as images.
                    Case 0 : If Not Editor.Files(f).Cards(c).FrontAudioList Is Nothing AndAlso Editor.Files(f).Cards(c).FrontAudioList(0).File <> "" Then acCount = Editor.Files(f).Cards(c).FrontAudioList.Length
                    Case 1 : If Not Editor.Files(f).Cards(c).BackAudioList Is Nothing AndAlso Editor.Files(f).Cards(c).BackAudioList(0).File <> "" Then acCount = Editor.Files(f).Cards(c).BackAudioList.Length
                End Select

                Dim srcAudio As String = ""
                Dim dstAudio As String = "", acComment As String = ""

                For k As Integer = 0 To acCount - 1
                    Dim acType As Integer = 0
                    Select Case j
                        Case 0 : srcAudio = Editor.Files(f).Cards(c).FrontAudioList(k).File : acComment = Me.HTMLEscape(Editor.Files(f).Cards(c).FrontAudioList(k).Comment) : acType = Editor.Files(f).Cards(c).FrontAudioList(k).AudioType
                        Case 1 : srcAudio = Editor.Files(f).Cards(c).BackAudioList(k).File : acComment = Me.HTMLEscape(Editor.Files(f).Cards(c).BackAudioList(k).Comment) : acType = Editor.Files(f).Cards(c).BackAudioList(k).AudioType
                    End Select

                    ' Only types 0 and 1 choose a name here: 0 gives .wav and 1 gives .mp3, both
                    ' built from the card, side and slot numbers.
                    Select Case acType
                        Case 0
                            dstAudio = My.Computer.FileSystem.CombinePath(audioDir, "audio_" & c.ToString & "_" & j.ToString & "_" & k.ToString) & ".wav"
                        Case 1
                            dstAudio = My.Computer.FileSystem.CombinePath(audioDir, "audio_" & c.ToString & "_" & j.ToString & "_" & k.ToString) & ".mp3"
                    End Select

                    ' A copy that fails only shows a message, and the link below is still written.
                    If My.Computer.FileSystem.FileExists(srcAudio) Then
                        Try
                            My.Computer.FileSystem.CopyFile(srcAudio, dstAudio, True)
                        Catch ex As Exception
                            MsgBox("Cannot copy audio file: " & srcAudio, MsgBoxStyle.Critical)
                        End Try
                    End If

                    Dim htmlDstAudio As String = "./audio/" & My.Computer.FileSystem.GetName(dstAudio)
                    outStr += (templateFragments(4).Replace("$audiocomment", acComment).Replace("$audiosrc", htmlDstAudio))

                Next

                outStr += (templateFragments(5))

                Dim tableCount As Integer = 0
                Select Case j
                    ' Tables use another emptiness test: a list counts when its first table has a
                    ' Name, even an empty one.
                    Case 0 : If Editor.Files(f).Cards(c).FrontTableList Is Nothing OrElse Editor.Files(f).Cards(c).FrontTableList(0).Name Is Nothing Then Exit Select Else tableCount = Editor.Files(f).Cards(c).FrontTableList.Length
                    Case 1 : If Editor.Files(f).Cards(c).BackTableList Is Nothing OrElse Editor.Files(f).Cards(c).BackTableList(0).Name Is Nothing Then Exit Select Else tableCount = Editor.Files(f).Cards(c).BackTableList.Length
                End Select

                ' The table markup is built here in code, cell by cell, rather than from a
                ' template fragment.
                Dim outTableStr As String
                For k As Integer = 0 To tableCount - 1
                    Dim colCount As Integer = 0
                    Dim rowCount As Integer = 0
                    Dim tName As String = ""
                    outTableStr = "<table>"

                    Select Case j
                        ' The row count comes from the first dimension of CellContent, and the
                        ' column count from ColCount. Row 0 is the header, and rows 1 to rowCount
                        ' - 1 form the body. For example, CellContent(2, 3) has upper bound 2, so
                        ' rowCount is 3 and body rows 1 and 2 follow the header.
                        Case 0 : tName = Editor.Files(f).Cards(c).FrontTableList(k).Name : colCount = Editor.Files(f).Cards(c).FrontTableList(k).ColCount : rowCount = Editor.Files(f).Cards(c).FrontTableList(k).CellContent.GetUpperBound(0) + 1
                            outTableStr += "<theader><tr>"
                            For m As Integer = 0 To colCount - 1
                                ' Each cell goes through HTMLEscape, so an empty cell becomes
                                ' &nbsp; and keeps its place in the grid.
                                outTableStr += "<td>" & Me.HTMLEscape(Editor.Files(f).Cards(c).FrontTableList(k).CellContent(0, m)) & "</td>"
                            Next
                            outTableStr += "</tr></theader>"
                            outTableStr += "<tbody>"
                            For m As Integer = 1 To rowCount - 1
                                outTableStr += "<tr>"
                                For n As Integer = 0 To colCount - 1
                                    outTableStr += "<td>" & Me.HTMLEscape(Editor.Files(f).Cards(c).FrontTableList(k).CellContent(m, n)) & "</td>"
                                Next
                                outTableStr += "</tr>"
                            Next
                            outTableStr += "</tbody>"

                        ' Mirrors the front-side branch for the back side's tables.
                        Case 1 : tName = Editor.Files(f).Cards(c).BackTableList(k).Name : colCount = Editor.Files(f).Cards(c).BackTableList(k).ColCount : rowCount = Editor.Files(f).Cards(c).BackTableList(k).CellContent.GetUpperBound(0) + 1
                            outTableStr += "<theader><tr>"
                            For m As Integer = 0 To colCount - 1
                                outTableStr += "<td>" & Me.HTMLEscape(Editor.Files(f).Cards(c).BackTableList(k).CellContent(0, m)) & "</td>"
                            Next
                            outTableStr += "</tr></theader>"
                            outTableStr += "<tbody>"
                            For m As Integer = 1 To rowCount - 1
                                outTableStr += "<tr>"
                                For n As Integer = 0 To colCount - 1
                                    outTableStr += "<td>" & Me.HTMLEscape(Editor.Files(f).Cards(c).BackTableList(k).CellContent(m, n)) & "</td>"
                                Next
                                outTableStr += "</tr>"
                            Next
                            outTableStr += "</tbody>"
                    End Select


                    outTableStr += "</table>"
                    outStr += outTableStr
                Next

                ' Fragment 7 holds whatever the template puts between the table section and the
                ' reference run.
                outStr += templateFragments(7)

                Dim refCount As Integer = 0
                Select Case j
                    ' References count only when the array exists and its first element is not
                    ' Nothing.
                    Case 0 : If Editor.Files(f).Cards(c).ReferencesFront Is Nothing OrElse Editor.Files(f).Cards(c).ReferencesFront(0) Is Nothing Then refCount = 0 Else refCount = Editor.Files(f).Cards(c).ReferencesFront.Length
                    Case 1 : If Editor.Files(f).Cards(c).ReferencesBack Is Nothing OrElse Editor.Files(f).Cards(c).ReferencesBack(0) Is Nothing Then refCount = 0 Else refCount = Editor.Files(f).Cards(c).ReferencesBack.Length
                End Select

                Dim outRef As String
                For k As Integer = 0 To refCount - 1
                    outRef = ""
                    Select Case j
                        Case 0 : outRef = Me.HTMLEscape(Editor.Files(f).Cards(c).ReferencesFront(k))
                        Case 1 : outRef = Me.HTMLEscape(Editor.Files(f).Cards(c).ReferencesBack(k))
                    End Select

                    ' Each reference is escaped and gets its own copy of fragment 8.
                    outStr += templateFragments(8).Replace("$reference", outRef)
                Next
                ' Fragment 9 closes this side's section before the next side or card starts.
                outStr += templateFragments(9)

            Next
        Next
        outStr += templateFragments(10)

        Dim targetFile As String = My.Computer.FileSystem.CombinePath(txtOutputPath.Text, "index.htm")
        Try
            ' Append is False, so an existing index.htm in the folder is replaced. A write failure
            ' only shows a message.
            My.Computer.FileSystem.WriteAllText(targetFile, outStr, False)
        Catch ex As Exception
            MsgBox("Cannot create target HTML file: " & targetFile, MsgBoxStyle.Critical)
        End Try

        ' The progress display is hidden after a successful run and also after a failed write.
        tsProgBar.Visible = False
        tslblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Converts plain text into HTML-safe markup one character at a time. Line feeds become breaks,
    ''' and quotes, ampersands and angle brackets become entities.
    ''' </summary>
    Public Function HTMLEscape(ByVal strText As String) As String
        Dim strOut As String = "", tmpChar As String, tmpOut As String

        ' In VB, comparing Nothing with "" is True, so both null and empty text return a
        ' non-breaking space. Empty titles and cells therefore still render.
        If strText = "" Then
            HTMLEscape = "&nbsp;"
            Exit Function
        End If

        For i As Integer = 0 To Len(strText) - 1
            tmpChar = strText.Substring(i, 1)

            Select Case AscW(tmpChar)
                ' LF becomes a break and CR is dropped, so a Windows CRLF pair gives exactly one
                ' <br />.
                Case 10 : tmpOut = "<br />"
                Case 13 : tmpOut = ""
                Case 34 : tmpOut = "&quot;"
                Case 38 : tmpOut = "&amp;"
                Case 39 : tmpOut = "&#39;"
                Case 60 : tmpOut = "&lt;"
                Case 62 : tmpOut = "&gt;"
                ' Characters above 127 become numeric references, for example "é" becomes
                ' "&#233;". AscW works on UTF-16 code units, so a surrogate pair comes out as two
                ' references.
                Case Is > 127 : tmpOut = "&#" & AscW(tmpChar).ToString & ";"
                ' All other ASCII characters, including tabs, pass through unchanged.
                Case Else : tmpOut = tmpChar
            End Select
            strOut += tmpOut
        Next
        Return strOut
    End Function

End Class
