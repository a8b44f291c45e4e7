' Placeholders for members that the open issues write. Each issue removes its own members from
' this file; the project is not done while this file exists.

' Issue 5: categories
Public Class frmCategories
    Inherits Form
End Class

Partial Public Class frmExportToWord
    ' Issue 13
    Private Function Export_Start() As Boolean
        Throw New NotImplementedException()
    End Function
End Class

Partial Public Class frmMain

    ' Issue 3: card files
    Public Sub Editor_CreateAndShowNewFile()
        Throw New NotImplementedException()
    End Sub
    Public Function Editor_AddNewCard(ByVal intCardIndex As Integer) As Boolean
        Throw New NotImplementedException()
    End Function
    Public Sub Editor_SelectAndOpenFile(ByVal strFilePath As String)
        Throw New NotImplementedException()
    End Sub
    Public Function Editor_SaveCardFile(ByVal intFileIndex As Integer, Optional ByVal bolInteractive As Boolean = True) As Boolean
        Throw New NotImplementedException()
    End Function
    Public Function Editor_MsgBox_SaveChanges(ByVal bolForceSave As Boolean) As MsgBoxResult
        Throw New NotImplementedException()
    End Function
    Public Sub Editor_CardFile_ChangesMade(ByVal intFileIndex As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_TabsRefresh()
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_tscmbCards_Refresh()
        Throw New NotImplementedException()
    End Sub
    Friend Function App_GetFileInfo(ByVal strFilePath As String) As CardFileInfoStruct
        Throw New NotImplementedException()
    End Function

    ' Issue 4: editor
    Public Sub Editor_ViewCard(ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_SaveCardSide(ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_FormatToolbars_Enabled(ByVal bolEnabled As Boolean)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_ViewCard_LoadTablesToList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_ViewCard_LoadPictures(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer, ByVal intImageIndex As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Thumbnail_Click(ByVal sender As Object, ByVal e As EventArgs, Optional ByVal intPictureIndex As Integer = -1)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_Picture_Arrange()
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_Picture_Remove()
        Throw New NotImplementedException()
    End Sub

    ' Issue 5: references, tags, categories
    Public Sub Editor_FileReferences_Add(ByVal intFileIndex As Integer, ByVal strReference As String)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_TagsFileList_AddItem(ByVal intFileIndex As Integer, ByVal strTag As String)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_TagsFileList_RemoveItem(ByVal intFileIndex As Integer, ByVal strTag As String)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_TagsCardList_AddItem(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal strTag As String)
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_Categories_LoadToList()
        Throw New NotImplementedException()
    End Sub

    ' Issue 8: study
    Public Function Study_RetrieveFolderCardIndex(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Sub Editor_CheckCardDueDate(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer)
        Throw New NotImplementedException()
    End Sub

    ' Issue 13: export to Word
    Public Sub Editor_ExportToWord()
        Throw New NotImplementedException()
    End Sub

End Class
