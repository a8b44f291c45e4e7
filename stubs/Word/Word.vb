' Stand-in for Microsoft Word's interop assembly (Microsoft.Office.Interop.Word): there is no Word and
' no COM here. It holds only the members GarroNia's Word export calls. The document is kept here and
' written as an RTF file, <temp folder>/Word/<document name>.rtf, when Word is made visible (shown to
' the user) or the document is printed (there is no printer, so the print is that file).
Imports System.Drawing
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Word

    Public Enum WdCollapseDirection
        wdCollapseEnd = 0
        wdCollapseStart = 1
    End Enum

    Public Enum WdBreakType
        wdPageBreak = 7
    End Enum

    Public Class Application
        Public ReadOnly Property Documents As New Documents

        ' Showing Word shows its documents: each is written to its file.
        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                ' Setting False does nothing here, and the property cannot be read. In Word,
                ' Visible can be read and written, and False hides the window.
                If value Then Documents.Items.ForEach(Sub(d) d.Save())
            End Set
        End Property

        Public Function MillimetersToPoints(ByVal Millimeters As Single) As Single
            Return Millimeters * 72 / 25.4F
        End Function
    End Class

    Public Class Documents
        Friend ReadOnly Items As New List(Of Document)
        Private Shared intCount As Integer

        Public Function Add() As Document
            intCount += 1
            Dim doc As New Document("Document" & intCount)
            Items.Add(doc)
            Return doc
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property Name As String
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property InlineShapes As InlineShapes
        Public ReadOnly Property Tables As Tables
        ' The content, one piece of RTF each; fonts and colours of inserted RTF files are renumbered into these tables.
        Friend ReadOnly Items As New List(Of Item)
        Friend ReadOnly Fonts As New List(Of String) From {"\fswiss Arial;"}
        Friend ReadOnly Colors As New List(Of String)

        Friend Sub New(ByVal strName As String)
            Name = strName
            InlineShapes = New InlineShapes(Me)
            Tables = New Tables(Me)
        End Sub

        ''' <summary>
        ''' An unsaved document here still has a path: the temp folder's Word subfolder, then its
        ''' name with .rtf. In Word, an unsaved document's FullName is just its Name, with no
        ''' folder.
        ''' </summary>
        Public ReadOnly Property FullName As String
            Get
                Return Path.Combine(Path.GetTempPath(), "Word", Name & ".rtf")
            End Get
        End Property

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, Items, 0, Items.Count)
            End Get
        End Property

        Public Sub PrintOut()
            Save()
        End Sub

        Friend Sub Save()
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl")
            For i As Integer = 0 To Fonts.Count - 1
                sb.Append("{\f" & i & Fonts(i) & "}")
            Next
            sb.Append("}{\colortbl;" & String.Concat(Colors.Select(Function(c) c & ";")) & "}" & vbCrLf)
            With PageSetup
                sb.Append("\paperw" & Twips(.PageWidth) & "\paperh" & Twips(.PageHeight) & "\margl" & Twips(.LeftMargin) & _
                          "\margr" & Twips(.RightMargin) & "\margt" & Twips(.TopMargin) & "\margb" & Twips(.BottomMargin) & vbCrLf)
            End With
            sb.Append("\pard\plain\f0\fs24 ")
            Items.ForEach(Sub(item) sb.Append(item.Render()))
            sb.Append("}")
            Directory.CreateDirectory(Path.GetDirectoryName(FullName))
            File.WriteAllText(FullName, sb.ToString, Rtf.Latin1)
        End Sub

        Friend Shared Function Twips(ByVal sngPoints As Single) As Integer
            Return CInt(sngPoints * 20)
        End Function
    End Class

    Public Class PageSetup
        Public Property PageWidth As Single = 612
        Public Property PageHeight As Single = 792
        Public Property TopMargin As Single = 72
        Public Property BottomMargin As Single = 72
        Public Property LeftMargin As Single = 90
        Public Property RightMargin As Single = 90
    End Class

    ' A place in the document: the items from Start up to End of one item list (the document's or a table cell's).
    Public Class Range
        Private ReadOnly Doc As Document
        Friend ReadOnly Items As List(Of Item)
        Friend Start, [End] As Integer

        Friend Sub New(ByVal d As Document, ByVal lst As List(Of Item), ByVal intStart As Integer, ByVal intEnd As Integer)
            Doc = d : Items = lst : Start = intStart : [End] = intEnd
        End Sub

        Public Sub Collapse(Optional ByVal Direction As WdCollapseDirection = WdCollapseDirection.wdCollapseStart)
            If Direction = WdCollapseDirection.wdCollapseEnd Then Start = [End] Else [End] = Start
        End Sub

        ' The range grows to hold what is inserted after it.
        Public Sub InsertAfter(ByVal Text As String)
            Insert(New TextItem(Text))
        End Sub

        Public Sub InsertParagraphAfter()
            Insert(New Item("\par" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Type is ignored: each call adds a page break after the range and then collapses to its
        ''' end. Word inserts a break of the given type, and it replaces the range when the range is
        ''' not collapsed.
        ''' </summary>
        Public Sub InsertBreak(ByVal Type As WdBreakType)
            Insert(New Item("\page" & vbCrLf))
            Collapse(WdCollapseDirection.wdCollapseEnd)
        End Sub

        ' An RTF file keeps its formatting; any other file goes in as text. An empty file inserts nothing.
        Public Sub InsertFile(ByVal FileName As String)
            Dim strText As String = File.ReadAllText(FileName, Rtf.Latin1)
            If strText = "" Then Exit Sub
            If strText.StartsWith("{\rtf") Then Insert(New Item(Rtf.Import(Doc, strText))) Else Insert(New TextItem(strText))
        End Sub

        Friend Sub Insert(ByVal item As Item)
            Items.Insert([End], item)
            [End] += 1
        End Sub

        Public WriteOnly Property Text As String
            Set(ByVal value As String)
                Dim itemNew As New TextItem(value)
                Dim itemOld As TextItem = Items.Skip(Start).Take([End] - Start).OfType(Of TextItem).FirstOrDefault()
                If itemOld IsNot Nothing Then itemNew.Bold = itemOld.Bold : itemNew.Size = itemOld.Size
                Items.RemoveRange(Start, [End] - Start)
                Items.Insert(Start, itemNew)
                [End] = Start + 1
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                ' Only plain-text pieces in the range take Bold and Size. RTF inserted by
                ' InsertFile, tables and pictures keep their own formatting, whereas Word's Font
                ' applies to all text in the range.
                Return New Font(Items.Skip(Start).Take([End] - Start).OfType(Of TextItem).ToList())
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly TextItems As List(Of TextItem)

        Friend Sub New(ByVal lst As List(Of TextItem))
            TextItems = lst
        End Sub

        ' Word's Bold is an Integer: 0 = off, True (-1) = on.
        Public WriteOnly Property Bold As Integer
            Set(ByVal value As Integer)
                TextItems.ForEach(Sub(t) t.Bold = (value <> 0))
            End Set
        End Property

        Public WriteOnly Property Size As Single
            Set(ByVal value As Single)
                TextItems.ForEach(Sub(t) t.Size = value)
            End Set
        End Property
    End Class

    Public Class InlineShapes
        Private ReadOnly Doc As Document

        Friend Sub New(ByVal d As Document)
            Doc = d
        End Sub

        ' The picture goes in at the end of the range (at the end of the document without one), at its own size.
        Public Function AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = Nothing, _
                                   Optional ByVal SaveWithDocument As Object = Nothing, Optional ByVal Range As Object = Nothing) As InlineShape
            ' LinkToFile and SaveWithDocument are ignored, so the picture is always embedded. A
            ' range that is not collapsed is kept, with the picture after it, where Word replaces
            ' that range with the picture.
            Dim shape As New InlineShape(FileName)
            If Range Is Nothing Then Range = Doc.Content
            CType(Range, Range).Insert(shape)
            Return shape
        End Function
    End Class

    ' A picture, stored as PNG; Width and Height in points.
    Public Class InlineShape
        Inherits Item
        Private ReadOnly bytPng() As Byte
        Private ReadOnly intPixelWidth, intPixelHeight As Integer
        Public Property Width As Single
        Public Property Height As Single

        Friend Sub New(ByVal strFile As String)
            MyBase.New("")
            Using fs As New FileStream(strFile, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs), ms As New MemoryStream
                intPixelWidth = img.Width : intPixelHeight = img.Height
                ' A resolution that reads 0 is taken at the screen's 96 dpi.
                Width = img.Width * 72 / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96)
                Height = img.Height * 72 / If(img.VerticalResolution > 0, img.VerticalResolution, 96)
                img.Save(ms, Imaging.ImageFormat.Png)
                bytPng = ms.ToArray()
            End Using
        End Sub

        Friend Overrides Function Render() As String
            Return "{\pict\pngblip\picw" & intPixelWidth & "\pich" & intPixelHeight & "\picwgoal" & Document.Twips(Width) & _
                   "\pichgoal" & Document.Twips(Height) & vbCrLf & BitConverter.ToString(bytPng).Replace("-", "") & "}"
        End Function
    End Class

    Public Class Tables
        Private ReadOnly Doc As Document

        Friend Sub New(ByVal d As Document)
            Doc = d
        End Sub

        ' The table goes in at the end of the range, its columns share the width between the margins.
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            ' A range that is not collapsed is kept and the table follows it, where Word replaces
            ' that range with the table.
            Dim tbl As New Table(Doc, NumRows, NumColumns)
            Range.Insert(tbl)
            Return tbl
        End Function
    End Class

    Public Class Table
        Inherits Item
        Private ReadOnly Doc As Document
        Private ReadOnly Cells(,) As List(Of Item)

        Friend Sub New(ByVal d As Document, ByVal intRows As Integer, ByVal intCols As Integer)
            MyBase.New("")
            Doc = d
            ReDim Cells(intRows - 1, intCols - 1)
            For r As Integer = 0 To intRows - 1
                For c As Integer = 0 To intCols - 1
                    Cells(r, c) = New List(Of Item) From {New TextItem("")}
                Next
            Next
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(New Range(Doc, Cells(Row - 1, Column - 1), 0, Cells(Row - 1, Column - 1).Count))
        End Function

        Friend Overrides Function Render() As String
            Dim sb As New StringBuilder
            Dim intCols As Integer = Cells.GetLength(1)
            Dim intWidth As Integer = Document.Twips(Doc.PageSetup.PageWidth - Doc.PageSetup.LeftMargin - Doc.PageSetup.RightMargin) \ intCols
            For r As Integer = 0 To Cells.GetLength(0) - 1
                sb.Append("\trowd\trgaph108")
                For c As Integer = 1 To intCols
                    sb.Append("\clbrdrt\brdrs\clbrdrl\brdrs\clbrdrb\brdrs\clbrdrr\brdrs\cellx" & (c * intWidth))
                Next
                sb.Append("\pard\intbl ")
                For c As Integer = 0 To intCols - 1
                    Cells(r, c).ForEach(Sub(item) sb.Append(item.Render()))
                    sb.Append("\cell ")
                Next
                sb.Append("\row" & vbCrLf)
            Next
            Return sb.ToString & "\pard "
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Property Range As Range

        Friend Sub New(ByVal rng As Range)
            Range = rng
        End Sub
    End Class

    ' A piece of the document as RTF.
    Public Class Item
        Private ReadOnly strRtf As String

        Friend Sub New(ByVal strRtfText As String)
            strRtf = strRtfText
        End Sub

        Friend Overridable Function Render() As String
            Return strRtf
        End Function
    End Class

    ' Plain text with its font settings.
    Friend Class TextItem
        Inherits Item
        Friend Text As String
        Friend Bold As Boolean
        Friend Size As Single

        Friend Sub New(ByVal strText As String)
            MyBase.New("")
            Text = strText
        End Sub

        Friend Overrides Function Render() As String
            Return "{" & If(Bold, "\b", "") & If(Size > 0, "\fs" & CInt(Size * 2), "") & " " & Rtf.Escape(Text) & "}"
        End Function
    End Class

    Friend Module Rtf
        Friend ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        Friend Function Escape(ByVal strText As String) As String
            Dim sb As New StringBuilder
            For Each ch As Char In If(strText, "").Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\" & ch)
                    Case vbCr : sb.Append("\par ")
                    Case vbTab : sb.Append("\tab ")
                    Case Else
                        If AscW(ch) > 127 Then sb.Append("\u" & CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?") Else sb.Append(ch)
                End Select
            Next
            Return sb.ToString
        End Function

        ' Returns the body of an RTF file as one group, its fonts and colours added to the document's tables.
        Friend Function Import(ByVal doc As Document, ByVal strRtf As String) As String
            Dim mapFonts As New Dictionary(Of String, Integer)
            For Each m As Match In Regex.Matches(Group(strRtf, "{\fonttbl"), "\\f(\d+)([^;]*;)")
                mapFonts(m.Groups(1).Value) = doc.Fonts.Count
                doc.Fonts.Add(m.Groups(2).Value)
            Next
            Dim mapColors As New List(Of Integer)
            Dim strColors As String = Group(strRtf, "{\colortbl")
            If strColors <> "" Then
                For Each strColor As String In strColors.Substring(10, strColors.Length - 11).Split(";"c).Reverse().Skip(1).Reverse()
                    If strColor.Trim = "" Then
                        mapColors.Add(0)
                    Else
                        doc.Colors.Add(strColor.Trim)
                        mapColors.Add(doc.Colors.Count)
                    End If
                Next
            End If

            Dim strBody As String = strRtf.Substring(0, strRtf.LastIndexOf("}"))
            For Each strDest As String In {"{\fonttbl", "{\colortbl", "{\stylesheet", "{\info", "{\*\generator"}
                Dim strGroup As String = Group(strBody, strDest)
                If strGroup <> "" Then strBody = strBody.Replace(strGroup, "")
            Next
            strBody = Regex.Replace(strBody, "^\{\\rtf1|\\(ansicpg\d+|ansi|deff-?\d+|deflang\d+)(?![a-z])", "")
            strBody = Regex.Replace(strBody, "\\f(\d+)", Function(m) If(mapFonts.ContainsKey(m.Groups(1).Value), "\f" & mapFonts(m.Groups(1).Value), "\f0"))
            strBody = Regex.Replace(strBody, "\\(cf|cb|highlight)(\d+)", Function(m) "\" & m.Groups(1).Value & If(CInt(m.Groups(2).Value) < mapColors.Count, mapColors(CInt(m.Groups(2).Value)), 0))
            If Not strBody.TrimEnd().EndsWith("\par") Then strBody &= "\par"
            Return "{" & strBody & "}" & vbCrLf
        End Function

        ' The group that starts with strStart, braces included, or "".
        Private Function Group(ByVal strRtf As String, ByVal strStart As String) As String
            Dim intStart As Integer = strRtf.IndexOf(strStart)
            If intStart < 0 Then Return ""
            Dim intDepth As Integer = 0
            For i As Integer = intStart To strRtf.Length - 1
                Select Case strRtf(i)
                    Case "\"c : i += 1
                    Case "{"c : intDepth += 1
                    Case "}"c
                        intDepth -= 1
                        If intDepth = 0 Then Return strRtf.Substring(intStart, i - intStart + 1)
                End Select
            Next
            Return ""
        End Function
    End Module

End Namespace
