' Checks one DataRow field by field and gathers every failure message into a single string instead
' of stopping at the first problem. Some checks call IsValidCode, CheckAccess, ContainsPattern and
' MatchesPattern. The method returns nothing. When any check fails it throws one Exception
' carrying all the gathered messages.
Partial Public Class QueryBuilder
    Private Sub ValidateRow(ByVal row As DataRow)
        Dim errors As String = StringDecoder.DecodeString("")

        ' An empty or whitespace-only code column is reported on its own; only a non-blank code
        ' goes on to IsValidCode.
        If row(StringDecoder.DecodeString("VŌɃ͂")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors = StringDecoder.DecodeString("")
        ElseIf Not IsValidCode(row(StringDecoder.DecodeString("VŌɃ͂")).ToString, StringDecoder.DecodeString("@")) Then
            errors = errors + StringDecoder.DecodeString("")
        End If
        ' Convert.ToByte throws on values outside 0 to 255, so a value like 300 fails here rather
        ' than being reported as out of range.
        If Convert.ToByte(row(StringDecoder.DecodeString(""))) < 1 _
        Or Convert.ToByte(row(StringDecoder.DecodeString(""))) > 3 Then
            errors = errors + StringDecoder.DecodeString("")
        End If
        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors = errors + StringDecoder.DecodeString("")
        Else
            ' The same 1 to 3 value picks the check: 1 checks against RecordKind.Nif, 2 against
            ' RecordKind.Nie, and 3 has no further check.
            Select Case Convert.ToByte(row(StringDecoder.DecodeString("")))
                Case 1
                    If Not CheckAccess(QueryBuilder.RecordKind.Nif, row(StringDecoder.DecodeString("")).ToString) Then errors = errors + StringDecoder.DecodeString("")
                Case 2
                    If Not CheckAccess(QueryBuilder.RecordKind.Nie, row(StringDecoder.DecodeString("")).ToString) Then errors = errors + StringDecoder.DecodeString("")
            End Select
        End If
        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors = errors + StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            errors = errors + StringDecoder.DecodeString("")
        End If
        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors = errors + StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")).ToString.Length > 50 Then
            errors = errors + StringDecoder.DecodeString("")
        End If
        If Convert.ToInt16(row(StringDecoder.DecodeString(""))) = 0 Then errors = errors + StringDecoder.DecodeString("")
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then errors = errors + StringDecoder.DecodeString("")
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then errors = errors + StringDecoder.DecodeString("")
        ' The lower bound is a decoded prefix with the Int16 column minus 1 appended. For a value
        ' of 5 that is the prefix plus "4". The upper bound appends another column's text to a
        ' second prefix. The message reuses both numbers.
        If Convert.ToDateTime(row(StringDecoder.DecodeString(""))) < _
                                Convert.ToDateTime(StringDecoder.DecodeString("6Ĵȫ̲вԮ") + (Convert.ToInt16(row(StringDecoder.DecodeString(""))) - 1) _
                                   .ToString) Or _
        Convert.ToDateTime(row(StringDecoder.DecodeString(""))) > _
                               Convert.ToDateTime(StringDecoder.DecodeString("5ĵȫ̳лԮ") & row(StringDecoder.DecodeString("")).ToString) Then _
                               errors = errors & StringDecoder.DecodeString("") & (Convert.ToInt16(row(StringDecoder.DecodeString(""))) - 1).ToString & StringDecoder.DecodeString("") & row(StringDecoder.DecodeString("")).ToString
        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors = errors + StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")).ToString.Trim.Length > 255 Then
            errors = errors + StringDecoder.DecodeString("")
        End If
        ' Length is checked on the raw text, but the pattern test sees the trimmed text and runs
        ' only when the column is not empty.
        If row(StringDecoder.DecodeString("Tŧɣ")).ToString.Length > 255 Then
            errors = errors + StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("Tŧɣ")).ToString <> StringDecoder.DecodeString("") Then
            If Not ContainsPattern(row(StringDecoder.DecodeString("Tŧɣ")).ToString.Trim) Then errors = errors + StringDecoder.DecodeString("")
        End If
        If row(StringDecoder.DecodeString("@ũɢͫѭ")).ToString.Length > 255 Then
            errors = errors + StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("@ũɢͫѭ")).ToString.Trim <> StringDecoder.DecodeString("") Then
            If Not MatchesPattern(row(StringDecoder.DecodeString("@ũɢͫѭ")).ToString.Trim) Then errors = errors + StringDecoder.DecodeString("")
        End If
        If row(StringDecoder.DecodeString("Eţɹ")).ToString.Length > 15 Then errors = errors + StringDecoder.DecodeString("")
        ' Because messages are appended throughout, one call reports every problem in the row at
        ' once.
        If errors <> StringDecoder.DecodeString("") Then Throw New Exception(errors)
    End Sub

End Class
