' Checks the fields of one DataRow against fixed rules and raises a single Exception listing every
' rule that failed. Each method starts an error text, runs all of its checks in order, appends one
' fixed piece for each failure, and throws only after the last check. A caller therefore sees
' every problem in the row at once. The checks are blank values, length limits, allowed codes,
' CheckRecordExists, IsValidIdentifier, and Select lookups on tables returned by this class's
' default indexer.
Option Explicit On

Partial Public Class QueryBuilder

#Region " Validaciones de bases de datos "

    Private Sub ComposeRecordText(ByVal registro As DataRow)
        Dim S_mensajeError As String = Chr(0)

        ' Blankness is tested on the trimmed value, but the length limit uses the untrimmed value,
        ' so padding counts: "   abc" is not blank, yet its length is 6.
        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = Chr(0)
        ElseIf registro(Chr(0)).ToString.Length > 50 Then
            S_mensajeError = S_mensajeError + Chr(0)
        End If

        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        ElseIf registro(Chr(0)).ToString.Length > 50 Then
            S_mensajeError = S_mensajeError + Chr(0)
        End If

        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        ElseIf registro(Chr(0)).ToString.Length > 30 Then
            S_mensajeError = S_mensajeError + Chr(0)
        End If

        ' Inside the Else, the four-character limit and the CheckRecordExists lookup run
        ' independently, so one value can add both messages.
        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        Else
            If registro(Chr(0)).ToString.Length > 4 Then S_mensajeError = S_mensajeError + Chr(0)
            If CheckRecordExists(registro(Chr(0)).ToString, Chr(0), Chr(0), Chr(0)) = False Then S_mensajeError = S_mensajeError + Chr(0)
        End If

        If registro(Chr(0)).ToString.Length > 40 Then S_mensajeError = S_mensajeError + Chr(0)

        If registro(Chr(0)).ToString.Length > 30 Then S_mensajeError = S_mensajeError + Chr(0)

        ' Convert.ToBoolean below throws InvalidCastException on DBNull, which escapes before any
        ' accumulated text is raised.
        If IsValidIdentifier(registro(Chr(0)).ToString, False) = False Then S_mensajeError = S_mensajeError + Chr(0)
        If IsValidIdentifier(registro(Chr(0)).ToString, False) = False Then S_mensajeError = S_mensajeError + Chr(0)

        ' When the flag is set, a row filtered on this record's value counts as an error. If no
        ' row matches, a second, unfiltered Select is run, and any row it returns adds the message
        ' instead.
        If Convert.ToBoolean(registro(Chr(0))) = True Then
            If Me(Chr(0), False, Chr(0), Chr(0)).Select(Chr(0) & registro(Chr(0))).Length = 0 Then
                If Me(Chr(0), False, Chr(0), Chr(0)).Select(Chr(0)).Length > 0 Then
                    S_mensajeError = S_mensajeError + Chr(0)
                End If
            Else
                S_mensajeError = S_mensajeError + Chr(0)
            End If
        End If
        If Convert.ToBoolean(registro(Chr(0))) = True Then
            If Me(Chr(0), False, Chr(0), Chr(0)).Select(Chr(0) & registro(Chr(0))).Length = 0 Then
                If Me(Chr(0), False, Chr(0), Chr(0)).Select(Chr(0)).Length > 0 Then
                    S_mensajeError = S_mensajeError + Chr(0)
                End If
            Else
                S_mensajeError = S_mensajeError + Chr(0)
            End If
        End If
        ' The text is compared with its initial value, and any appended piece makes it differ and
        ' triggers the throw.
        If S_mensajeError = Chr(0) Then
        Else
            Throw New Exception(S_mensajeError)
        End If
        Return
    End Sub

    Private Sub ValidateFlagsAndAppend(ByVal registro As DataRow)
        Dim S_mensajeError As String = Chr(0)

        ' Only the codes 0, 31 and 34 pass. Convert.ToByte throws OverflowException for values
        ' outside 0 to 255 before any comparison is made.
        If Convert.ToByte(registro(Chr(0))) = 0 Or _
            Convert.ToByte(registro(Chr(0))) = 31 Or _
            Convert.ToByte(registro(Chr(0))) = 34 Then
        Else
            S_mensajeError = Chr(0)
        End If
        If Convert.ToByte(registro(Chr(0))) = 0 Or _
           Convert.ToByte(registro(Chr(0))) = 31 Or _
           Convert.ToByte(registro(Chr(0))) = 34 Then
        Else
            S_mensajeError = S_mensajeError + Chr(0)
        End If
        If S_mensajeError = Chr(0) Then
        Else
            Throw New Exception(S_mensajeError)
        End If
        Return
    End Sub

    Private Sub ComposeTrimmedRecordText(ByVal registro As DataRow)
        Dim S_mensajeError As String = Chr(0)

        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        Else
            If registro(Chr(0)).ToString.Length > 4 Then S_mensajeError = S_mensajeError + Chr(0)
            ' CheckRecordExists runs only when the value differs from the fixed string tested
            ' here, so that value skips the existence lookup.
            If registro(Chr(0)).ToString = Chr(0) Then
                S_mensajeError = S_mensajeError + Chr(0)
            ElseIf CheckRecordExists(registro(Chr(0)).ToString, Chr(0), Chr(0), Chr(0)) = False Then
                S_mensajeError = S_mensajeError + Chr(0)
            End If
        End If

        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        ElseIf registro(Chr(0)).ToString.Length > 255 Then
            S_mensajeError = S_mensajeError + Chr(0)
        End If

        If registro(Chr(0)).ToString.Trim = Chr(0) Then
            S_mensajeError = S_mensajeError + Chr(0)
        ElseIf registro(Chr(0)).ToString.Length > 20 Then
            S_mensajeError = S_mensajeError + Chr(0)
        End If


        ' The filter is built from four values of the row. Any existing row that matches adds an
        ' error, which rejects duplicates of this combination.
        If Me(Chr(0), False, Chr(0), Chr(0)).Select(Chr(0) & registro(Chr(0)) & Chr(0) & Chr(0) & registro(Chr(0)).ToString & Chr(0) & Chr(0) & registro(Chr(0)).ToString & Chr(0) & Chr(0) & registro(Chr(0))).Length > 0 Then _
        S_mensajeError = S_mensajeError + Chr(0)


        If S_mensajeError = Chr(0) Then
        Else
            Throw New Exception(S_mensajeError)
        End If
        Return
    End Sub

#End Region

End Class
