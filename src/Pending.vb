' Placeholders for members that the open issues write. Each issue removes its own members from
' this file; the project is not done while this file exists.

' Issue 6: screen keyboard
Public Class frmScreenKeyboard
    Inherits Form
    Friend chkTransparency As New CheckBox
    Public Sub ArrangePosition(ByVal frmTarget As Form)
        Throw New NotImplementedException()
    End Sub
End Class

Partial Public Class frmExportToWord
    ' Issue 13
    Private Function Export_Start() As Boolean
        Throw New NotImplementedException()
    End Function
End Class

Partial Public Class frmMain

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
    Public Sub Editor_ViewCard_LoadAudioToList(ByVal intFileIndex As Integer, ByVal intCardIndex As Integer, ByVal intCardSide As Integer)
        Throw New NotImplementedException()
    End Sub

    ' Issue 13: export to Word
    Public Sub Editor_ExportToWord()
        Throw New NotImplementedException()
    End Sub

End Class
