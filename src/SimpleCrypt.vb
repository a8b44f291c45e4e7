''' <summary>
''' Hides short texts such as the licence data from a casual reader of the settings: each character
''' is mixed with a stream drawn from the key and written as four hex digits, so the result is
''' printable. Decrypt gives back what Encrypt was given, and "" for Nothing, "" or a damaged text.
''' </summary>
Public Class SimpleCrypt

    Public Shared Function Encrypt(ByVal strText As String, ByVal lngKey As Long) As String

        Dim sbResult As New System.Text.StringBuilder
        Dim objStream As New Random(CInt(lngKey Mod Integer.MaxValue))

        If strText Is Nothing Then Return ""
        For Each chrChar As Char In strText
            sbResult.Append((AscW(chrChar) Xor objStream.Next(&H10000)).ToString("X4"))
        Next
        Return sbResult.ToString

    End Function

    Public Shared Function Decrypt(ByVal strText As String, ByVal lngKey As Long) As String

        Dim sbResult As New System.Text.StringBuilder
        Dim objStream As New Random(CInt(lngKey Mod Integer.MaxValue))
        Dim intCode As Integer

        If strText Is Nothing OrElse strText.Length Mod 4 <> 0 Then Return ""
        For intPos As Integer = 0 To strText.Length - 1 Step 4
            If Not Integer.TryParse(strText.Substring(intPos, 4), Globalization.NumberStyles.AllowHexSpecifier, Nothing, intCode) Then Return ""
            sbResult.Append(ChrW(intCode Xor objStream.Next(&H10000)))
        Next
        Return sbResult.ToString

    End Function

End Class
