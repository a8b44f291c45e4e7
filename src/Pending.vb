' Placeholders for members that the open issues write. Each issue removes its own members from
' this file; the project is not done while this file exists.

Partial Public Class frmExportToWord
    ' Issue 13
    Private Function Export_Start() As Boolean
        Throw New NotImplementedException()
    End Function
End Class

Partial Public Class frmMain

    ' Issue 13: export to Word
    Public Sub Editor_ExportToWord()
        Throw New NotImplementedException()
    End Sub

End Class
