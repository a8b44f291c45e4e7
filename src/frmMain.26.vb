Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Tags "

    ''' <summary>
    ''' Counts a tag in the file's list of all tags: Count is the number of cards that carry it.
    ''' A new name gets Count = 1 (in a blank slot if there is one).
    ''' </summary>
    Public Sub Editor_TagsFileList_AddItem(ByVal intFileIndex As Integer, ByVal strTag As String)
        Dim i As Integer
        Dim intFree As Integer = -1
        With Editor.Files(intFileIndex)
            For i = 0 To .TagsAll.Length - 1
                If LCase(Trim(.TagsAll(i).Name)) = LCase(Trim(strTag)) Then
                    .TagsAll(i).Count += 1
                    Exit Sub
                End If
                If intFree = -1 And Len(Trim(.TagsAll(i).Name)) = 0 Then intFree = i
            Next
            If intFree = -1 Then
                intFree = .TagsAll.Length
                ReDim Preserve .TagsAll(intFree)
            End If
            .TagsAll(intFree).Name = strTag
            .TagsAll(intFree).Count = 1
        End With
    End Sub

    ''' <summary>
    ''' Lowers a tag's count; at 0 no card carries it and it leaves the file's list.
    ''' </summary>
    Public Sub Editor_TagsFileList_RemoveItem(ByVal intFileIndex As Integer, ByVal strTag As String)
        Dim i As Integer
        With Editor.Files(intFileIndex)
            For i = 0 To .TagsAll.Length - 1
                If LCase(Trim(.TagsAll(i).Name)) = LCase(Trim(strTag)) Then
                    .TagsAll(i).Count -= 1
                    If .TagsAll(i).Count <= 0 Then
                        Dim lstTags As New List(Of TagsAllStruct)(.TagsAll)
                        lstTags.RemoveAt(i)
                        .TagsAll = lstTags.ToArray()
                    End If
                    Exit Sub
                End If
            Next
        End With
    End Sub

    ''' <summary>Puts a tag on a card unless the card has it already.</summary>
    Public Sub Editor_TagsCardList_AddItem(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal strTag As String)
        With Editor.Files(intFileIndex).Cards(intCardIndex)
            If Editor_TagsCardList_IndexOf(.Tags, strTag) >= 0 Then Exit Sub
            ' ReDim Preserve makes a new array, so a Tags array shared with a copied card stays apart.
            If .Tags Is Nothing Then
                ReDim .Tags(0)
            Else
                ReDim Preserve .Tags(.Tags.Length)
            End If
            .Tags(.Tags.Length - 1) = strTag
        End With
        Editor_CardFile_ChangesMade(intFileIndex)
    End Sub

    Public Sub Editor_TagsCardList_RemoveItem(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal strTag As String)
        With Editor.Files(intFileIndex).Cards(intCardIndex)
            Dim i As Integer = Editor_TagsCardList_IndexOf(.Tags, strTag)
            If i < 0 Then Exit Sub
            Dim lstTags As New List(Of String)(.Tags)
            lstTags.RemoveAt(i)
            .Tags = lstTags.ToArray()
        End With
        Editor_CardFile_ChangesMade(intFileIndex)
    End Sub

    ''' <summary>
    ''' A tag ticked or unticked in a tag list (frmMain.lvTags, frmTags.lvTags): on or off the
    ''' card, and counted in the file's list.
    ''' </summary>
    Public Sub Editor_TagsCardList_SetItem(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal strTag As String, ByVal bolChecked As Boolean)
        If bolChecked Then
            If Editor_TagsCardList_IndexOf(Editor.Files(intFileIndex).Cards(intCardIndex).Tags, strTag) >= 0 Then Exit Sub
            Editor_TagsCardList_AddItem(intFileIndex, intCardIndex, strTag)
            Editor_TagsFileList_AddItem(intFileIndex, strTag)
        Else
            If Editor_TagsCardList_IndexOf(Editor.Files(intFileIndex).Cards(intCardIndex).Tags, strTag) < 0 Then Exit Sub
            Editor_TagsCardList_RemoveItem(intFileIndex, intCardIndex, strTag)
            Editor_TagsFileList_RemoveItem(intFileIndex, strTag)
        End If
    End Sub

    ''' <summary>Position of a tag in a card's Tags (trimmed, any case), or -1.</summary>
    Private Function Editor_TagsCardList_IndexOf(ByVal strTags() As String, ByVal strTag As String) As Integer
        If strTags Is Nothing Then Return -1
        For i As Integer = 0 To strTags.Length - 1
            If LCase(Trim(strTags(i))) = LCase(Trim(strTag)) Then Return i
        Next
        Return -1
    End Function

#End Region

#Region " Categories "

    ''' <summary>
    ''' Refills cmbCategories with the no-category entry and the file's categories (slot 0 is the
    ''' reserved "no category" and is not listed), as frmManager does for its filter.
    ''' </summary>
    Public Sub Editor_Categories_LoadToList()
        Dim i As Integer
        cmbCategories.Items.Clear()
        cmbCategories.Items.Add(My.Resources.MessageStrings.App_General_NoCategory)
        For i = 1 To Editor.Files(Editor.CurFileIndex).Categories.Length - 1
            cmbCategories.Items.Add(Editor.Files(Editor.CurFileIndex).Categories(i))
        Next
    End Sub

#End Region

End Class
