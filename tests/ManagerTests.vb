Imports GarroNia

Public Class ManagerTests

    ''' <summary>
    ''' Builds one item per value, with "x" in column 0 and the value in column 1. It sorts them
    ''' with ListViewItemComparer and returns the chosen column in the new order.
    ''' </summary>
    Private Function SortedColumn(ByVal intColumn As Integer, ByVal Order As SortOrder, ByVal ParamArray strValues() As String) As String()
        Dim lviItems As List(Of ListViewItem) = strValues.Select(Function(s) New ListViewItem({"x", s})).ToList()
        lviItems.Sort(Function(a, b) New ListViewItemComparer(intColumn, Order).Compare(a, b))
        Return lviItems.Select(Function(i) i.SubItems(intColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub ComparerSortsTextNumbersAndDatesBothWays()
        ' The dates are written in the current culture's short format, as the comparer will see
        ' them.
        Dim strDates() As String = {New Date(2026, 2, 1).ToShortDateString(), New Date(2025, 12, 31).ToShortDateString(), New Date(2026, 1, 15).ToShortDateString()}
        ' Case is not part of the order, so "Banana" falls between "apple" and "cherry".
        Assert.Equal({"apple", "Banana", "cherry"}, SortedColumn(1, SortOrder.Ascending, "cherry", "apple", "Banana"))
        ' The values are compared as numbers. As text, "100" would come before "9".
        Assert.Equal({"9", "10", "100"}, SortedColumn(1, SortOrder.Ascending, "100", "9", "10"))
        Assert.Equal({"100", "10", "9"}, SortedColumn(1, SortOrder.Descending, "100", "9", "10"))
        ' In date order 2025-12-31 comes first, then 2026-01-15, then 2026-02-01, which gives
        ' indices 1, 2, 0.
        Assert.Equal({strDates(1), strDates(2), strDates(0)}, SortedColumn(1, SortOrder.Ascending, strDates))
        Assert.Equal({strDates(0), strDates(2), strDates(1)}, SortedColumn(1, SortOrder.Descending, strDates))
    End Sub

    <Fact>
    Public Sub ComparerSortsGermanDatesAsDates()
        Dim ciOld As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is changed for this thread only and restored in Finally, so later tests keep
        ' their own culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ' 15.12.2025 must not be read as the number 15122025.
            Assert.Equal({"15.12.2025", "01.02.2026"}, SortedColumn(1, SortOrder.Ascending, "01.02.2026", "15.12.2025"))
            ' With a comma as the decimal sign, "0,5" is 0.5 and "1,67" is 1.67.
            Assert.Equal({"0,5", "1,67"}, SortedColumn(1, SortOrder.Ascending, "1,67", "0,5"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ciOld
        End Try
    End Sub

    ''' <summary>Two folders MgrA (with Verbs.spbox) and MgrB in the user folder, shown in Manager mode.</summary>
    Private Function SetUpFolders(ByVal frmMainForm As frmMain) As String()
        Dim strA As String = Path.Combine(AppInfo.Paths.UserBaseDir, "MgrA")
        Dim strB As String = Path.Combine(AppInfo.Paths.UserBaseDir, "MgrB")
        Directory.CreateDirectory(strA)
        Directory.CreateDirectory(strB)
        ' An empty file is enough for it to be listed as a card file.
        File.WriteAllText(Path.Combine(strA, "Verbs.spbox"), "")
        frmMainForm.App_ModeChange(AppModes.Manager)
        frmMainForm.Manager_Refresh()
        Return {strA, strB}
    End Function

    ''' <summary>
    ''' Returns to Welcome first, then deletes both folders with their contents.
    ''' </summary>
    Private Sub TearDown(ByVal frmMainForm As frmMain, ByVal strFolders() As String)
        frmMainForm.App_ModeChange(AppModes.Welcome)
        For Each strFolder As String In strFolders
            If Directory.Exists(strFolder) Then Directory.Delete(strFolder, True)
        Next
    End Sub

    Private Sub SelectFile(ByVal frmMainForm As frmMain, ByVal strName As String)
        frmMainForm.lvFiles.SelectedItems.Clear()
        frmMainForm.lvFiles.Items.Cast(Of ListViewItem).First(Function(i) i.Text = strName).Selected = True
        ' ListView makes Copy and Delete act on the selected files. The folder test sets TreeView
        ' instead, to act on the current folder.
        Manager.LastControlSelected = ManagerControls.ListView
    End Sub

    <Fact>
    Public Sub CardFileCopyPasteRenameDelete()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim strFolders() As String = SetUpFolders(frmMainForm)
        Dim strAccepted As String = ""
        Try
            frmMainForm.Manager_SetNewRecentFolder(strFolders(0))
            SelectFile(frmMainForm, "Verbs.spbox")
            frmMainForm.Manager_Copy()
            frmMainForm.Manager_SetNewRecentFolder(strFolders(1))
            ' The paste goes into the current folder, MgrB, and the source file stays in MgrA.
            frmMainForm.Manager_Paste()
            Assert.True(File.Exists(Path.Combine(strFolders(0), "Verbs.spbox")))
            Assert.True(File.Exists(Path.Combine(strFolders(1), "Verbs.spbox")))

            ' The new name is given without its extension, and strAccepted receives it with
            ' ".spbox" added.
            frmMainForm.Manager_RenameFile(Path.Combine(strFolders(1), "Verbs.spbox"), "Nouns", , strAccepted)
            Assert.Equal("Nouns.spbox", strAccepted)
            ' The list is refreshed so the renamed file can be selected by its new name.
            frmMainForm.Manager_FileListRefresh()
            SelectFile(frmMainForm, "Nouns.spbox")
            frmMainForm.Manager_Delete()
            Assert.Empty(Directory.GetFiles(strFolders(1)))
        Finally
            TearDown(frmMainForm, strFolders)
        End Try
    End Sub

    <Fact>
    Public Sub FolderCopyPasteRenameDelete()
        Dim frmMainForm As frmMain = TestApp.Start()
        Dim strFolders() As String = SetUpFolders(frmMainForm)
        Dim strCopy As String = Path.Combine(strFolders(1), "MgrA")
        Try
            frmMainForm.Manager_SetNewRecentFolder(strFolders(0))
            Manager.LastControlSelected = ManagerControls.TreeView
            frmMainForm.Manager_Copy()
            frmMainForm.Manager_SetNewRecentFolder(strFolders(1))
            frmMainForm.Manager_Paste()
            ' Pasting a folder copies it with its files, giving MgrB\MgrA\Verbs.spbox.
            Assert.True(File.Exists(Path.Combine(strCopy, "Verbs.spbox")))
            ' The rebuilt tree selects the current folder again.
            Assert.Equal("MgrB", frmMainForm.tvFolders.SelectedNode.Text)

            frmMainForm.Manager_SetNewRecentFolder(strCopy)
            frmMainForm.Manager_FolderRename("", "Lang")
            Assert.True(File.Exists(Path.Combine(strFolders(1), "Lang", "Verbs.spbox")))
            ' With TreeView as the last control, Delete removes the current folder, and
            ' RecentFolder moves to its parent MgrB.
            frmMainForm.Manager_Delete()
            Assert.Empty(Directory.GetDirectories(strFolders(1)))
            ' GetFullPath puts both paths in the same form before they are compared.
            Assert.Equal(strFolders(1), Path.GetFullPath(Manager.RecentFolder))
        Finally
            TearDown(frmMainForm, strFolders)
        End Try
    End Sub

End Class
