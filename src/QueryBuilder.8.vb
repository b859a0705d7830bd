' Validates a single DataRow and collects every failed rule into one message string instead of
' stopping at the first problem. It checks allowed flag values, required and length-limited text,
' access through CheckAccess for RecordKind.Cif, lookups in tables returned by the class's
' four-argument default indexer, and numeric ranges. After all checks run, any collected text is
' thrown as one Exception, so the caller sees all problems together.
Partial Public Class QueryBuilder

    ''' <summary>
    ''' Returns nothing; a row that passes every rule leaves no trace, and a failing row surfaces
    ''' only through the thrown exception.
    ''' </summary>
    Private Sub BuildFilterClause(ByVal row As DataRow)

        Dim errors As String = StringDecoder.DecodeString("")
        ' Compares the two fields as text via ToString, so values of different types that print
        ' the same count as equal and add a message.
        If row.Item(StringDecoder.DecodeString("")).ToString = row.Item(StringDecoder.DecodeString("")).ToString Then errors &= StringDecoder.DecodeString(ChrW(&H19) & "ķɺ" & ChrW(&H31A) & "Бԑٹܜࠐॳ" & ChrW(&HA36) & ChrW(&HB34) & ChrW(&HC70) & "ണฯ" & ChrW(&HF6D) & "ဩᄥሾጠᐬᔦᘢᝥᠥᤶᨦᬨᰴᵞṚ" & ChrW(&H1F5C) & ChrW(&H201C) & "⅂√⍜" & ChrW(&H2454) & "┗♵❼⡲⤜⩻" & ChrW(&H2B75) & "Ⱀⵋ⹋⼍" & ChrW(&H3040) & "ㅊ㈊㍌㑆㕓㙏㝁㡅㥇㨂㭗㱉㵱㹽㽨䁰䅺䉾䍸䐸䕹䙹䜵䡤䥦䩷䭵䱵䴯乽佨偾儫剣卮命啦噪坠塷夭娏嬋")
        Dim firstCode, secondCode As String
        ' Only 0 or 3 pass (1 fails). And does not short-circuit, so both conversions always run.
        ' Convert.ToByte throws on non-numeric, negative or above-255 values, and that exception
        ' escapes directly instead of joining the message list.
        If (Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) <> 0 And Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) <> 3) Then errors &= StringDecoder.DecodeString("")
        If (Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) <> 0 And Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) <> 3) Then errors &= StringDecoder.DecodeString("")
        ' A blank value after trimming is reported as missing. The access check runs only when the
        ' field has content and the flag field is 0.
        If row.Item(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors &= StringDecoder.DecodeString("")
        ElseIf Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) = 0 And Not CheckAccess(RecordKind.Cif, row.Item(StringDecoder.DecodeString("")).ToString) Then
            errors &= StringDecoder.DecodeString("")
        End If
        ' The field value is concatenated into a Select filter expression; zero matching rows
        ' means the referenced value is absent from the lookup table.
        If Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("")).Length = 0 Then errors &= StringDecoder.DecodeString("")
        If row.Item(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors &= StringDecoder.DecodeString("")
        Else
            If Convert.ToByte(row.Item(StringDecoder.DecodeString(""))) = 0 And Not CheckAccess(RecordKind.Cif, row.Item(StringDecoder.DecodeString("")).ToString) Then errors &= StringDecoder.DecodeString("")
            ' Rows.Item(0) reads the first row of the lookup table, so an empty table raises an
            ' exception here rather than adding a message.
            If Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Item(0).Item(StringDecoder.DecodeString("")) = row.Item(StringDecoder.DecodeString("")).ToString Then errors &= StringDecoder.DecodeString("")
        End If
        ' The two codes are held as strings so the same pair can be tested in both orders below.
        firstCode = row.Item(StringDecoder.DecodeString("")) : secondCode = row.Item(StringDecoder.DecodeString(""))
        With Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
            ' Tests both orders, (first, second) then (second, first), so a pair already stored in
            ' either direction is reported.
            If .Select(StringDecoder.DecodeString("") & firstCode & StringDecoder.DecodeString("") & secondCode & StringDecoder.DecodeString("")).Length > 0 Then errors &= StringDecoder.DecodeString("")
            If .Select(StringDecoder.DecodeString("") & secondCode & StringDecoder.DecodeString("") & firstCode & StringDecoder.DecodeString("")).Length > 0 Then errors &= StringDecoder.DecodeString("")
        End With
        ' Text is required and capped at 255 characters; the length test uses the untrimmed value.
        If row.Item(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors &= StringDecoder.DecodeString("")
        ElseIf row.Item(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            errors &= StringDecoder.DecodeString("")
        End If
        ' This boolean field chooses the rule set. When true, the value only has to exist in the
        ' lookup. When false, it must not exist yet, and the amount ranges below apply.
        If Convert.ToBoolean(row.Item(StringDecoder.DecodeString(""))) Then
            If Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("")).Length = 0 Then errors &= StringDecoder.DecodeString("")
        Else
            If Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("")).Length > 0 Then errors &= StringDecoder.DecodeString("")
            ' The range checks run only when the two summed fields are nonzero in total. For
            ' example, 0 and 0 skip the block, and so do 5 and -5. With 0 and 5 the block runs:
            ' the zero first field is reported, and the other must lie between 1 and 999999.99.
            If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) <> 0 Then
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) = 0 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 9999999.99 Then
                    errors &= StringDecoder.DecodeString("ÈǬ˱ΡӨԐؐܒࠎचਈଐగഄ๚ཕတᄖቒጐᐅᔋᘇ" & ChrW(&H1719) & "᠃ᤙ᪇ᬈ᱈ᴎḈἑ" & ChrW(&H2001) & "ℑ∌⌀⑀┻☻❽⠰⤺⩺⬿ⰹⴴ⸢⼠〦ㄲ㈱㌸㒣㔡㙮㜩㠩㤧㩪㬨㰽㴣㸯㼱䀫䄱䉢䌠䑠䕐䙊䝏䡝䥈䨚䭜䱕䵇乄佐假兒剁匑呆商噀坎塙奇婋孍屉嵔帊弅恀慆所捄摎政晭杸桮椻橳歷汾浲湤潼灻煡牷獢琰畮瘮眴砵礲稳笰簱紾縪缼耽脭舏茋")
                End If
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) < 1 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 999999.99 Then
                    errors &= StringDecoder.DecodeString("")
                End If
            End If
            ' Same range rule as the previous block, applied to the next pair of fields.
            If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) <> 0 Then
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) = 0 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 9999999.99 Then
                    errors &= StringDecoder.DecodeString("")
                End If
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) < 1 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 999999.99 Then
                    errors &= StringDecoder.DecodeString("")
                End If
            End If
            ' Same range rule again, applied to the third pair.
            If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) <> 0 Then
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) = 0 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 9999999.99 Then
                    errors &= StringDecoder.DecodeString("")
                End If
                If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) < 1 Then
                    errors &= StringDecoder.DecodeString("")
                ElseIf Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) > 999999.99 Then
                    errors &= StringDecoder.DecodeString("")
                End If
            End If
            ' A total of zero across the three fields adds a message, so at least one nonzero
            ' amount is required.
            If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) = 0 Then errors &= StringDecoder.DecodeString("")
            If Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) + Convert.ToDouble(row.Item(StringDecoder.DecodeString(""))) = 0 Then errors &= StringDecoder.DecodeString("")
        End If
        ' errors differs from its starting value only if some check appended text, so every
        ' collected message is thrown together in one Exception.
        If errors <> StringDecoder.DecodeString("") Then Throw New Exception(errors)

    End Sub

End Class
