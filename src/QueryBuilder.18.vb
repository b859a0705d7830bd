' QueryBuilder classifies a record into an integer outcome of -1, 0, 1 or 2 from its code band,
' status, type, active flag, a date cutoff and amount thresholds. CountMatchingRows turns a count
' of matching rows into a code in the 100 or 200 band. BuildSummaryTable copies the rows of an
' indexed view into a new three-column table, one row per key. UpdateRowValue rewrites a column
' value in two tables of _dsModelo. The indexed views are read through the class's default
' indexer, and every literal used for comparison, filtering or naming comes from
' StringDecoder.DecodeString at run time.
Partial Public Class QueryBuilder

#Region "Variables Privadas"

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Because Recepcion is ByRef, the caller's variable is replaced with the integer 0 when it
    ''' equals the decoded constant; any other value is left unchanged. The comparison is late-bound
    ''' between Object and String.
    ''' </summary>
    Private Sub ZeroIfEmpty(ByRef Recepcion As Object)
        If Recepcion = StringDecoder.DecodeString("") Then
            Recepcion = 0
        End If
    End Sub

    ''' <summary>
    ''' Only strings whose trimmed length is exactly 5 can pass. Tipo then picks the rule: an
    ''' all-numeric check, a prefix letter followed by four digits, or either of the two for any
    ''' other type. For example, a four-character string returns False before Tipo is looked at.
    ''' </summary>
    Private Function IsValidCode(ByVal Cadena As String, ByVal Tipo As String) As Boolean
        Dim bln As Boolean = True
        Select Case Cadena.Trim.Length
            Case 5
                Select Case Tipo.ToUpper
                    Case StringDecoder.DecodeString("@")
                        bln = IsNumeric(Cadena)
                    Case StringDecoder.DecodeString("R")
                        ' A trimmed length of 5 guarantees at least five characters, so
                        ' Substring(1, 4) takes the four characters after the first one.
                        bln = Cadena.Trim.ToUpper.StartsWith(StringDecoder.DecodeString("R")) And IsNumeric(Cadena.Substring(1, 4))
                    Case Else
                        bln = IsNumeric(Cadena)
                        ' The default rule tries the numeric form first and tries the prefixed
                        ' form only when that fails.
                        If Not bln Then
                            bln = Cadena.Trim.ToUpper.StartsWith(StringDecoder.DecodeString("R")) And IsNumeric(Cadena.Substring(1, 4))
                        End If
                End Select
            Case Else
                bln = False
        End Select
        Return bln
    End Function

