''' <summary>
''' Sorts ListView rows by one column: dates as dates, numbers as numbers, all else as text.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private intColumn As Integer
    Private SortOrder As SortOrder

    Public Sub New(ByVal column As Integer)
        Me.New(column, SortOrder.Ascending)
    End Sub

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        intColumn = column
        SortOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim strX As String = ColumnText(x)
        Dim strY As String = ColumnText(y)
        Dim intResult As Integer
        Dim dblX, dblY As Double
        Dim datX, datY As Date

        ' Float takes no group separators, so a date such as 15.12.2025 is not read as a number.
        If Double.TryParse(strX, Globalization.NumberStyles.Float, Nothing, dblX) And Double.TryParse(strY, Globalization.NumberStyles.Float, Nothing, dblY) Then
            intResult = dblX.CompareTo(dblY)
        ElseIf Date.TryParse(strX, datX) And Date.TryParse(strY, datY) Then
            intResult = datX.CompareTo(datY)
        Else
            intResult = String.Compare(strX, strY, StringComparison.CurrentCultureIgnoreCase)
        End If
        If SortOrder = SortOrder.Descending Then intResult = -intResult
        Return intResult
    End Function

    Private Function ColumnText(ByVal item As Object) As String
        Dim lvItem As ListViewItem = CType(item, ListViewItem)
        If intColumn < lvItem.SubItems.Count Then Return lvItem.SubItems(intColumn).Text
        Return ""
    End Function

End Class
