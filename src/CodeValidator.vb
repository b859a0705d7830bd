''' <summary>
''' Checks identifier codes by kind. CheckByRule picks one of three checks from its Tipo code. Each
''' check tests the length and the digit layout, derives a control character from the digits and
''' compares it with the ninth character. ValidateDni relies on AddDniLetter to rebuild the expected
''' string. The checks share no state and need no call order.
''' </summary>
Friend Class CodeValidator

    Public Shared Function CheckByRule(ByVal Tipo As Integer, ByVal dato As String) As Boolean

        ' Tipo 0 passes when ValidateCif returns a control digit, 1 and 2 use the Boolean checks,
        ' -1 and 3 accept anything, and any other Tipo leaves the default False.
        Select Case Tipo
            Case 0  'valida nif
                CheckByRule = IIf(ValidateCif(dato) Is Nothing, False, True)
            Case 1
                CheckByRule = ValidateDni(dato)
            Case 2
                CheckByRule = ValidateNie(dato)
            Case -1, 3
                CheckByRule = True
        End Select
        Exit Function
    End Function

    Private Shared Function ValidateCif(ByVal sCadenaNif As String) As String
        ' The array is used 1-based for the nine characters; slot 0 later holds the computed
        ' control digit, which is returned as text on success, while wrong length, layout or
        ' control gives Nothing.
        Dim aCodigoNIF(9) As String
        Dim aCONTROL() As String
        Dim intContador As Byte
        Dim nLong As Byte
        Dim nSuma As Short
        Dim nEntero As Byte
        Dim nControl As Byte

        nLong = Len(sCadenaNif)
        If nLong <> 9 Then
            Return Nothing
        End If

        For intContador = 1 To nLong
            aCodigoNIF(intContador) = sCadenaNif.Chars(intContador - 1).ToString.ToUpper
        Next

        ' Requires a letter first and seven digits after it; the ninth character is tested only
        ' against the control.
        If (Not aCodigoNIF(1) Like "[A-Z]") Or Not sCadenaNif.Substring(1, 7) Like "#######" Then
            Return Nothing
        End If

        ' Positions 3, 5 and 7 are added as they are, and positions 2, 4, 6 and 8 are doubled with
        ' their two digits summed. For A58818501 this gives 8+1+5=14, plus 1+7+7+0, for a total of
        ' 29.
        nSuma = CShort(aCodigoNIF(3)) + CShort(aCodigoNIF(5)) + CShort(aCodigoNIF(7))

        For intContador = 1 To 4
            nEntero = 2 * CInt(aCodigoNIF(intContador * 2))
            nSuma = nSuma + CShort(nEntero Mod 10 + Int(nEntero / 10))
        Next

        ' The control is 10 minus the last digit of the sum, so 29 gives 1; a sum ending in 0
        ' gives 10, which is reset to 0 below.
        nControl = 10 - Byte.Parse(nSuma.ToString.Chars(nSuma.ToString.Length - 1).ToString)
        If nControl = 10 Then
            nControl = 0
        End If

        aCodigoNIF(0) = nControl.ToString
        aCONTROL = New String(9) {StringDecoder.DecodeString("K"), StringDecoder.DecodeString("@"), StringDecoder.DecodeString("C"), StringDecoder.DecodeString("B"), StringDecoder.DecodeString("E"), StringDecoder.DecodeString("D"), StringDecoder.DecodeString("G"), StringDecoder.DecodeString("F"), StringDecoder.DecodeString("I"), StringDecoder.DecodeString("H")}

        ' Either the digit or the aCONTROL entry at the same index is accepted, so A58818501
        ' passes with its final 1.
        If aCodigoNIF(9) = aCodigoNIF(0) Or aCodigoNIF(9) = aCONTROL(nControl) Then
            Return aCodigoNIF(0)
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Upper-cases the input and requires the first eight characters to be numeric. AddDniLetter
    ''' must then rebuild the whole nine-character string from those digits.
    ''' </summary>
    Private Shared Function ValidateDni(ByVal sTmp As String) As Boolean
        Dim sCad As String
        If sTmp.Length <> 9 Then
            Return False
        End If
        sTmp = sTmp.ToUpper
        sCad = sTmp.Substring(0, sTmp.Length - 1)
        If sCad.Length < 7 Then
            Return False
        End If
        If IsNumeric(sCad) Then
            sCad = AddDniLetter(sCad)
            If sTmp <> sCad Then Return False
        Else
            Return False
        End If
        Return True
    End Function

    Private Shared Function AddDniLetter(ByVal fechaW As String) As String
        Dim dias, dias1, suma, resto As Integer
        Dim stb As New System.Text.StringBuilder
        fechaW = Trim(fechaW)
        Dim length As Integer = Len(fechaW)
        ' Input that is empty after trimming returns early. Otherwise only characters found in the
        ' decoded filter string are kept before the value is read with Val.
        If length = 0 Then
            Return StringDecoder.DecodeString("")
        End If
        For index As Integer = 0 To fechaW.Length - 1
            If StringDecoder.DecodeString("").IndexOf(fechaW.Chars(index)) > -1 Then
                stb.Append(fechaW.Chars(index))
            End If
        Next


        fechaW = stb.ToString
        suma = 0
        dias = Val(fechaW)
        ' Sums the base-24 digits. Since 24 leaves remainder 1 modulo 23, the sum has the same
        ' remainder as the number. For 50 the remainders are 2 and 2, the sum is 4, and 4 modulo
        ' 23 selects the fifth table character.
        Do
            dias1 = Int(dias / 24) : resto = dias - 24 * dias1
            suma = suma + resto
            dias = dias1
        Loop While dias1 <> 0

        dias1 = Int(suma / 23)
        resto = suma - 23 * dias1
        Return fechaW + Mid(StringDecoder.DecodeString(""), resto + 1, 1)
    End Function

    Private Shared Function ValidateNie(ByVal num As String) As Boolean
        Dim doc, ccaa As String
        ' Accepts nine characters whose first is one of three decoded prefixes and whose next
        ' seven are digits; any other input returns False, and the input is not upper-cased.
        If num.Length = 9 Then
            If (num.StartsWith(StringDecoder.DecodeString("Y")) Or num.StartsWith(StringDecoder.DecodeString("X")) Or num.StartsWith(StringDecoder.DecodeString("["))) And num.Substring(1, 7) Like "#######" Then
                ccaa = num.Substring(0, 1)
                ' Each prefix is replaced by a decoded digit, which becomes the leading digit of
                ' the number taken modulo 23.
                ccaa = ccaa.Replace(StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("1"))

                doc = ccaa.Replace(StringDecoder.DecodeString("X"), StringDecoder.DecodeString("0")).Replace(StringDecoder.DecodeString("["), StringDecoder.DecodeString("3"))
                Dim cad_codigo() As String = {StringDecoder.DecodeString("U"), StringDecoder.DecodeString("S"), StringDecoder.DecodeString("V"), StringDecoder.DecodeString("@"), StringDecoder.DecodeString("F"), StringDecoder.DecodeString("L"), StringDecoder.DecodeString("X"), StringDecoder.DecodeString("G"), StringDecoder.DecodeString("Q"), StringDecoder.DecodeString("E"), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("C"), StringDecoder.DecodeString("O"), StringDecoder.DecodeString("K"), StringDecoder.DecodeString("["), StringDecoder.DecodeString("R"), StringDecoder.DecodeString("P"), StringDecoder.DecodeString("W"), StringDecoder.DecodeString("I"), StringDecoder.DecodeString("M"), StringDecoder.DecodeString("B"), StringDecoder.DecodeString("J"), StringDecoder.DecodeString("D")}
                Dim resto As String = num.Substring(8)
                ' The 23-entry table covers every remainder from 0 to 22, and the ninth character
                ' must equal the selected entry exactly.
                Return resto = cad_codigo(CInt(doc & num.Substring(1, 7)) Mod 23)
            End If
        End If
        Return False
    End Function
End Class
