' Row validation helpers for QueryBuilder that read DataRow cells, check their lengths and
' formats, and look up related records through CheckRecordExists and the class's indexed table
' accessor. CollectRowValues adds entries to a list the caller passes in. BuildClause builds up
' text in one string and throws a single Exception if that string is not empty. FindRowValue scans
' filtered rows against an expected value.
Partial Public Class QueryBuilder

#Region "Validaciones de Datos"
    ''' <summary>
    ''' Runs its checks only when the flag cell converts to True; er is passed ByRef and gets one
    ''' entry for each failed check, so the caller has to supply a list.
    ''' </summary>
    Private Sub CollectRowValues(ByVal t As DataRow, Optional ByRef er As ArrayList = Nothing)
        With t
            If Convert.ToBoolean(.Item("")) Then
                If .Item("").ToString = "" Then er.Add("")
                ' Trim makes a whitespace-only value fail here while it passes the exact-empty
                ' test above, so such a value adds only this entry; an exact empty value adds
                ' both.
                If .Item("").ToString.Trim = "" Then er.Add(StringDecoder.DecodeString(";ēɑ̝ЎԜ؎܍ࠏअ" & ChrW(&HA49) & "ଙఒഃๅ༐ညᄇሏጅᑿᔮᘨ" & ChrW(&H173E) & "ᠷᤳᨺᬹᰳᴹṵἱ‿ⅲ∸⌾␩┡☿✡⠮⥪⨭⬭Ⱨⴲ⸷⼥〭ㄱ㈱㌡㑍㕛㙓㝟㡒㥛㨙㭁㰗㵘㹚㼔䁛䅓䈑䍙䑁䕊䙄䝏䡊䥎䩆䬈䱋䵇丅佂偆允剉十吿啺噸圼塭女婾孽屹嵵幼彵怳慶扴挰摣敯昭杼桾楨橥歡汤浧湦潭烰煬爯"))
            End If
        End With
    End Sub

    Private Sub BuildClause(ByVal t As DataRow)
        Dim m As String = ""
        With t
            ' Each field block has the same shape: a non-blank value is checked against a maximum
            ' length and then for existence through CheckRecordExists, and a blank value takes the
            ' Else branch; for example, a 5-character value exceeds the limit of 4.
            If .Item("").ToString.Trim <> "" Then
                If .Item("").ToString.Length > 4 Then m &= ""
                If Me.CheckRecordExists(.Item("").ToString, "", "", "") = False Then m &= ""
            Else
                m &= ""
            End If

            If .Item("").ToString.Trim <> "" Then
                If .Item("").ToString.Length > 50 Then m &= ""
            Else
                m &= ""
            End If

            If .Item("").ToString.Trim <> "" Then
                If .Item("").ToString.Length > 4 Then m &= ""
                If Me.CheckRecordExists(.Item("").ToString, "", "", "") = False Then m &= ""
            Else
                m &= ""
            End If

            ' CallByName reads a property of the cell object through late binding, and
            ' IsWithinLength checks the cell text against that result.
            If Me.IsWithinLength(.Item("").ToString, CallByName(.Item(""), "", CallType.Get).ToString) = False Then m &= ""

            If .Item("").ToString.Trim <> "" Then
                If .Item("").ToString.Length > 2 Then m &= ""
                If Me.CheckRecordExists(.Item("").ToString, "", "", "") = False Then m &= ""
            Else
                m &= ""
            End If

            If .Item("").ToString.Trim <> "" Then
                If Me.IsFiveDigitCode(.Item("").ToString) = False Then m &= ""
                ' StartsWith requires one cell's text to begin with the other cell's text.
                If Not (.Item("").ToString.StartsWith(.Item("").ToString)) Then m &= ""
            Else
                m &= ""
            End If

            If .Item("").ToString.Trim <> "" Then
                If .Item("").ToString.Length > 30 Then m &= ""
            Else
                m &= ""
            End If

            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 3 Then m &= ""
            If .Item("").ToString.Length > 40 Then m &= ""
            If .Item("").ToString.Length > 30 Then m &= ""

            If Me.IsValidIdentifier(.Item("").ToString, True) = False Then m &= ""
            If Me.IsValidIdentifier(.Item("").ToString, True) = False Then m &= ""

            If Convert.ToBoolean(.Item("")) Then
                ' If the filtered Select finds no rows, a second Select decides whether to append:
                ' any rows there append. A match on the first Select appends directly.
                If Me("", False, "", "").Select("" & .Item("")).Length = 0 Then
                    If Me("", False, "", "").Select("").Length > 0 Then m &= ""
                Else
                    m &= ""
                End If
            End If

            If Convert.ToBoolean(.Item("")) Then
                If Me("", False, "", "").Select("" & .Item("")).Length = 0 Then
                    If Me("", False, "", "").Select("").Length > 0 Then m &= ""
                Else
                    m &= ""
                End If
            End If

            ' Every check runs before this one throw, so the exception carries all the accumulated
            ' text together.
            If Not (m = "") Then Throw New Exception(m)
        End With
    End Sub

    Private Function FindRowValue(ByVal v As String, ByVal f As String) As String
        Dim r() As DataRow = Me("", False, "", "").Select("" & v & "", "")

        For i As Integer = 0 To r.Length - 1

            With r(i)
                ' The comparison is late-bound on Object; the loop returns at the first row whose
                ' cell differs from f and falls through when every row matches or no row is found.
                If .Item("") <> f Then Return ""
            End With
        Next
        Return ""
    End Function
#End Region

End Class
