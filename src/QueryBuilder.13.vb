' Sums numeric columns and runs validation checks over tables fetched through the class's
' four-argument default indexer. Each call passes the same leading arguments and a final argument
' that picks the table. The summing functions call DataTable.Compute with a Sum expression and
' turn any exception into zero, so an empty table, whose Sum yields DBNull and fails conversion,
' reads as zero. GetErrors drives the private Check helpers, which append messages to a shared
' scratch list. After each helper it copies any messages under a section heading into the result
' and clears the scratch list for the next section.
Partial Public Class QueryBuilder

#Region "FUNCIONES"

    ''' <summary>
    ''' Compute returns an Object that is converted implicitly to Decimal. When the table has no
    ''' rows the sum is DBNull, the conversion throws, and the Catch turns it into zero, as it does
    ''' for any failure inside the indexer.
    ''' </summary>
    Public Function ComputeDecimal() As Decimal
        Try
            Return Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("STotal")).Compute(StringDecoder.DecodeString("Sum(STotal)"), StringDecoder.DecodeString(""))
        Catch ex As Exception
            Return Decimal.Zero
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    ''' <summary>
    ''' Same pattern as ComputeDecimal over the quantity column. A non-integral sum is rounded by
    ''' the implicit Long conversion, and a sum beyond the Long range throws and yields 0.
    ''' </summary>
    Public Function ComputeLong() As Long
        Try
            Return Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantTotal")).Compute(StringDecoder.DecodeString("Sum(CantTotal)"), StringDecoder.DecodeString(""))
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    Public Function SumThreeDecimals() As Decimal
        Try
            ' The three column sums share one Try, so a failure in any lookup, or an overflow in
            ' the final addition, discards the others and returns zero. For example, sums of 100,
            ' 21 and 0 give 121, but an empty third table gives 0, not 121.
            Dim kcfn As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("STotal")).Compute(StringDecoder.DecodeString("Sum(STotal)"), StringDecoder.DecodeString(""))
            Dim kcfniva As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SIVATotal")).Compute(StringDecoder.DecodeString("Sum(SIVATotal)"), StringDecoder.DecodeString(""))
            Dim kcfnivar As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SRIVATotal")).Compute(StringDecoder.DecodeString("Sum(SRIVATotal)"), StringDecoder.DecodeString(""))
            Return kcfn + kcfniva + kcfnivar
        Catch ex As Exception
            Return Decimal.Zero
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    Public Function SumThreeLongs() As Long
        Try
            ' Each sum converts to Long on assignment; an overflowing total or any failed lookup
            ' drops all three results to 0.
            Dim kfi As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantTotal")).Compute(StringDecoder.DecodeString("Sum(CantTotal)"), StringDecoder.DecodeString(""))
            Dim kfiv As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantIVATotal)"), StringDecoder.DecodeString(""))
            Dim kfivr As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantRIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantRIVATotal)"), StringDecoder.DecodeString(""))
            Return kfi + kfiv + kfivr
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    ''' <summary>
    ''' Computes the same three sums and total as SumThreeDecimals, with the same all-or-nothing
    ''' Catch.
    ''' </summary>
    Public Function TotalThreeDecimals() As Decimal
        Try
            Dim kcfi As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("STotal")).Compute(StringDecoder.DecodeString("Sum(STotal)"), StringDecoder.DecodeString(""))
            Dim kcfiv As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SIVATotal")).Compute(StringDecoder.DecodeString("Sum(SIVATotal)"), StringDecoder.DecodeString(""))
            Dim kcfivr As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SRIVATotal")).Compute(StringDecoder.DecodeString("Sum(SRIVATotal)"), StringDecoder.DecodeString(""))
            Return kcfi + kcfiv + kcfivr
        Catch ex As Exception
            Return Decimal.Zero
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    Public Function SumThreeLongValues() As Long
        ' The totals start at zero and each lookup has its own Try, so a failing column just keeps
        ' its 0 while the others still count: sums of 5, a failure and 3 give 8.
        Dim kcfni As Long = 0
        Dim kcfniv As Long = 0
        Dim kcfnivr As Long = 0
        Try
            kcfni = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantTotal")).Compute(StringDecoder.DecodeString("Sum(CantTotal)"), StringDecoder.DecodeString(""))
        Catch ex As Exception

        End Try
        Try
            kcfniv = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantIVATotal)"), StringDecoder.DecodeString(""))
        Catch ex As Exception

        End Try
        Try
            kcfnivr = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantRIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantRIVATotal)"), StringDecoder.DecodeString(""))
        Catch ex As Exception

        End Try
        ' Long addition is overflow-checked by default in Visual Basic, so this Try returns 0 if
        ' the three totals together exceed the Long range.
        Try
            Return kcfni + kcfniv + kcfnivr
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    Public Function SumThreeDecimalValues() As Decimal
        Try
            ' Gives the same result as SumThreeDecimals; any single failure returns zero for the
            ' whole total.
            Dim mcfn As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("STotal")).Compute(StringDecoder.DecodeString("Sum(STotal)"), StringDecoder.DecodeString(""))
            Dim mcfniva As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SIVATotal")).Compute(StringDecoder.DecodeString("Sum(SIVATotal)"), StringDecoder.DecodeString(""))
            Dim mcfnivar As Decimal = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("SRIVATotal")).Compute(StringDecoder.DecodeString("Sum(SRIVATotal)"), StringDecoder.DecodeString(""))
            Return mcfn + mcfniva + mcfnivar
        Catch ex As Exception
            Return Decimal.Zero
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    Public Function SumThreeLongTotals() As Long
        Try
            ' Unlike SumThreeLongValues, one Try covers all three lookups, so a single failing
            ' column returns 0 for the total.
            Dim mcfi As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantTotal")).Compute(StringDecoder.DecodeString("Sum(CantTotal)"), StringDecoder.DecodeString(""))
            Dim mcfiv As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantIVATotal)"), StringDecoder.DecodeString(""))
            Dim mcfivr As Long = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("CantRIVATotal")).Compute(StringDecoder.DecodeString("Sum(CantRIVATotal)"), StringDecoder.DecodeString(""))
            Return mcfi + mcfiv + mcfivr
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "FUNCIONES"

    ''' <summary>
    ''' A section heading appears only when its check produced at least one message, followed by
    ''' those messages, so an empty result means every check passed. Every table read through
    ''' Rows(0) must hold at least one row. Nothing here catches the exception otherwise, so it
    ''' reaches the caller.
    ''' </summary>
    Public Function GetErrors() As ArrayList
        Dim alFinal As New ArrayList
        Dim alTmp As New ArrayList
        ' The message is added only when both the TopeAFIPED and PedCAE fields of their tables'
        ' first rows are blank after trimming.
        If (Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("TopeAFIPED")).Rows(0)(StringDecoder.DecodeString("TopeAFIPED")).ToString.Trim = StringDecoder.DecodeString("")) Then
            If (Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("PedCAE")).Rows(0)(StringDecoder.DecodeString("PedCAE")).ToString.Trim = StringDecoder.DecodeString("")) Then
                alTmp.Add(StringDecoder.DecodeString("Se requiere CAE para ventas superiores a $1000"))
            End If
        End If

        ' In a single-line If, every colon-separated statement belongs to the If, so the heading,
        ' the copy and the Clear all run only when messages exist. The Clear keeps the next
        ' section from repeating these messages.
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("VALIDACIONES")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        Me.CheckRowCounts(Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("PedFpago")), Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("Art")), alTmp)
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("CLIENTE Y DETALLE")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        Me.CheckRowFlags(Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("cabActivo")).Rows(0), alTmp)
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("CABECERA")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        Me.CheckTableRows(Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("detain")), alTmp)
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("DETALLES")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        Me.CheckRowTypeAgainstTable(Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("cabActivo")).Rows(0), Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("detain")), alTmp)
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("DESCUENTOS")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        ' The row counts of the defined-stock and missing-stock tables choose between two
        ' messages. No defined rows but some missing ones give one general message; when both
        ' counts are nonzero, each missing code is checked on its own.
        Dim conStock As Integer = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("StocksDefi")).Rows.Count
        Dim sinStock As Integer = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("stocksFaltantes")).Rows.Count
        If conStock = 0 And sinStock > 0 Then alTmp.Add(StringDecoder.DecodeString("No hay listas de precios o no existe ningun art&#xED;culo."))
        If conStock > 0 And sinStock > 0 Then
            ' ToTable with True keeps only distinct codigo values, so a code missing in several
            ' rows is reported once. Missing codes 5, 5 and 7 checked against defined code 5 give
            ' one message, for 7.
            For Each rSin As DataRow In Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("stocksFaltantes")).DefaultView.ToTable(True, StringDecoder.DecodeString("codigo")).Rows
                Dim cod As String = rSin(StringDecoder.DecodeString("codigo")).ToString
                ' A zero-length Select result means no defined-stock row carries this code.
                Dim conStc As Integer = Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("StocksDefi")).Select(StringDecoder.DecodeString("codigo = ") & cod & StringDecoder.DecodeString("")).Length
                If conStc = 0 Then
                    ' The message names the article by the value QueryScalarFiltered returns for
                    ' the code, not by the raw code itself.
                    alTmp.Add(StringDecoder.DecodeString("No hay stock definido para: ") & Me.QueryScalarFiltered(cod) & StringDecoder.DecodeString(""))
                End If
            Next
        End If
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("STOCK")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        ' CollectRowValues fills the last section from the first row of the same header table the
        ' earlier checks read.
        Me.CollectRowValues(Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("cabActivo")).Rows(0), alTmp)
        If alTmp.Count > 0 Then alFinal.Add(StringDecoder.DecodeString("PREMIOS")) : alFinal.AddRange(alTmp) : alTmp.Clear()
        Return alFinal
    End Function

    ''' <summary>
    ''' Counts rows matching the esfpext and esProducto filters and their negations across the two
    ''' tables. The check passes only when there is exactly one flagged row and exactly one
    ''' unflagged row across both tables combined. One unflagged row in the first table and one
    ''' flagged row in the second give 0+1 and 1+0, both equal to 1, so no message is added. Two
    ''' rows of either kind make a sum of 2 and fail.
    ''' </summary>
    Private Sub CheckRowCounts(ByVal oDtsConFP As DataTable, ByVal oDtsConProd As DataTable, ByRef alTmp As ArrayList)
        Dim cFp As Integer = oDtsConFP.Select(StringDecoder.DecodeString("esfpext")).Length
        Dim cNoFp As Integer = oDtsConFP.Select(StringDecoder.DecodeString("not esfpext")).Length
        Dim cPr As Integer = oDtsConProd.Select(StringDecoder.DecodeString("esProducto")).Length
        Dim cNoPr As Integer = oDtsConProd.Select(StringDecoder.DecodeString("not esProducto")).Length
        If (cFp + cPr <> 1) Or (cNoFp + cNoPr <> 1) Then
            alTmp.Add(StringDecoder.DecodeString("NO SE ESPECIFICO FORMA DE PAGO Y/O CLIENTE"))
        End If
    End Sub

    ''' <summary>
    ''' When esconf is true, the row must hold values Convert.ToByte accepts (0 to 255, not DBNull)
    ''' in all three category fields. Otherwise the exception is caught neither here nor in
    ''' GetErrors.
    ''' </summary>
    Private Sub CheckRowFlags(ByVal drCliente As DataRow, ByRef alTmp As ArrayList)
        If (Convert.ToBoolean(drCliente(StringDecoder.DecodeString("esconf")))) Then
            ' Because And does not short-circuit, all three fields are converted even when the
            ' first is nonzero; the message is added only when all three are zero.
            If ((Convert.ToByte(drCliente(StringDecoder.DecodeString("catfis"))) = 0) And (Convert.ToByte(drCliente(StringDecoder.DecodeString("cativa"))) = 0) And (Convert.ToByte(drCliente(StringDecoder.DecodeString("catri"))) = 0)) Then
                alTmp.Add(StringDecoder.DecodeString("Debe especificar si IVA es Inscripto o Exento o Responsable Monotributista"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a message only when the ckcop field read through Campo converts to True and the detain
    ''' table has no rows; when ckcop is False, an empty table passes.
    ''' </summary>
    Private Sub CheckTableRows(ByVal oDts As DataTable, ByRef alTmp As ArrayList)
        If (Convert.ToBoolean(Me.Campo(StringDecoder.DecodeString("ckcop"), StringDecoder.DecodeString("acom")))) Then
            If (Me(StringDecoder.DecodeString("CalcSID"), False, StringDecoder.DecodeString("acom"), StringDecoder.DecodeString("detain")).Rows.Count = 0) Then
                alTmp.Add(StringDecoder.DecodeString("No se especificaron art&icute;culos"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the catfis category of the header row with whether the detail table has rows:
    ''' category 0 forbids rows and category 2 requires them.
    ''' </summary>
    Private Sub CheckRowTypeAgainstTable(ByVal drCliente As DataRow, ByVal oDts As DataTable, ByRef alTmp As ArrayList)
        Dim cantFilas As Boolean = Not oDts.Rows.Count = 0
        Select Case Convert.ToByte(drCliente(StringDecoder.DecodeString("catfis")))
            Case 0
                If (cantFilas) Then
                    alTmp.Add(StringDecoder.DecodeString("No se especificaron art&#xED;culos cuando el cliente es de Consumidor Final"))
                End If
            ' Select Case never falls through, so category 1 does nothing and does not share the
            ' Case 2 check. Values above 2 match no case and add nothing either.
            Case 1
            Case 2
                If Not (cantFilas) Then
                    alTmp.Add(StringDecoder.DecodeString("El cliente es un Proveedor Global, no es posible no especificar los Art&#xED;culos"))
                End If
        End Select
    End Sub

#End Region


End Class
