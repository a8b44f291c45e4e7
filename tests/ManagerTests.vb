Imports GarroNia

Public Class ManagerTests

    Private Function SortedColumn(ByVal intColumn As Integer, ByVal Order As SortOrder, ByVal ParamArray strValues() As String) As String()
        Dim lviItems As List(Of ListViewItem) = strValues.Select(Function(s) New ListViewItem({"x", s})).ToList()
        lviItems.Sort(Function(a, b) New ListViewItemComparer(intColumn, Order).Compare(a, b))
        Return lviItems.Select(Function(i) i.SubItems(intColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub ComparerSortsTextNumbersAndDatesBothWays()
        Dim strDates() As String = {New Date(2026, 2, 1).ToShortDateString(), New Date(2025, 12, 31).ToShortDateString(), New Date(2026, 1, 15).ToShortDateString()}
        Assert.Equal({"apple", "Banana", "cherry"}, SortedColumn(1, SortOrder.Ascending, "cherry", "apple", "Banana"))
        Assert.Equal({"9", "10", "100"}, SortedColumn(1, SortOrder.Ascending, "100", "9", "10"))
        Assert.Equal({"100", "10", "9"}, SortedColumn(1, SortOrder.Descending, "100", "9", "10"))
        Assert.Equal({strDates(1), strDates(2), strDates(0)}, SortedColumn(1, SortOrder.Ascending, strDates))
        Assert.Equal({strDates(0), strDates(2), strDates(1)}, SortedColumn(1, SortOrder.Descending, strDates))
    End Sub

    <Fact>
    Public Sub ComparerSortsGermanDatesAsDates()
        Dim ciOld As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ' 15.12.2025 must not be read as the number 15122025.
            Assert.Equal({"15.12.2025", "01.02.2026"}, SortedColumn(1, SortOrder.Ascending, "01.02.2026", "15.12.2025"))
            Assert.Equal({"0,5", "1,67"}, SortedColumn(1, SortOrder.Ascending, "1,67", "0,5"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ciOld
        End Try
    End Sub

End Class
