' Validates a DataRow and a table reached through the class's default indexer, gathering the text
' of each failed check into one message string. Each routine starts that message from a decoded
' string and appends decoded text per failure. It then compares the result against a decoded value
' and throws a single Exception holding every failure. The exception is skipped when a caller
' supplies a list, in which case the message is split into pieces that are added to that list.
' Checks run in order and do not stop at the first failure, so one call reports every problem
' together.
Partial Public Class QueryBuilder

    Private Sub BuildSearchClause(ByVal dr As DataRow)

        Dim mensaje As String = StringDecoder.DecodeString("ЛЇчъфЕыОХщобфсээОЖэфїчюэён")

        ' The four-argument Me(...) call goes through the default property, and Select filters
        ' with text built from one of the row's columns. Any matching row appends failure text.
        If Me(StringDecoder.DecodeString("Ыэъфощчкьэ"), False, StringDecoder.DecodeString("Къэфэсщ"), StringDecoder.DecodeString("Íьфктэ")).Select(StringDecoder.DecodeString("Ыэъфощчк") & dr(StringDecoder.DecodeString("ЙачоОАлэгрзОТчэкфщтэщлܟܟतम྾-ॵ 2Cधीू्̾-ॵ 4:ॳ̈́-ॶ ँढय़ॣॱ-दज़य़ॣ2ॲ-३ৎৗড়ঢ়য়ৢ৬-৸੦ੵੴુఀభలినీృ࿾༂ࢱह़ॢय़঱ৼஶ଼ஂଅଉஹିగ༁གྷཱᇣ᷅ᷧᷦᷥᷢᷭᷨᷗᷯᷖὪ")) & StringDecoder.DecodeString("")).Length <> 0 Then mensaje &= StringDecoder.DecodeString("")

        If Me(StringDecoder.DecodeString("Ыэъфощчкьэ"), False, StringDecoder.DecodeString("Къэфэсщ"), StringDecoder.DecodeString("Íьфктэ")).Select(StringDecoder.DecodeString("Ыэъфощчк") & dr(StringDecoder.DecodeString("ЙачоОАлэгрзОТчэкфщтэщлܟܟतम྾-ॵ 2Cधीू्̾-ॵ 4:ॳ̈́-ॶ ँढय़ॣॱ-दज़य़ॣ2ॲ-३ৎৗড়ঢ়য়ৢ৬-৸੦ੵੴુఀభలినీృ࿾༂ࢱह़ॢय़঱ৼஶ଼ஂଅଉஹିగ༁གྷཱᇣ᷅ᷧᷦᷥᷢᷭᷨᷗᷯᷖὪ")) & StringDecoder.DecodeString("")).Length > 0 Then mensaje &= StringDecoder.DecodeString("")

        If Convert.ToDouble(dr(StringDecoder.DecodeString("ЅýàóЋýšôÍóчêà"))) + Convert.ToDouble(dr(StringDecoder.DecodeString("ˆýȦõНöȦàÖõàèûÞÙցÝÐùлж"))) <> 0 Then

            ' Example: 0 appends here, 10000000 exceeds 9999999.99 and appends, and 500 passes.
            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) = 0 Then
                mensaje &= StringDecoder.DecodeString("<Āȝ͍ЄԄ" & ChrW(&H604) & "܆ࠚआਔଌఋഐ๎ཁငᄺቾጱᐽᕻᘻᜬᠼ" & ChrW(&H193E) & "ᨢᬺᰦᶾḳά‹℡∺⌨" & ChrW(&H243E) & "┥☫❩⡨⤣⨣⭥Ⱘⴢ" & ChrW(&H2E62) & "⼧〡ㅜ㉊㍈㑎㕚㙙㝐㣋㥙㨖㭑㱑㴓㹞㽐䀐䅝䉋䍉䐌䕏䙏䝅䠈䥆䩓䭁䱍䵗乍体倌儿剺卸呾啾噴圹填奲婤嬵屧嵦幢彴恢慦扡捿摩數昪杨栨椷横欵氵洭渏漋")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 9999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

            ' Allowed range is 1 through 999999.99. For example, 0.5 fails, 1 passes and 1000000
            ' fails.
            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) < 1 Then
                mensaje &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

        End If

        ' The same paired zero and range pattern is repeated here for the next pair of columns.
        If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) <> 0 Then

            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) = 0 Then
                mensaje &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 9999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) < 1 Then
                mensaje &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

        End If

        If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) <> 0 Then

            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) = 0 Then
                mensaje &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 9999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

            If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) < 1 Then
                mensaje &= StringDecoder.DecodeString("")
            ElseIf Convert.ToDouble(dr(StringDecoder.DecodeString(""))) > 999999.99 Then
                mensaje &= StringDecoder.DecodeString("")
            End If

        End If

        ' Appends when the three values total zero, for example 0 + 0 + 0.
        If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) = 0 Then mensaje &= StringDecoder.DecodeString("")

        If Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) + Convert.ToDouble(dr(StringDecoder.DecodeString(""))) = 0 Then mensaje &= StringDecoder.DecodeString("")

        ' The exception is raised only after every check has run, so it carries all failures at
        ' once.
        If mensaje <> StringDecoder.DecodeString("") Then Throw New Exception(mensaje)

    End Sub

    Private Sub SplitIntoList(ByVal dr As DataRow, Optional ByRef order As ArrayList = Nothing)

        Dim mensaje As String = StringDecoder.DecodeString("۱۰܄")
        ' These checks apply only when this column converts to True. Convert.ToBoolean throws on
        ' DBNull.
        If Convert.ToBoolean(dr(StringDecoder.DecodeString("ܴ݇݊"))) Then

            If dr(StringDecoder.DecodeString("ܠݰݰݭݶܾݰݺݳݰ")).ToString = StringDecoder.DecodeString("") Then
                mensaje &= StringDecoder.DecodeString("ܚܺݲݿݰݪݩ")
            ElseIf Not Me.ContainsPattern(dr(StringDecoder.DecodeString("ݩݾݳݰݭݶܾݰݺݳݰ")).ToString) Then
                mensaje &= StringDecoder.DecodeString("")
            End If

            ' Trim makes surrounding whitespace irrelevant to the comparison.
            If dr(StringDecoder.DecodeString("ݦݴݼݿݺݿ")).ToString.Trim = StringDecoder.DecodeString("\u073A\u073A\u073A") Then mensaje &= StringDecoder.DecodeString(ChrW(&H1C) & "īɷ̹зԸغܵ࠰तਠ଼తണ" & ChrW(&HE6B) & "༸ာᄤራጣᐫᔥᘱᝢᠭᤡ᨟᭘᱘ᵟṓὛ’⅜≒⍅" & ChrW(&H2451) & "║☓❑⡄⥑⩁⭊ⱂⴌ⹎⽙そ㇉㈇㍐㑌㕃㙆㝌㡕㥅㨿㭻㱱㴼㹲㽴䁿䅷䉥䍻䑰䔴䙷䝷䠱䥤䩽䭯䱣䵿乻佫偻六剩卥呬啥嘭圏堋")

        End If

        ' The comparison value is decoded from a different string than the initial message.
        If mensaje <> StringDecoder.DecodeString("Ыэъфощчк") Then
            ' With no list passed, failures are thrown. With a list, they are handed back and
            ' execution continues.
            If IsNothing(order) Then
                Throw New Exception(mensaje)
            Else
                ' Split uses binary (case-sensitive) comparison, and each piece is appended to the
                ' caller's list, which is passed ByRef.
                order.AddRange(Split(mensaje, StringDecoder.DecodeString(""), , CompareMethod.Binary))
            End If
        End If

    End Sub

    Private Sub VerifySelectCount()

        Dim mensaje As String = StringDecoder.DecodeString("ЛЇчъфАнтлџанДэфїчюэён")

        ' Select without a filter returns every row, so this fires whenever the table has rows. It
        ' uses assignment, which discards the initial message text.
        If Me(StringDecoder.DecodeString("Ыэъфощчкьэ"), False, StringDecoder.DecodeString("Къэфэсщ"), StringDecoder.DecodeString("Íьфктэ")).Select.Length > 0 Then
            mensaje = StringDecoder.DecodeString("")
        End If

        ' The condition matches the one above, so both blocks run together, and this one appends
        ' to the replaced message.
        If Me(StringDecoder.DecodeString("Ыэъфощчкьэ"), False, StringDecoder.DecodeString("Къэфэсщ"), StringDecoder.DecodeString("Íьфктэ")).Select.Length > 0 Then
            mensaje &= StringDecoder.DecodeString("9ęɕ̇ЖՒ" & ChrW(&H601) & "܅ࠊऊਈଂోഈฆ༚ပᄇሗፄᐗᔍᘅᜏᠬ" & ChrW(&H197E) & "ᨱᬳᰨᵺḰἶ‱ℹ∧⌹" & ChrW(&H2436) & "┡♱✽⠦⤫⨣⬸ⰹ" & ChrW(&H2D2B) & "⸺⽨〯ㄧ㈼㌥㑣㔰㘤㜧㡖㥍㩉㭎㱔㵉㸙㽜䁒䄖䉓䍕䑐䕆䙄䝂䡎䥍䩄䯟䱅䴊乍位偋儆剄卑呇啋噕坏塭夾婼孳屯嵨并彫怷慳扸捤摡敷晢東桼椮橻步汥浩湼潤灦煢牤獷琭甏瘋")
        End If

        If mensaje <> StringDecoder.DecodeString("") Then Throw New Exception(mensaje)

    End Sub

End Class
