Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmExportToWord

    ''' <summary>
    ''' Exports the typed card range of the current file into a new Word document, one page per card
    ''' side at the chosen card size, and prints it when chkPrintDocument is ticked. Returns False
    ''' (the dialog stays open) when the range is not valid or Word cannot be started.
    ''' </summary>
    Private Function Export_Start() As Boolean
        Dim intFileIndex As Integer = Editor.CurFileIndex
        Dim intCards() As Integer = Export_GetCardRange(txtCardRange.Text, Editor.Files(intFileIndex).Cards.Length)
        Dim oWord As Word.Application
        Dim oRange As Word.Range

        If intCards Is Nothing Then
            MsgBox("Please enter a valid card range, e.g. 3, 8, 12-16.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Try
            oWord = New Word.Application
        Catch ex As Exception
            MsgBox("Microsoft Word could not be started: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

        tsProgBar.Maximum = intCards.Length
        tsProgBar.Visible = True
        tslblStatus.Text = My.Resources.MessageStrings.frmExportToHTML_Exporting

        'Page = card size, the same margin on all sides
        Dim oDoc As Word.Document = oWord.Documents.Add()
        Dim sngMargin As Single = oWord.MillimetersToPoints(numPageMargins.Value)
        Dim sngTextWidth As Single = oWord.MillimetersToPoints(numWidth.Value) - 2 * sngMargin
        Dim sngTextHeight As Single = oWord.MillimetersToPoints(numHeight.Value) - 2 * sngMargin
        With oDoc.PageSetup
            .PageWidth = oWord.MillimetersToPoints(numWidth.Value)
            .PageHeight = oWord.MillimetersToPoints(numHeight.Value)
            .TopMargin = sngMargin
            .BottomMargin = sngMargin
            .LeftMargin = sngMargin
            .RightMargin = sngMargin
        End With

        For i As Integer = 0 To intCards.Length - 1
            tsProgBar.Value = i
            Me.Refresh()
            With Editor.Files(intFileIndex).Cards(intCards(i))
                For intSide As Integer = 0 To 1 '0 = front, 1 = back; each side starts a new page
                    If i > 0 Or intSide > 0 Then Export_EndOfDocument(oDoc).InsertBreak(Word.WdBreakType.wdPageBreak)

                    If chkExportTitles.Checked Then
                        oRange = Export_EndOfDocument(oDoc)
                        oRange.InsertAfter(.Title)
                        oRange.Font.Bold = True
                        oRange.InsertParagraphAfter()
                    End If

                    'Card text with its formatting
                    Dim strTempFile As String = File_GetDecompressedFilePath(IIf(intSide = 0, .BodyFrontRTFFile, .BodyBackRTFFile))
                    Export_EndOfDocument(oDoc).InsertFile(strTempFile)
                    My.Computer.FileSystem.DeleteFile(strTempFile)

                    'Pictures, made smaller where they do not fit the page
                    Dim Images() As ImageListStruct = IIf(intSide = 0, .FrontImageList, .BackImageList)
                    If chkExportImages.Checked AndAlso Images IsNot Nothing AndAlso Images(0).File <> "" Then
                        For Each ImageItem As ImageListStruct In Images
                            Dim oShape As Word.InlineShape = oDoc.InlineShapes.AddPicture(ImageItem.File, False, True, Export_EndOfDocument(oDoc))
                            Dim sngScale As Single = Math.Min(1, Math.Min(sngTextWidth / oShape.Width, sngTextHeight / oShape.Height))
                            Dim sngHeight As Single = oShape.Height * sngScale
                            oShape.Width = oShape.Width * sngScale
                            oShape.Height = sngHeight
                            Export_EndOfDocument(oDoc).InsertParagraphAfter()
                        Next
                    End If

                    'Tables; row 0 and column 0 are emphasised as set for the table
                    Dim Tables() As TableListStruct = IIf(intSide = 0, .FrontTableList, .BackTableList)
                    If chkExportTables.Checked AndAlso Tables IsNot Nothing AndAlso Tables(0).Name IsNot Nothing Then
                        For Each TableItem As TableListStruct In Tables
                            Dim intRows As Integer = TableItem.CellContent.GetUpperBound(0) + 1
                            Dim oTable As Word.Table = oDoc.Tables.Add(Export_EndOfDocument(oDoc), intRows, TableItem.ColCount)
                            For intRow As Integer = 0 To intRows - 1
                                For intCol As Integer = 0 To TableItem.ColCount - 1
                                    oRange = oTable.Cell(intRow + 1, intCol + 1).Range
                                    oRange.Text = TableItem.CellContent(intRow, intCol)
                                    oRange.Font.Size = TableItem.FontSize
                                    oRange.Font.Bold = (intRow = 0 And TableItem.HighlightColHeaders) Or (intCol = 0 And TableItem.HighlightRowHeaders)
                                Next
                            Next
                            Export_EndOfDocument(oDoc).InsertParagraphAfter()
                        Next
                    End If

                    'References "key;author;title;edition;date;publisher;page", one line each
                    Dim References() As String = IIf(intSide = 0, .ReferencesFront, .ReferencesBack)
                    If chkExportRefs.Checked AndAlso References IsNot Nothing AndAlso References(0) IsNot Nothing Then
                        For Each strReference As String In References
                            oRange = Export_EndOfDocument(oDoc)
                            oRange.InsertAfter(String.Join(", ", strReference.Split(";"c).Where(Function(s) s <> "")))
                            oRange.InsertParagraphAfter()
                        Next
                    End If
                Next
            End With
        Next

        If chkPrintDocument.Checked Then oDoc.PrintOut()
        oWord.Visible = True

        tsProgBar.Visible = False
        tslblStatus.Text = ""
        Return True
    End Function

    'Empty range at the end of the document
    Private Function Export_EndOfDocument(ByVal oDoc As Word.Document) As Word.Range
        Dim oRange As Word.Range = oDoc.Content
        oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        Return oRange
    End Function

    ''' <summary>
    ''' Card indexes of a range typed as 1-based numbers and from-to pairs, e.g. "1-3, 5" gives 0, 1,
    ''' 2, 4. Nothing when a part is empty, not a number, reversed or outside 1 to intCardCount.
    ''' </summary>
    Private Function Export_GetCardRange(ByVal strRange As String, ByVal intCardCount As Integer) As Integer()
        Dim lstCards As New List(Of Integer)
        For Each strPart As String In strRange.Split(","c)
            Dim strBounds() As String = strPart.Split("-"c)
            Dim intFrom, intTo As Integer
            If strBounds.Length > 2 OrElse Not Integer.TryParse(strBounds(0).Trim, intFrom) OrElse _
               Not Integer.TryParse(strBounds(strBounds.Length - 1).Trim, intTo) Then Return Nothing
            If intFrom < 1 Or intTo > intCardCount Or intFrom > intTo Then Return Nothing
            For n As Integer = intFrom To intTo
                lstCards.Add(n - 1)
            Next
        Next
        Return lstCards.ToArray()
    End Function

End Class