#End Region

    Public Function ClassifyRecord(ByVal Codigo As Object, ByVal Tipo As Object, ByVal Estado As Object, ByVal UnaLinea As Object, ByVal Cantidad1 As Object, ByVal Cantidad2 As Object, ByVal Libre1 As Object, ByVal Libre2 As Object, ByVal Marca1 As Object, ByVal Marca2 As Object, ByVal Fecha As Object, ByVal Activo As Object) As Integer
        Dim DevuelveError As Integer
        ' These flags are computed before ZeroIfEmpty runs, so they record whether the raw inputs
        ' were filled in. After the calls, blanks hold 0 and would no longer compare equal to the
        ' decoded constant.
        Dim CodigoError As Boolean = Libre1 <> StringDecoder.DecodeString("") And Libre2 <> StringDecoder.DecodeString("") And Cantidad1 <> StringDecoder.DecodeString("") And Cantidad2 <> StringDecoder.DecodeString("")
        Dim CodigoErrorLinea As Boolean = Libre1 <> StringDecoder.DecodeString("") And Cantidad1 <> StringDecoder.DecodeString("")
        ZeroIfEmpty(Libre1)
        ZeroIfEmpty(Libre2)
        ZeroIfEmpty(Cantidad1)
        ZeroIfEmpty(Cantidad2)
        Dim LibreMayor2, MayorMenor, Mayor4000, LibreMayor2Linea, MayorMenorLinea, Mayor4000Linea, LibreMayor1, Mayor1000, ElevadoCantidadPremio, LibreMayor1Linea, LibresElevados, CantidadesElevadas, Mayor1000Linea As Boolean
        ' Codigo -1 is passed through and the 200 to 299 band always returns 2. Only the 100 to
        ' 199 band goes on to the status and type checks. Anything else falls to the final Return.
        Select Case Codigo
            Case Is = Nothing
            Case Is = -1
                Return -1
            Case 200 To 299
                Return 2
            Case 100 To 199
                ' Estado -1 returns -1 and Estado 2 returns 1. Estado 3 returns 1 when the record
                ' is active and dated on or after the cutoff, and -1 when it is inactive. Estado
                ' 0, any unlisted status and an active Estado 3 before the cutoff all continue to
                ' the type check.
                Select Case Estado
                    Case Is = -1
                        Return -1
                    Case Is = 0
                    Case Is = 2
                        Return 1
                    Case Is = 3
                        If Activo Then
                            ' CDate throws InvalidCastException when Fecha cannot be read as a
                            ' date. The cutoff is also a decoded constant passed through CDate.
                            Fecha = CDate(Fecha)
                            Select Case Fecha
                                Case Is >= CDate(StringDecoder.DecodeString(""))
                                    Return 1
                            End Select
                        Else
                            Return -1
                        End If
                End Select
                Select Case Tipo
                    ' These types return 1 whatever the flags, date or amounts are.
                    Case StringDecoder.DecodeString("0İ"), StringDecoder.DecodeString("0ĳ"), StringDecoder.DecodeString("0Ĳ"), StringDecoder.DecodeString("0ĵ"), StringDecoder.DecodeString("1İ"), StringDecoder.DecodeString("7İ"), StringDecoder.DecodeString("7ĳ")
                        Return 1
                    Case StringDecoder.DecodeString("7Ĳ")
                        If Activo Then
                            Fecha = CDate(Fecha)
                            Select Case Fecha
                                Case Is >= CDate(StringDecoder.DecodeString(""))
                                    Return 1
                                Case Else
                                    Return 0
                            End Select
                        Else
                            Return -1
                        End If
                    ' On or after the cutoff, a single line needs Marca1 and two lines need both
                    ' marks to return 1; otherwise the result is 0. Before the cutoff, a single
                    ' line gives 1 or 2. Two lines give 1 with both marks, 0 with neither and 2
                    ' with exactly one. For example, two lines with only Marca1 set return 0 after
                    ' the cutoff and 2 before it.
                    Case StringDecoder.DecodeString("4İ"), StringDecoder.DecodeString("4ĳ"), StringDecoder.DecodeString("4Ĳ"), StringDecoder.DecodeString("5İ"), StringDecoder.DecodeString("5ĳ")
                        If Activo Then
                            Fecha = CDate(Fecha)
                            Select Case Fecha
                                Case Is >= CDate(StringDecoder.DecodeString(""))
                                    If UnaLinea Then
                                        If Not Marca1 Then
                                            Return 0
                                        ElseIf Marca1 Then
                                            Return 1
                                        End If
                                    Else
                                        If Not Marca1 And Not Marca2 Then
                                            Return 0
                                        ElseIf Marca1 And Not Marca2 Then
                                            Return 0
                                        ElseIf Not Marca1 And Marca2 Then
                                            Return 0
                                        ElseIf Marca1 And Marca2 Then
                                            Return 1
                                        End If
                                    End If
                                Case Else
                                    If UnaLinea Then
                                        If Marca1 Then
                                            Return 1
                                        Else
                                            Return 2
                                        End If
                                    Else
                                        If Not Marca1 And Not Marca2 Then
                                            Return 0
                                        ElseIf Marca1 And Marca2 Then
                                            Return 1
                                        Else
                                            Return 2
                                        End If
                                    End If
                            End Select
                        Else
                            Return -1
                        End If
                    Case StringDecoder.DecodeString("1")
                        If Activo Then
                            Fecha = CDate(Fecha)
                            Select Case Fecha
                                Case Is >= CDate(StringDecoder.DecodeString(""))
                                    ' On or after the cutoff a line qualifies only if Libre
                                    ' exceeds 2,000,000,000 and Cantidad exceeds 4000 together.
                                    ' For example, Libre1 2,500,000,000 with Cantidad1 4500
                                    ' qualifies, but with Cantidad1 3000 it does not.
                                    LibreMayor2 = Convert.ToDouble(Libre1) > 2000000000
                                    Mayor4000 = Convert.ToDouble(Cantidad1) > 4000
                                    MayorMenor = LibreMayor2 And Mayor4000
                                    If UnaLinea Then
                                        ' A false CodigoErrorLinea means Libre1 or Cantidad1
                                        ' arrived blank, and that gives -1 instead of a
                                        ' classification.
                                        If CodigoErrorLinea Then
                                            If MayorMenor Then
                                                Return 1
                                            Else
                                                Return 0
                                            End If
                                        Else
                                            Return -1
                                        End If
                                    Else
                                        ' Two lines require all four amounts to have been filled,
                                        ' and both lines must qualify before the result is 1.
                                        If CodigoError Then
                                            LibreMayor2Linea = Convert.ToDouble(Libre2) > 2000000000
                                            Mayor4000Linea = Convert.ToDouble(Cantidad2) > 4000
                                            MayorMenorLinea = LibreMayor2Linea And Mayor4000Linea
                                            If MayorMenor And MayorMenorLinea Then
                                                Return 1
                                            Else
                                                Return 0
                                            End If
                                        Else
                                            Return -1
                                        End If
                                    End If
                                Case Else
                                    ' Before the cutoff the thresholds drop to 200,000,000 and
                                    ' 1000, and on a single line either one alone gives 1.
                                    LibreMayor1 = Convert.ToDouble(Libre1) > 200000000
                                    Mayor1000 = Convert.ToDouble(Cantidad1) > 1000
                                    If UnaLinea Then
                                        If CodigoErrorLinea Then
                                            ElevadoCantidadPremio = LibreMayor1 Or Mayor1000
                                            If ElevadoCantidadPremio Then
                                                Return 1
                                            Else
                                                Return 2
                                            End If
                                        Else
                                            Return -1
                                        End If
                                    Else
                                        If CodigoError Then
                                            LibreMayor1Linea = Convert.ToDouble(Libre2) > 200000000
                                            Mayor1000Linea = Convert.ToDouble(Cantidad2) > 1000
                                            ' With two lines, no amount over its threshold gives
                                            ' 0, and both Libres high or both Cantidades high
                                            ' gives 1. A mix gives 2. For example, Libre1
                                            ' 300,000,000, Libre2 100,000,000, Cantidad1 500 and
                                            ' Cantidad2 1500 set one flag in each pair, so the
                                            ' result is 2.
                                            If Not LibreMayor1 And Not LibreMayor1Linea And Not Mayor1000 And Not Mayor1000Linea Then
                                                Return 0
                                            End If
                                            LibresElevados = LibreMayor1 And LibreMayor1Linea
                                            CantidadesElevadas = Mayor1000 And Mayor1000Linea
                                            If LibresElevados Or CantidadesElevadas Then
                                                Return 1
                                            End If
                                            Return 2
                                        Else
                                            Return -1
                                        End If
                                    End If
                            End Select
                        Else
                            Return -1
                        End If
                    ' Any type not listed above returns -1.
                    Case Else
                        Return -1
                End Select
            Case Else
        End Select
        ' Codes that match Nothing or fall outside the listed cases reach here. DevuelveError is
        ' never assigned, so they return 0.
        Return DevuelveError
    End Function

    ''' <summary>
    ''' Total picks the band: the result is the band base plus the number of matching rows, capped
    ''' at the top of the band. For example, with Total 100, 5 matches give 105 and 120 matches give
    ''' 199. Any other Total returns Nothing, which is 0 for an Integer.
    ''' </summary>
    Public Function CountMatchingRows(ByVal Total As Integer, ByVal Valor As String) As Integer
        Select Case Total
            Case Is = 100
                ' The filter passed to Select is built by joining decoded pieces around Valor; the
                ' second argument is the sort expression.
                Dim DR() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(
               StringDecoder.DecodeString("") & Valor & StringDecoder.DecodeString("&"), StringDecoder.DecodeString(""))
                If 100 + DR.Length > 199 Then
                    Return 199
                End If
                Return 100 + DR.Length
            Case Is = 200
                Dim DR() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(
                StringDecoder.DecodeString("") & Valor & StringDecoder.DecodeString("&"), StringDecoder.DecodeString(""))
                If 200 + DR.Length > 299 Then
                    Return 299
                End If
                Return 200 + DR.Length
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The result is Nothing, not an empty table, when the selection finds no rows, so callers must
    ''' check for it.
    ''' </summary>
    Public Function BuildSummaryTable() As DataTable
        Dim dt As New DataTable(StringDecoder.DecodeString(""))
        dt.Columns.Add(StringDecoder.DecodeString(""))
        dt.Columns.Add(StringDecoder.DecodeString(""))
        dt.Columns.Add(StringDecoder.DecodeString(""))
        Dim DrOrigen() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
        If DrOrigen.Length > 0 Then
            Dim RegistrosActivos As New Hashtable
            For Each drOr As DataRow In DrOrigen
                ' The Hashtable works as a seen-set keyed on one column. The first row for each
                ' key in the sort order of Select is kept and later duplicates are skipped.
                If Not RegistrosActivos.Contains(drOr(StringDecoder.DecodeString(""))) Then
                    RegistrosActivos.Add(drOr(StringDecoder.DecodeString("")), drOr(StringDecoder.DecodeString("")))
                    dt.Rows.Add(drOr(StringDecoder.DecodeString("")), drOr(StringDecoder.DecodeString("")), drOr(StringDecoder.DecodeString("")))
                End If
            Next
            Return dt
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Every row in the first table whose compared column equals RegistroActivo has a column set to
    ''' ViejoValor, and then the same pass runs over the second table. The two loops do not depend
    ''' on each other.
    ''' </summary>
    Public Sub UpdateRowValue(ByVal ViejoValor As String, ByVal RegistroActivo As String)
        With _dsModelo.Tables(StringDecoder.DecodeString(""))
            For fila As Integer = 0 To .Rows.Count - 1
                If .Rows(fila).Item(StringDecoder.DecodeString("")) = RegistroActivo Then
                    .Rows(fila).Item(StringDecoder.DecodeString("")) = ViejoValor
                End If
            Next
        End With
        With _dsModelo.Tables(StringDecoder.DecodeString(""))
            For fila As Integer = 0 To .Rows.Count - 1
                If .Rows(fila).Item(StringDecoder.DecodeString("")) = RegistroActivo Then
                    .Rows(fila).Item(StringDecoder.DecodeString("")) = ViejoValor
                End If
            Next
        End With
    End Sub
End Class
