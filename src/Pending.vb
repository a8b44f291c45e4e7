' Placeholders for members that the open issues write. Each issue removes its own members from
' this file; the project is not done while this file exists.

' Issue 11: downloads
Public Class DownloadClass
    Public intDownloadIndex As Integer
    Public Sub Downloads_Start(ByVal strURL As String)
        Throw New NotImplementedException()
    End Sub
End Class

' Issue 6: screen keyboard
Public Class frmScreenKeyboard
    Inherits Form
    Friend chkTransparency As New CheckBox
    Public Sub ArrangePosition(ByVal frmTarget As Form)
        Throw New NotImplementedException()
    End Sub
End Class

' Issue 5: categories
Public Class frmCategories
    Inherits Form
End Class

' Issue 12: settings
Public Class frmSettings
    Inherits Form
    Friend tbcTabs As New TabControl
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

    ' Issue 6: screen keyboard
    Public Sub Editor_ScreenKeyboard_Close()
        Throw New NotImplementedException()
    End Sub
    Public Sub Editor_ScreenKeyboard_Reshow()
        Throw New NotImplementedException()
    End Sub

    ' Issue 7: audio
    Public Sub Editor_AddAudio(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Throw New NotImplementedException()
    End Sub

    ' Issue 8: study
    Public Function Study_RetrieveFolderCardIndex(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Sub Editor_CheckCardDueDate(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer)
        Throw New NotImplementedException()
    End Sub

    ' Issue 12: welcome, help
    Friend Sub App_HelpStart(ByVal Topic As HelpEnum)
        Throw New NotImplementedException()
    End Sub
    Private Sub tsbtnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnHelp.Click, mnuHelp.Click
        Throw New NotImplementedException()
    End Sub

End Class
