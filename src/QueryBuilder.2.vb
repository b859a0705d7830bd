' Builds and edits rows of DataTables reached through the class's four-argument default indexer
' and its Fila property. The three Insert methods clone the schema of the current table and fill
' one new row from their arguments plus one value copied from that table's first row. They pass
' the row to a per-method helper and assign a table holding only that row back through the
' indexer. The update methods find a row by a filter built from Linea, or from Clave in
' ReplaceRow, overwrite its columns, run a helper and hand the row to Fila. Failures are rethrown
' as new Exception objects, and in the second stage of each update method the table's pending
' changes are rolled back first.
Partial Public Class QueryBuilder

    ''' <summary>
    ''' The source table must hold at least one row, because one value is copied from Rows(0). With
    ''' an empty table that indexing throws inside the Try and surfaces as a plain Exception
    ''' carrying the original message. String arguments are trimmed, so a Nothing string also fails
    ''' there. The optional Referencia arguments default to -1 and the Texto arguments to empty
    ''' strings, which Trim leaves empty. Formatear is only forwarded to FormatRecord.
    ''' </summary>
    Public Sub InsertFullRecord(ByVal Activo As Boolean, ByVal Linea As Byte, ByVal CodigoNominador As String, ByVal Tipo As RecordKind, ByVal Descripcion As String, ByVal VigenciaDesde As Date, ByVal ColocaSalario As Boolean, ByVal VigenciaHasta As Date, ByVal FechaCorte As Date, ByVal TipoCalculo As Byte, ByVal FontCorrelativa As Byte, ByVal FechaProceso As Date, ByVal PeriodoProrrateo As String, ByVal OrigenAcreditacion As String, ByVal OrigenDevengado As Byte, ByVal FormaCalculo As String, ByVal PlazoCuotas As Double, ByVal ValorCuota As Double, ByVal CuotaMaxima As Double, ByVal OrdenPlazoCuotas As Integer, ByVal ValorCuotaMaxima As Double, ByVal OrdenValorCuota As Integer, ByVal ValorCuotaMinima As Double, ByVal OrdenCuotaMaxima As Integer, ByVal OrigenCuotaMaxima As Byte, ByVal Valor As Double, ByVal CuotaMinima As Double, Optional ByVal GeneraLogDetalle As Boolean = True, Optional ByVal GeneraLogDebug As Boolean = True, Optional ByVal Referencia1 As Long = -1, Optional ByVal Referencia2 As Long = -1, Optional ByVal Referencia3 As Long = -1, Optional ByVal Referencia4 As Long = -1, Optional ByVal Consolidado As Boolean = False, Optional ByVal Texto1 As String = "", Optional ByVal Texto2 As String = "", Optional ByVal Texto3 As String = "", Optional ByVal Texto4 As String = "", Optional ByVal Texto5 As String = "", Optional ByVal Texto6 As String = "", Optional ByVal Texto7 As String = "", Optional ByVal Texto8 As String = "", Optional ByVal Texto9 As String = "", Optional ByVal Texto10 As String = "", Optional ByVal Formatear As Boolean = False)
        Dim filaNueva As DataRow
        Dim _dtAux As New DataTable

        ' Clone copies the columns and constraints but no rows, so the new row is built against
        ' the same schema while the live table stays untouched until the final assignment.
        _dtAux = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        filaNueva = _dtAux.NewRow
        Try
            ' Copies a value from the first existing row into the new row; it is the only value
            ' here not taken from the arguments.
            filaNueva(StringDecoder.DecodeString("")) = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            filaNueva(StringDecoder.DecodeString("")) = Linea
            filaNueva(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            filaNueva(StringDecoder.DecodeString("")) = Tipo
            filaNueva(StringDecoder.DecodeString("")) = Descripcion.Trim
            filaNueva(StringDecoder.DecodeString("")) = VigenciaDesde
            filaNueva(StringDecoder.DecodeString("")) = ColocaSalario
            filaNueva(StringDecoder.DecodeString("")) = VigenciaHasta
            filaNueva(StringDecoder.DecodeString("")) = FechaCorte
            filaNueva(StringDecoder.DecodeString("")) = TipoCalculo
            filaNueva(StringDecoder.DecodeString("")) = FontCorrelativa
            filaNueva(StringDecoder.DecodeString("")) = PeriodoProrrateo.Trim
            filaNueva(StringDecoder.DecodeString("")) = FechaProceso
            filaNueva(StringDecoder.DecodeString("")) = OrigenAcreditacion.Trim
            filaNueva(StringDecoder.DecodeString("")) = OrigenDevengado
            filaNueva(StringDecoder.DecodeString("")) = FormaCalculo.Trim
            filaNueva(StringDecoder.DecodeString("")) = PlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = ValorCuota
            filaNueva(StringDecoder.DecodeString("")) = CuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = OrdenPlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = ValorCuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = OrdenValorCuota
            filaNueva(StringDecoder.DecodeString("")) = ValorCuotaMinima
            filaNueva(StringDecoder.DecodeString("")) = OrdenCuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = GeneraLogDetalle
            filaNueva(StringDecoder.DecodeString("")) = GeneraLogDebug
            filaNueva(StringDecoder.DecodeString("")) = Referencia1
            filaNueva(StringDecoder.DecodeString("")) = Referencia2
            filaNueva(StringDecoder.DecodeString("")) = Referencia3
            filaNueva(StringDecoder.DecodeString("")) = Referencia4
            filaNueva(StringDecoder.DecodeString("")) = Consolidado
            filaNueva(StringDecoder.DecodeString("")) = Texto1.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto2.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto3.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto4.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto5.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto6.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto7.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto8.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto9.Trim
            filaNueva(StringDecoder.DecodeString("")) = Texto10.Trim
            filaNueva(StringDecoder.DecodeString("")) = Activo
            filaNueva(StringDecoder.DecodeString("")) = OrigenCuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = Valor
            filaNueva(StringDecoder.DecodeString("")) = CuotaMinima
        Catch ex As Exception
            ' The new Exception keeps only the message of the original error, so callers cannot
            ' catch the specific ADO.NET or conversion exception type raised by an assignment.
            Throw New Exception(ex.Message)
        End Try
        ' FormatRecord runs on the detached row before it is added, so whatever it changes is
        ' already in place when the table is assigned back.
        FormatRecord(filaNueva, Formatear)
        _dtAux.Rows.Add(filaNueva)
        ' The table assigned through the indexer contains only this one new row; how existing data
        ' is treated is decided by the indexer's setter.
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = _dtAux
    End Sub

    ''' <summary>
    ''' Works like InsertFullRecord, but strings are stored as given, without Trim. An assignment
    ''' failure is replaced by an Exception with a fixed message instead of the original one. The
    ''' same precondition applies: the source table needs at least one row for the Rows(0) copy.
    ''' </summary>
    Public Sub InsertAmountRecord(ByVal CodigoNominador As String, ByVal TipoOrigen As RecordKind, ByVal Descripcion As String, ByVal TipoDestino As RecordKind, ByVal Referencia As String, ByVal PlazoCuotas As Double, ByVal OrdenPlazoCuotas As Integer, ByVal ValorCuota As Double, ByVal OrdenValorCuota As Integer, ByVal CuotaMaxima As Double, ByVal OrdenCuotaMaxima As Integer, ByVal Consolidado As Boolean)
        Dim filaNueva As DataRow
        Dim _dtAux As DataTable = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        filaNueva = _dtAux.NewRow()
        Try
            filaNueva(StringDecoder.DecodeString("")) = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            filaNueva(StringDecoder.DecodeString("")) = CodigoNominador
            filaNueva(StringDecoder.DecodeString("")) = TipoOrigen
            filaNueva(StringDecoder.DecodeString("")) = Descripcion
            filaNueva(StringDecoder.DecodeString("")) = TipoDestino
            filaNueva(StringDecoder.DecodeString("")) = Referencia
            filaNueva(StringDecoder.DecodeString("")) = PlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = OrdenPlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = ValorCuota
            filaNueva(StringDecoder.DecodeString("")) = OrdenValorCuota
            filaNueva(StringDecoder.DecodeString("")) = CuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = OrdenCuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = Consolidado
        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        ' BuildFilterClause receives the filled row before it joins the cloned table, so its
        ' effects are part of what the indexer setter receives.
        BuildFilterClause(filaNueva)
        _dtAux.Rows.Add(filaNueva)
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = _dtAux
    End Sub

    ''' <summary>
    ''' Only CodigoNominador is trimmed. The row gets the first-row value and the three pairs of
    ''' amount and order arguments, while every other column keeps the default that NewRow gives it
    ''' from the schema.
    ''' </summary>
    Public Sub InsertMeasureRecord(ByVal CodigoNominador As String, ByVal PlazoCuotas As Double, ByVal OrdenPlazoCuotas As Integer, ByVal ValorCuota As Double, ByVal OrdenValorCuota As Integer, ByVal CuotaMaxima As Double, ByVal OrdenCuotaMaxima As Integer)
        Dim filaNueva As DataRow
        Dim dt As New DataTable
        dt = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        filaNueva = dt.NewRow()
        Try
            filaNueva(StringDecoder.DecodeString("")) = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            filaNueva(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            filaNueva(StringDecoder.DecodeString("")) = PlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = OrdenPlazoCuotas
            filaNueva(StringDecoder.DecodeString("")) = ValorCuota
            filaNueva(StringDecoder.DecodeString("")) = OrdenValorCuota
            filaNueva(StringDecoder.DecodeString("")) = CuotaMaxima
            filaNueva(StringDecoder.DecodeString("")) = OrdenCuotaMaxima
        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        ' BuildSearchClause runs on the detached row before it is added and assigned back.
        BuildSearchClause(filaNueva)
        dt.Rows.Add(filaNueva)
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = dt
    End Sub

    ''' <summary>
    ''' Edits the first row of the table in place rather than adding one. Descripcion is stored as a
    ''' date only when IsDate accepts it. For example, "" (the default) or "abc" gives DBNull.Value,
    ''' while a parsable date string is converted with Convert.ToDateTime under the current culture.
    ''' </summary>
    Public Sub vf(ByVal Update As Boolean, Optional ByVal CodigoNominador As String = "", Optional ByVal Descripcion As String = "")
        ' Rows(0) requires at least one row; the lookup happens before the Try, so an empty table
        ' raises IndexOutOfRangeException directly to the caller.
        Dim filaActual As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)
        Try
            filaActual(StringDecoder.DecodeString("")) = Update
            filaActual(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            Dim bIsDate As Boolean = IsDate(Descripcion)
            If bIsDate Then
                filaActual(StringDecoder.DecodeString("")) = Convert.ToDateTime(Descripcion)
            Else
                filaActual(StringDecoder.DecodeString("")) = DBNull.Value
            End If
        Catch ex As Exception
            ' Errors in this first block are rethrown without rolling back, so any columns already
            ' assigned keep their new values.
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        Try
            ' SplitIntoList runs before Fila is assigned, so an exception from either step reaches
            ' the rollback below.
            SplitIntoList(filaActual, Nothing)
            Fila(StringDecoder.DecodeString(""), False) = filaActual
        Catch ex As Exception
            ' Rolls back through _dsModelo rather than through the indexer used above.
            ' RejectChanges discards every pending edit in that table since the last
            ' AcceptChanges, not just this row's.
            _dsModelo.Tables(StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up rows with a filter expression ending in Linea, then updates only the first match.
    ''' Every string argument is trimmed before storing. The optional ones default to empty strings,
    ''' which are stored as empty strings.
    ''' </summary>
    Public Sub UpdateRowById(ByVal Linea As Integer, ByVal ColocaSalario As Boolean, ByVal SueldoAcumuladoMes As Boolean, ByVal CodigoNominador As String, ByVal Descripcion As String, ByVal Valor As String, Optional ByVal TipoCalculo As String = "", Optional ByVal TipoDescuento As String = "", Optional ByVal OrigenAcreditacion As String = "", Optional ByVal OrigenDescuento As String = "", Optional ByVal OrigenDevengado As String = "", Optional ByVal FontCorrelativa As String = "", Optional ByVal PeriodoProrrateo As String = "", Optional ByVal FormaCalculo As String = "", Optional ByVal OrdenValorCuota As String = "", Optional ByVal OrdenCuotaMaxima As String = "", Optional ByVal OrdenPlazoCuota As String = "", Optional ByVal ValorCuota As String = "", Optional ByVal CuotaMaxima As String = "", Optional ByVal PlazoCuota As String = "")
        Dim filas() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & CStr(Linea))
        Dim Consolidado As Integer = 0
        ' Consolidado is a local count threshold of zero here, so the method returns silently,
        ' changing nothing, when the filter matches no row.
        If filas.Length <= Consolidado Then
            Return
        End If
        Dim s As String
        ' Captured before any overwrite, so s holds that column's previous value for the
        ' uniqueness check below.
        s = filas(0)(StringDecoder.DecodeString("")).ToString
        Try
            filas(0)(StringDecoder.DecodeString("")) = ColocaSalario
            filas(0)(StringDecoder.DecodeString("")) = SueldoAcumuladoMes
            filas(0)(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            filas(0)(StringDecoder.DecodeString("")) = Descripcion.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrigenDescuento.Trim
            filas(0)(StringDecoder.DecodeString("")) = TipoCalculo.Trim
            filas(0)(StringDecoder.DecodeString("")) = TipoDescuento.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrigenAcreditacion.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrigenDevengado.Trim
            filas(0)(StringDecoder.DecodeString("")) = FontCorrelativa.Trim
            filas(0)(StringDecoder.DecodeString("")) = PeriodoProrrateo.Trim
            filas(0)(StringDecoder.DecodeString("")) = FormaCalculo.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrdenValorCuota.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrdenCuotaMaxima.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrdenPlazoCuota.Trim
            filas(0)(StringDecoder.DecodeString("")) = ValorCuota.Trim
            filas(0)(StringDecoder.DecodeString("")) = Valor.Trim
            filas(0)(StringDecoder.DecodeString("")) = CuotaMaxima.Trim
            filas(0)(StringDecoder.DecodeString("")) = PlazoCuota.Trim
        Catch ex As Exception
            ' RejectChanges on the table discards the partial edits, so a failure midway does not
            ' leave the row half updated.
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        Try
            ' EnsureUnique receives the old value s and Linea. It runs only when s differs from
            ' the raw, untrimmed Descripcion argument, so trailing spaces count: "Pago" compared
            ' with "Pago " still triggers it.
            If s <> Descripcion Then
                EnsureUnique(s, Linea)
            End If
            ' BuildClause and then Fila run on the updated row; a failure in either rolls back
            ' every pending edit in the table before rethrowing with the original message.
            BuildClause(filas(0))
            Fila(StringDecoder.DecodeString(""), False) = filas(0)
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same lookup, zero-match early return and two-stage rollback as UpdateRowById, but
    ''' without a uniqueness check. It writes a smaller set of trimmed values, including
    ''' Abreviatura, and runs ComposeRecordText before Fila.
    ''' </summary>
    Public Sub UpdateRowDetails(ByVal Linea As Integer, ByVal CodigoNominador As String, ByVal Descripcion As String, ByVal Abreviatura As String, ByVal ColocaSalario As Boolean, ByVal SueldoAcumuladoMes As Boolean, Optional ByVal OrigenAcreditacion As String = "", Optional ByVal OrigenDescuento As String = "", Optional ByVal OrigenDevengado As String = "", Optional ByVal PeriodoProrrateo As String = "", Optional ByVal FormaCalculo As String = "")
        Dim filas() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & CStr(Linea))
        Dim Consolidado As Integer = 0
        If filas.Length <= Consolidado Then
            Return
        End If
        Try
            filas(0)(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            filas(0)(StringDecoder.DecodeString("")) = Descripcion.Trim
            filas(0)(StringDecoder.DecodeString("")) = Abreviatura.Trim
            filas(0)(StringDecoder.DecodeString("")) = ColocaSalario
            filas(0)(StringDecoder.DecodeString("")) = SueldoAcumuladoMes
            filas(0)(StringDecoder.DecodeString("")) = OrigenAcreditacion.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrigenDescuento.Trim
            filas(0)(StringDecoder.DecodeString("")) = OrigenDevengado.Trim
            filas(0)(StringDecoder.DecodeString("")) = PeriodoProrrateo.Trim
            filas(0)(StringDecoder.DecodeString("")) = FormaCalculo.Trim
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        Try
            ComposeRecordText(filas(0))
            Fila(StringDecoder.DecodeString(""), False) = filas(0)
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the three trimmed name arguments to the first row matched by Linea, then runs
    ''' ComposeTrimmedRecordText before Fila. A Nothing argument makes Trim throw, which rolls back
    ''' and raises an Exception with a fixed message.
    ''' </summary>
    Public Sub UpdateRowNames(ByVal Linea As Integer, ByVal CodigoNominador As String, ByVal Descripcion As String, ByVal Abreviatura As String)
        Dim filas() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & CStr(Linea))
        Dim Consolidado As Integer = 0
        If filas.Length <= Consolidado Then
            Return
        End If
        Try
            filas(0)(StringDecoder.DecodeString("")) = CodigoNominador.Trim
            filas(0)(StringDecoder.DecodeString("")) = Descripcion.Trim
            filas(0)(StringDecoder.DecodeString("")) = Abreviatura.Trim
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        Try
            ComposeTrimmedRecordText(filas(0))
            Fila(StringDecoder.DecodeString(""), False) = filas(0)
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces a row instead of editing it: the row found by Clave is deleted, and a new row is
    ''' built from the arguments and handed on without being added to the table here. Valor is
    ''' stored untrimmed and defaults to an empty string.
    ''' </summary>
    Public Sub ReplaceRow(ByVal Clave As String, ByVal Linea As Byte, ByVal CodigoNominador As String, ByVal Tipo As RecordKind, ByVal Descripcion As String, Optional ByVal Valor As String = "")
        ' Clave is split twice with the same separator, and its first two parts are spliced into
        ' the filter. If Clave yields fewer than two parts, Split(...)(1) throws
        ' IndexOutOfRangeException before any row is touched and outside any rollback.
        Dim filas() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & Split(Clave, StringDecoder.DecodeString(""))(0) & StringDecoder.DecodeString("") & Split(Clave, StringDecoder.DecodeString(""))(1))
        Dim Consolidado As Integer = 0
        If filas.Length <= Consolidado Then
            Return
        End If
        ' NewRow takes the live table's schema and column defaults, but the row stays detached
        ' from the table.
        Dim filaNueva As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).NewRow()
        Try
            ' The delete sits inside the Try so that a failure in the following assignments is
            ' undone, since RejectChanges restores rows deleted since the last AcceptChanges. A
            ' row still in the Added state is removed outright by Delete and is not restored.
            filas(0).Delete()
            filaNueva(StringDecoder.DecodeString("")) = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            filaNueva(StringDecoder.DecodeString("")) = Linea
            filaNueva(StringDecoder.DecodeString("")) = CodigoNominador
            filaNueva(StringDecoder.DecodeString("")) = Tipo
            filaNueva(StringDecoder.DecodeString("")) = Descripcion
            filaNueva(StringDecoder.DecodeString("")) = Valor
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
        Try
            ' ValidateRow3 sees the new row before Fila does. This is the only method here that
            ' passes True as Fila's second argument.
            ValidateRow3(filaNueva)
            Fila(StringDecoder.DecodeString(""), True) = filaNueva
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

End Class
