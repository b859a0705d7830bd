' Decodes each character by XORing its low byte with the distance from the end and its high byte
' with its index, then interns the result.
Namespace Global
Public Class StringDecoder

    Public Shared Function DecodeString(ByVal t As String) As String
        Dim n As Integer = t.Length
        Dim u(n - 1) As Char
        For x As Integer = 0 To u.Length - 1
            Dim ch As Char = t.Chars(x)
            Dim lo As Byte = CByte((AscW(ch) Xor (n - x)) And &HFF)
            Dim hi As Byte = CByte(((AscW(ch) >> 8) Xor x) And &HFF)
            u(x) = ChrW((CInt(hi) << 8) Or lo)
        Next
        Return String.Intern(New String(u))
    End Function
End Class
End Namespace
