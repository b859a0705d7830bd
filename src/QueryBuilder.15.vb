' Validates one DataRow by running a fixed series of field checks in order, appending a text
' fragment to a single accumulated message for each failed check, then throwing one Exception that
' carries every fragment collected. Column names and fragments all come from
' StringDecoder.DecodeString. Several checks call other members of the class (CheckAccess,
' ExistsInTable, CheckRecordExists, IsValidCode, FindRowValue and the default indexer Me(...)) to
' look up reference data. A Boolean column switches between two sets of date and numeric rules.
' Another Boolean column chooses between a detailed grouped validation that ends in
' BuildCombinedText and a plain comparison of ten columns. Any conversion failure on the way (for
' example Convert on a DBNull) stops the method with that exception before the collected message
' is thrown.
Partial Public Class QueryBuilder
    Private Sub FormatRecord(ByVal row As DataRow, Optional ByVal lookup As Boolean = False)
        Dim code, description As String
        ' Accumulator for every failure fragment; it is compared against a decoded value at the
        ' end to decide whether to throw, so each check below only ever appends to it and never
        ' resets it.
        Dim message As String = StringDecoder.DecodeString("")
        ' Convert.ToByte throws for DBNull, for non-numeric text and for values outside 0 to 255,
        ' so a bad value here aborts before any fragment is collected.
        Dim recordType As Byte = Convert.ToByte(row(StringDecoder.DecodeString("")))

        ' ToString on a DBNull cell gives an empty string, so a null code still reaches the Select
        ' rather than throwing.
        code = row(StringDecoder.DecodeString("")).ToString.Trim
        Select Case code
            Case StringDecoder.DecodeString("")
                message &= StringDecoder.DecodeString("")

            Case Else
                ' Only record types 0 and 3 pass; for example 3 adds nothing while 1 or 2 appends.
                ' VB's And evaluates both comparisons, which is harmless here.
                If recordType <> 0 And recordType <> 3 Then message &= StringDecoder.DecodeString("")

                ' CheckAccess is given both the numeric type and the trimmed code; a False result
                ' appends a fragment, and the remaining checks still run.
                If Not CheckAccess(recordType, code) Then message &= StringDecoder.DecodeString("")

                ' Compares the code with one cell of the first row returned by the default
                ' indexer; if that lookup returns no rows, Rows(0) throws instead of appending.
                If code = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

        End Select

        ' Trimmed like the code, so the length limit below counts only the text between the outer
        ' spaces.
        description = row(StringDecoder.DecodeString("")).ToString.Trim
        Select Case description
            Case StringDecoder.DecodeString("")
                message &= StringDecoder.DecodeString("")

            Case Else
                ' 255 characters after trimming is still accepted; 256 appends.
                If description.Length > 255 Then message &= StringDecoder.DecodeString("")

        End Select

        ' FindRowValue is only consulted when the caller passes lookup = True; whatever string it
        ' returns is concatenated straight into the message.
        If lookup Then message &= FindRowValue(code, description)

        ' A null cell and an out-of-range cell each give their own fragment; because of the
        ' ElseIf, the range test never sees DBNull.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then
            message &= StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")) <= 9 Or row(StringDecoder.DecodeString("")) >= 30 Then
            message &= StringDecoder.DecodeString("")
        End If

        ' The table membership test runs only when both cells are present; the first is converted
        ' to Byte, so a value above 255 throws here.
        If Not IsDBNull(row(StringDecoder.DecodeString(""))) And Not IsDBNull(row(StringDecoder.DecodeString(""))) Then
            If Not ExistsInTable(Convert.ToByte(row(StringDecoder.DecodeString(""))), row(StringDecoder.DecodeString("")).ToString) Then message &= StringDecoder.DecodeString("")
        End If

        ' This and the next two checks only require their columns to be present; their values are
        ' not examined here.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then message &= StringDecoder.DecodeString("")

        If IsDBNull(row(StringDecoder.DecodeString(""))) Then message &= StringDecoder.DecodeString("")

        If IsDBNull(row(StringDecoder.DecodeString(""))) Then message &= StringDecoder.DecodeString("")

        ' Convert.ToBoolean on this flag picks between two rule sets for the same pair of dates; a
        ' DBNull flag throws InvalidCastException.
        If Convert.ToBoolean(row(StringDecoder.DecodeString(""))) Then
            If Not IsDBNull(row(StringDecoder.DecodeString(""))) And Not IsDBNull(row(StringDecoder.DecodeString(""))) Then
                ' With the flag set, the two cells must hold equal values when both are present;
                ' any difference appends.
                If row(StringDecoder.DecodeString("")) <> row(StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")
            End If
        Else
            If Not IsDBNull(row(StringDecoder.DecodeString(""))) And Not IsDBNull(row(StringDecoder.DecodeString(""))) Then
                ' With the flag clear, a negative DateTime.Compare means the first date is earlier
                ' than the second, so the first must be on or after the second.
                If DateTime.Compare(Convert.ToDateTime(row(StringDecoder.DecodeString(""))), Convert.ToDateTime(row(StringDecoder.DecodeString("")))) < 0 Then message &= StringDecoder.DecodeString("")
            End If

            ' The expression equals second part minus first part, so a gap of more than 8 appends.
            ' For example, parts 3 and 12 give (3 - 12) * -1 = 9 and append, while 4 and 12 give 8
            ' and pass.
            If (DatePart(StringDecoder.DecodeString(""), row(StringDecoder.DecodeString(""))) - DatePart(StringDecoder.DecodeString(""), row(StringDecoder.DecodeString("")))) * -1 > 8 Then message &= StringDecoder.DecodeString("")
        End If

        If Not IsDBNull(row(StringDecoder.DecodeString(""))) And Not IsDBNull(row(StringDecoder.DecodeString(""))) Then
            ' Same ordering rule as the date check above, on another pair of columns that must
            ' both be present; a first date earlier than the second appends this fragment.
            If DateTime.Compare(Convert.ToDateTime(row(StringDecoder.DecodeString(""))), Convert.ToDateTime(row(StringDecoder.DecodeString("")))) < 0 Then message &= StringDecoder.DecodeString(":Ĕɔ̕ЗԒؘ" & ChrW(&H70E) & "ࡎउਉୋఉഀญ༕နᄀቄጇᐇᔍᙀឥᠲᤩᨵᬶᰵᵹḽἽ″℧∷⌺" & ChrW(&H2431) & "┸☿❯⠯⤸⨨⬢ⰾ" & ChrW(&H2D28) & "⸬⼨てㄡ㈡㌡㐧㔳㚡㜟㡍㥘㩎㬛㱓㵞㹍㽖䁚䄕䉛䌓䑁䕄䙀䝊䡜䥄䩃䭙䰊䵘九佂倆光剅匃呄啄噃坷塿夽婸孾屶崹帩徭怶慰找捶摠敲晹杬桧楢樬歪汿浭湡潳灧煡牫猭琏甋")
        End If

        ' When the cell is missing only one fragment is added and none of the numeric limits below
        ' are checked.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then
            message &= StringDecoder.DecodeString("")
        Else
            ' CheckRecordExists is given the cell text plus three decoded arguments; a False
            ' result appends but the numeric checks below still run.
            If Not CheckRecordExists(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

            ' The flag chooses between checking three columns one at a time and checking them in
            ' pairs; Convert.ToInt64 throws on DBNull or non-numeric text.
            If Convert.ToBoolean(row(StringDecoder.DecodeString(""))) Then
                ' The first two columns must lie in 0 to 999999999999 inclusive, for example
                ' 1000000000000 appends; the third is limited to 0 to 999999.
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999 Then message &= StringDecoder.DecodeString("")
            Else
                ' In this branch each limit covers a pair of columns joined by Or, so a negative
                ' value in either column of the pair appends one fragment, not two.
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("=Ąɖ̚Жԟ؛ܖࠑछਁଟఅഄ๊༛ဍᄋሊጀᐊᔂᘐᝁ᠅ᤳ" & ChrW(&H1A7E) & "᬴ᰱᴫḵἫ" & ChrW(&H202C) & "Ⅎ≶⌶" & ChrW(&H243D) & "┵☠✰⡰⤫⨫⭭Ⱝ" & ChrW(&H2D28) & "⸾⼠〾ㄨ㉦㌠㐮㔦㘰㜢㠩㥜㩗㭒㰜㵚㹏㽝䁑䅃䉗䍑䑛䔓䙋䜑䡕䥃䨎䭄䱁䵛久佛停兂分卆呍啅噐址堀奻婻嬽屽嵸幮彰恮慸戶捰摾敶晠杲桹楬橧止氬浪湤潽灭煵牯獪瑶甭瘏看")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("ÃǶʤϬӠ" & ChrW(&H5ED) & "۩ܘࠟउਓଉఓഖ๘༅ဓᄙመ" & ChrW(&H1316) & "ᐜᔐᘂᝏ" & ChrW(&H180B) & "ᤁᩌᬂᰇᴙḇἕ‒℀≄⌍␇┕☏❿⠽⤴⨺⬩ⰻ" & ChrW(&H2D79) & "⸼⼲ぶㄻ㈱㌴㐽㔲㘹㜠㠽㥭㨩㬡㰯㴻㸫㼮䀥䄬䈫䍣䐣䔴䘤䝖䡊䥜䩘䭔䰚䵀丘佒做儕剝卞呂啞噂坛塋复婂孎属嵆师彄恏慃扖捂搂故晅朿桰楸橻歴汹浰湷潤瀶煰牾獶瑠畲癹睬硧祢稬筪籤絽繭罵聯腪艶茭萏蔋")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999999999 Then message &= StringDecoder.DecodeString("")
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("")
                ' Same 999999 ceiling as the single-column branch, applied to either column of the
                ' last pair.
                If Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999 Or Convert.ToInt64(row(StringDecoder.DecodeString(""))) > 999999 Then message &= StringDecoder.DecodeString("&ĈɈ̗ЊԄ؊ܗࠋऍ" & ChrW(&HA0C) & "ା౾രู༿ဳᄸቸጳᐣᔧᘵ" & ChrW(&H173D) & "ᠦᤴᩰᬪᰢᵭḩἡ" & ChrW(&H202F) & "℻∫⌮␥┬☫❣⠣⤴⨤⭖ⱊⵜ⹘⽔〚ㅀ㈘㍒㑚㔕㙑㝙㡗㥃㩓㭆㱍㵄㹃㼋䁋䅇䉜䍂䑔䕌䙋䝑䠂䥏䩏䬿䱮䵨乹使偿儹剫卲呤唵噧坦塢奴婢学屡嵿帬彪怪愰戱挾搿攼昽札栏椋")
            End If
        End If

        ' An existence lookup on another column; unlike the other lookups, no null test precedes
        ' it, so DBNull is passed on as its ToString result.
        If Not CheckRecordExists(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

        ' Zero is rejected outright, and because of the ElseIf the existence lookup is only made
        ' for non-zero values.
        If Convert.ToByte(row(StringDecoder.DecodeString(""))) = 0 Then
            message &= StringDecoder.DecodeString("")
        ElseIf Not CheckRecordExists(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) Then
            message &= StringDecoder.DecodeString("")
        End If

        ' A missing date appends one fragment; otherwise the row date must lie between two dates
        ' read from first rows returned by the indexer, both bounds included.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then
            message &= StringDecoder.DecodeString("")
        ElseIf DateTime.Compare(Convert.ToDateTime(Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))), Convert.ToDateTime(row(StringDecoder.DecodeString("")))) > 0 Or DateTime.Compare(Convert.ToDateTime(Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))), Convert.ToDateTime(row(StringDecoder.DecodeString("")))) < 0 Then
            message &= StringDecoder.DecodeString("")
        End If

        ' When this flag is set, grouped columns are validated in detail and passed to
        ' BuildCombinedText; when it is clear, the same ten columns are only compared with decoded
        ' values.
        If Convert.ToBoolean(row(StringDecoder.DecodeString(""))) Then

            ' This Select tests the untrimmed text, while the later groups trim before matching.
            Select Case row(StringDecoder.DecodeString("")).ToString
                Case StringDecoder.DecodeString("")
                    message &= StringDecoder.DecodeString("")

                Case Else
                    ' IsValidCode receives the raw cell text and a decoded second argument; False
                    ' appends.
                    If Not IsValidCode(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

            End Select

            Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                Case StringDecoder.DecodeString("")
                    message &= StringDecoder.DecodeString("")

                Case Else
                    ' The 255 limit counts the untrimmed text, so " abc " counts as 5 even though
                    ' the Select above matched its trimmed form.
                    If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then message &= StringDecoder.DecodeString("")

            End Select

            ' Either of the two columns differing from its decoded value enables full checks of
            ' this group; otherwise the Else branch compares six columns.
            If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If Not IsValidCode(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

                End Select

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then message &= StringDecoder.DecodeString("")

                End Select

                ' When both pairs match, a single combined fragment is added; otherwise each
                ' matching pair appends its own, so both pairs matching never gives two fragments.
                If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString And row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then
                    message &= StringDecoder.DecodeString("")
                Else
                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")

                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")
                End If

            Else
                ' Any one of the six columns differing from its decoded value appends one
                ' fragment; Or evaluates all six comparisons.
                If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then message &= StringDecoder.DecodeString(vbTab & "İɸ̹йյاܶࡲह" & ChrW(&HA31) & "୯఼നภ༧ုᄧሩጣᐩᕥᘡᜯᡢᥳ" & ChrW(&H1AFA) & "ᬟᱝᵒṝ" & ChrW(&H1F4E) & "⁞⅐≌⍘⑄┕♐❖⡞⤑⩙⭁ⱈⵂ" & ChrW(&H2E5E) & "⽆くㄅ㈈㍉㑉㔅㙗㝆㠂㥑㩕㭺㱺㵸㹲㼻䁨䅼䉴䍻䑳䕻䙵䝡䠲䥽䩿䭼䰮䵾乥佬偿兠剭卩呲啠噷圭堏夋")

            End If

            ' Same group pattern as above for further columns, with two pair comparisons instead
            ' of one.
            If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If Not IsValidCode(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

                End Select

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then message &= StringDecoder.DecodeString("")

                End Select

                ' As in the earlier group, both pairs equal give one fragment, and a single equal
                ' pair gives its own.
                If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString And row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then
                    message &= StringDecoder.DecodeString("")
                Else
                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")

                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")
                End If

                ' A second, independent pair comparison, so one row can add fragments from both
                ' comparisons in this group.
                If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString And row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then
                    message &= StringDecoder.DecodeString("")
                Else
                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")

                    If row(StringDecoder.DecodeString("")).ToString = row(StringDecoder.DecodeString("")).ToString Then message &= StringDecoder.DecodeString("")
                End If

            Else
                ' Four columns are compared here; any one that differs appends one fragment.
                If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then message &= StringDecoder.DecodeString("")

            End If

            ' This group has code and length checks but no pair comparisons.
            If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If Not IsValidCode(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

                End Select

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then message &= StringDecoder.DecodeString("")

                End Select

            Else
                ' Two columns are compared here; a difference in either appends.
                If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then message &= StringDecoder.DecodeString("")

            End If

            ' Unlike the groups above, this one has no Else, so nothing is checked when both
            ' columns match their decoded values.
            If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If Not IsValidCode(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString("")) Then message &= StringDecoder.DecodeString("")

                End Select

                Select Case row(StringDecoder.DecodeString("")).ToString.Trim
                    Case StringDecoder.DecodeString("")
                        message &= StringDecoder.DecodeString("")

                    Case Else
                        If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then message &= StringDecoder.DecodeString("")

                End Select

            End If

            ' Receives ten column texts and the message built so far; it is reached only in the
            ' flag-set branch, after all group checks.
            BuildCombinedText(row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, row(StringDecoder.DecodeString("")).ToString, message)

        Else
            ' In the flag-clear branch each of the ten columns is compared with a decoded value;
            ' any difference appends one fragment.
            If Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Or Not row(StringDecoder.DecodeString("")).ToString = StringDecoder.DecodeString("") Then message &= StringDecoder.DecodeString("")

        End If

        ' Null gives one fragment; otherwise the value must pass the existence lookup.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then
            message &= StringDecoder.DecodeString("")
        ElseIf Not CheckRecordExists(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) Then
            message &= StringDecoder.DecodeString("")
        End If

        ' Zero passes here, but the next column must be strictly positive.
        If Convert.ToDouble(row(StringDecoder.DecodeString(""))) < 0 Then message &= StringDecoder.DecodeString("")

        If Convert.ToDouble(row(StringDecoder.DecodeString(""))) <= 0 Then message &= StringDecoder.DecodeString("")

        ' The pair is skipped when its sum is zero; for example 0 and 0 add nothing, while 5 and 0
        ' fail the second column's minimum of 1.
        If Convert.ToDouble(row(StringDecoder.DecodeString(""))) + Convert.ToDouble(row(StringDecoder.DecodeString(""))) <> 0 Then
            ' The first value must be non-zero and at most 9999999.99; the ElseIf keeps a zero
            ' from also being tested against the ceiling.
            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) = 0 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 9999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If

            ' The second value must lie in 1 to 999999.99 inclusive, so 0.5 appends and 999999.99
            ' passes.
            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) < 1 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If
        End If

        ' Same zero-sum skip and limits as the pair above, applied to the next pair of amount
        ' columns.
        If Convert.ToDouble(row(StringDecoder.DecodeString(""))) + Convert.ToDouble(row(StringDecoder.DecodeString(""))) <> 0 Then
            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) = 0 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 9999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If

            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) < 1 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If
        End If

        ' Third repeat of the pair rule; the three pairs append independently, so one row can add
        ' up to six amount fragments.
        If Convert.ToDouble(row(StringDecoder.DecodeString(""))) + Convert.ToDouble(row(StringDecoder.DecodeString(""))) <> 0 Then
            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) = 0 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 9999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If

            If Convert.ToDouble(row(StringDecoder.DecodeString(""))) < 1 Then
                message &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(row(StringDecoder.DecodeString(""))) > 999999.99 Then
                message &= StringDecoder.DecodeString("")
            End If
        End If

        ' Every fragment gathered above is reported in one Exception; if none were added, the
        ' method returns without effect of its own.
        If message <> StringDecoder.DecodeString("") Then Throw New Exception(message)

    End Sub

End Class
