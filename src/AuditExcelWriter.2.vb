' Fills fixed cells of an Excel worksheet with data for one model record and seals the sheet
' afterwards. WriteHeaderCells and WriteSummaryRows both read only the first row of the shared
' datosModelo table. WriteSummaryRows also pulls values from rows selected out of an empty view of
' AppGlobals.Declaracion, and writes totals that the caller computed. Because WriteSummaryRows
' ends by protecting the sheet, any other cell writes must run before it.
Imports Microsoft.Office.Interop

Partial Public Class AuditExcelWriter

    ''' <summary>
    ''' Every value comes from Rows(0), so datosModelo.Table must hold at least one row; an empty
    ''' table makes the row indexer throw. ByRef is not needed here, because the method only writes
    ''' through the worksheet and never replaces it.
    ''' </summary>
    Private Sub WriteHeaderCells(ByRef hojaExcel As Excel.Worksheet)

        ' Combines two columns of the model row into one cell, joined by a decoded separator.
        hojaExcel.Range(StringDecoder.DecodeString("BĳȰ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("X")).ToString & StringDecoder.DecodeString("!") & datosModelo.Table.Rows(0)(StringDecoder.DecodeString("R")).ToString

        ' The sheet name selects between two cell layouts. Both branches write the same source
        ' columns, but to different target cells.
        If hojaExcel.Name = StringDecoder.DecodeString("]脸") Then

            hojaExcel.Range(StringDecoder.DecodeString("Nķ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("a")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("IĳȰ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("VŌɃ͂")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("OĳȰ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("U")).ToString

        Else

            hojaExcel.Range(StringDecoder.DecodeString("Jķ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("U")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("DĳȰ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("VŌɃ͂")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("KĳȰ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("U")).ToString
        End If

    End Sub

    ''' <summary>
    ''' Takes totals that the caller has already added up and writes them unchanged. It does no
    ''' arithmetic of its own, so any change to how totals are computed belongs to the caller.
    ''' </summary>
    Private Sub WriteSummaryRows(ByRef hojaExcel As Excel.Worksheet, _
                                 ByVal indiceGolfTotal As Decimal, _
                                 ByVal hoyosTotal As Long, _
                                 ByVal indiceSumasTotal As Decimal, _
                                 ByVal totaladas As Long, _
                                 ByVal indiceRestasTotal As Decimal, _
                                 ByVal totalparTotal As Long, _
                                 ByVal netoAPagarTotal As Decimal, _
                                 ByVal hojasTotal As Long, _
                                 ByVal AFIPTotal As Decimal, _
                                 ByVal registrosTotal As Long)
        ' The first six writes copy model-row columns into two fixed columns of the sheet, three
        ' cells each.
        hojaExcel.Range(StringDecoder.DecodeString("AĳȲ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("(")).ToString
        hojaExcel.Range(StringDecoder.DecodeString("Aĳȵ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("`")).ToString
        hojaExcel.Range(StringDecoder.DecodeString("Aĳȴ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("\šɜ")).ToString

        hojaExcel.Range(StringDecoder.DecodeString("GĳȲ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("Tŧɣ")).ToString
        hojaExcel.Range(StringDecoder.DecodeString("Gĳȵ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("@ũɢͫѭ")).ToString
        hojaExcel.Range(StringDecoder.DecodeString("Gĳȴ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("EŃə")).ToString

        ' The view starts empty, but the Select calls below query its underlying Table. Rows are
        ' therefore selected from the full table, not from the view's contents.
        Dim objDeclaracion As DataView = AppGlobals.Declaracion.CreateEmptyView()

        Dim objFiltro As DataRow() = Nothing
        Dim condicionFiltro, ordenDeFiltrado, columnaDeFiltrado As String
        Dim tipofiltro As Boolean = False

        condicionFiltro = StringDecoder.DecodeString("")
        ordenDeFiltrado = StringDecoder.DecodeString("")
        columnaDeFiltrado = StringDecoder.DecodeString("")
        tipofiltro = False

        ' If the first filter expression matches no rows, the alternative expression is tried. If
        ' that also matches nothing, the loop below does not run and its cells keep whatever they
        ' held before.
        objFiltro = objDeclaracion.Table.Select(condicionFiltro)

        If objFiltro.Length = 0 Then
            objFiltro = objDeclaracion.Table.Select(ordenDeFiltrado)
        End If

        ' This loop runs at most once: it reads objFiltro(0) instead of fila and leaves through
        ' Exit For. When several rows match, only the first one in Select order fills the block.
        For Each fila As DataRow In objFiltro

            Dim codigoTipoModelo, ObservacionesTipo As String

            ' A value from the selected row is passed to QueryScalar, and the lookup result is
            ' written in place of the raw value.
            codigoTipoModelo = AppGlobals.Declaracion.QueryScalar(objFiltro(0)(StringDecoder.DecodeString("")).ToString).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Bĳȸ")).Value = codigoTipoModelo

            ' A two-argument Range covers the whole rectangle between the two corner cells, so
            ' every cell in it receives the same string.
            hojaExcel.Range(StringDecoder.DecodeString("Aĳȸ"), StringDecoder.DecodeString("Eĳȸ")).Value = objFiltro(0)(StringDecoder.DecodeString("Uūɠ")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Dĳȸ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Kĳȸ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("BİȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("AİȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("@İȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("GİȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("FİȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("EİȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("BİȲ"), StringDecoder.DecodeString("FİȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("EİȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            ObservacionesTipo = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            ' The variable is reused for a second lookup, keyed by another column of the same row.
            ' The first lookup result was already written to the sheet, so overwriting it here is
            ' harmless.
            codigoTipoModelo = AppGlobals.Declaracion.QueryScalarFiltered(ObservacionesTipo)

            hojaExcel.Range(StringDecoder.DecodeString("Bİȴ"), StringDecoder.DecodeString("@İȴ")).Value = codigoTipoModelo

            hojaExcel.Range(StringDecoder.DecodeString("Gİȴ"), StringDecoder.DecodeString("Dİȴ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Kİȴ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Bİȶ"), StringDecoder.DecodeString("Aİȶ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("@İȶ"), StringDecoder.DecodeString("Gİȶ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            Exit For

        Next

        ' The second block uses its own filter and has no fallback. If it matches nothing, the
        ' block is left untouched.
        objFiltro = objDeclaracion.Table.Select(columnaDeFiltrado)

        ' The same first-row-only pattern is used, targeting a different set of cells.
        For Each fila As DataRow In objFiltro

            Dim codigoTipoModelo, ObservacionesTipo As String

            codigoTipoModelo = AppGlobals.Declaracion.QueryScalar(objFiltro(0)(StringDecoder.DecodeString("")).ToString).ToString

            hojaExcel.Range(StringDecoder.DecodeString("BıȰ")).Value = codigoTipoModelo

            hojaExcel.Range(StringDecoder.DecodeString("AıȰ"), StringDecoder.DecodeString("EıȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("Uūɠ")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("DıȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("KıȰ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("BıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("AıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("@ıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("GıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("FıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("EıȲ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Bıȴ"), StringDecoder.DecodeString("Fıȴ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Eıȴ"), StringDecoder.DecodeString("Kıȴ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            ObservacionesTipo = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            codigoTipoModelo = AppGlobals.Declaracion.QueryScalarFiltered(ObservacionesTipo)

            hojaExcel.Range(StringDecoder.DecodeString("Bıȶ")).Value = codigoTipoModelo

            hojaExcel.Range(StringDecoder.DecodeString("Gıȶ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Kıȶ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("Bıȸ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            hojaExcel.Range(StringDecoder.DecodeString("@ıȸ")).Value = objFiltro(0)(StringDecoder.DecodeString("")).ToString

            Exit For

        Next

        ' The flag column is converted implicitly to Boolean. A DBNull value there raises
        ' InvalidCastException. Both IIf branches are constant decoded strings, so the fact that
        ' IIf evaluates both branches has no side effects here.
        hojaExcel.Range(StringDecoder.DecodeString("AĶȳ")).Value = IIf(datosModelo.Table.Rows(0)(StringDecoder.DecodeString("p")), StringDecoder.DecodeString("QǬ"), StringDecoder.DecodeString("LŮ"))
        ' ResolveValue is called three times with identical arguments, once for each cell. The
        ' three cells get the same result as long as the call returns the same value for the same
        ' input.
        hojaExcel.Range(StringDecoder.DecodeString("GĶȳ")).Value = AppGlobals.Declaracion.ResolveValue(datosModelo.Table.Rows(0)(StringDecoder.DecodeString("b")).ToString, False)
        hojaExcel.Range(StringDecoder.DecodeString("EĶȳ")).Value = AppGlobals.Declaracion.ResolveValue(datosModelo.Table.Rows(0)(StringDecoder.DecodeString("b")).ToString, False)
        hojaExcel.Range(StringDecoder.DecodeString("KĶȳ")).Value = AppGlobals.Declaracion.ResolveValue(datosModelo.Table.Rows(0)(StringDecoder.DecodeString("b")).ToString, False)

        ' The same flag that chose the label above also decides here whether the column value is
        ' copied into two cells. When the flag is false, those cells get decoded constants
        ' instead.
        If datosModelo.Table.Rows(0)(StringDecoder.DecodeString("p")) Then

            hojaExcel.Range(StringDecoder.DecodeString("BĶȷ")).Value = StringDecoder.DecodeString("QǬ")

            hojaExcel.Range(StringDecoder.DecodeString("AĶȷ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("b")).ToString
            hojaExcel.Range(StringDecoder.DecodeString("KĶȷ")).Value = datosModelo.Table.Rows(0)(StringDecoder.DecodeString("b")).ToString

        Else

            hojaExcel.Range(StringDecoder.DecodeString("BĶȷ")).Value = StringDecoder.DecodeString("LŮ")

            hojaExcel.Range(StringDecoder.DecodeString("AĶȷ")).Value = StringDecoder.DecodeString("")
            hojaExcel.Range(StringDecoder.DecodeString("KĶȷ")).Value = StringDecoder.DecodeString("")

        End If

        ' The totals go through the _hojaExcel field, not the hojaExcel parameter. They land on
        ' whatever sheet that field refers to, which may not be the sheet passed in. Numeric types
        ' are preserved, so Excel stores them as numbers rather than text.
        _hojaExcel.Range(StringDecoder.DecodeString("KĶȸ")).Value = indiceGolfTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȱ")).Value = hoyosTotal
        _hojaExcel.Range(StringDecoder.DecodeString("KķȰ")).Value = indiceSumasTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȳ")).Value = totaladas
        _hojaExcel.Range(StringDecoder.DecodeString("KķȲ")).Value = indiceRestasTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȵ")).Value = totalparTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȴ")).Value = netoAPagarTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȷ")).Value = hojasTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȹ")).Value = AFIPTotal
        _hojaExcel.Range(StringDecoder.DecodeString("Kķȸ")).Value = registrosTotal

        ' The password comes from _Pass, and the three True arguments protect drawing objects,
        ' contents and scenarios. After this call, Excel rejects changes to locked cells,
        ' including changes from code, until the sheet is unprotected with the same password.
        hojaExcel.Protect(_Pass, True, True, True)

    End Sub

End Class
