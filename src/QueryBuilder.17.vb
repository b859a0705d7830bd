' Works against in-memory DataTables returned by Tabla and against the ODBC connection held in
' _Conexion. The editing methods find rows with DataTable.Select, mark them deleted, then hand off
' to SaveBatch, InsertFullRecord or ValidateRow2; if that step throws, they undo pending edits
' with RejectChanges and rethrow only the message. Each loading method builds an OdbcDataAdapter
' over _Conexion, fills a new DataTable and returns it, and the scalar lookups return the first
' cell of the first row. BuildFilterTable links the two halves by turning distinct values from a
' cached table into query text for QueryTable2.
Partial Public Class QueryBuilder


    ''' <summary>
    ''' Marks the first row matching CodigoIngreso and NroFicha in one cached table as deleted,
    ''' along with every matching row of a second table, then calls SaveBatch with the remaining
    ''' arguments.
    ''' </summary>
    Public Sub DeleteMatchingRows(ByVal CodigoIngreso As String, ByVal Area As QueryBuilder.RecordKind, ByVal Recibido As String, ByVal FechaIng As String, ByVal Cantidad As String, ByVal TablaIngresos() As Microsoft.VisualBasic.Collection, Optional ByVal NroFicha As String = "")
        Dim filaEncontrada() As DataRow
        Dim dFila As DataRow
        Dim oTablaIngresos As DataTable
        Dim oTablaIngresosCaja As DataTable
        oTablaIngresos = Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
        filaEncontrada = oTablaIngresos.Select(StringDecoder.DecodeString("") & CodigoIngreso & StringDecoder.DecodeString("") & NroFicha & StringDecoder.DecodeString(""))
        Dim cnt As Integer = filaEncontrada.Length
        ' Exiting here leaves the second table untouched and skips SaveBatch when the first lookup
        ' finds nothing.
        If cnt <= 0 Then Exit Sub

        oTablaIngresosCaja = Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
        ' Select returns a separate array, so deleting rows while looping over it does not disturb
        ' the iteration. A row still in the Added state is removed outright rather than marked.
        For Each dFila In oTablaIngresosCaja.Select(StringDecoder.DecodeString("") & CodigoIngreso & StringDecoder.DecodeString("") & NroFicha & StringDecoder.DecodeString(""))
            dFila.Delete()
        Next
        ' Only the first match is deleted; any further rows matching the same filter stay in
        ' place.
        filaEncontrada(0).Delete()
        Try
            Me.SaveBatch(Area, Recibido, FechaIng, Cantidad, TablaIngresos, NroFicha)
        Catch ex As Exception
            ' RejectChanges reverts every pending change in each table, which restores the rows
            ' marked deleted above along with any other unsaved edits.
            Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            ' Callers receive a plain Exception carrying the same message, not the original
            ' exception type.
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces a record by deleting the row located through Titular and calling InsertFullRecord
    ''' with the other arguments passed through, plus a final False.
    ''' </summary>
    Public Sub UpdateRecord(ByVal bEsAlta As Boolean, ByVal Titular As String, ByVal dTipoFicha As Byte, ByVal Cliente As String,
                            ByVal Area As QueryBuilder.RecordKind, ByVal Recibido As String, ByVal Fecha As Date, ByVal bConFecha As Boolean,
                            ByVal dFechaDesde As Date, ByVal dFechaHasta As Date, ByVal nPlazo As Byte, ByVal nCuotas As Byte,
                            ByVal dMedioCVto As Date, ByVal dMedioCUpon As String, ByVal dMedioCNumero As String, ByVal dMedioCTipo As Byte,
                            ByVal dMedioCicbc As String, ByVal dEfectivoImporte As Double, ByVal dMedioCImporte As Double,
                            ByVal dMedioDImporte As Double, ByVal dMEdioDnumero As Integer,
                            ByVal dTarjetaImporte As Double, ByVal dTarjetaNumero As Integer,
                            ByVal dChequesImporte As Double, ByVal dChequesCantidad As Integer, ByVal dTipoCaja As Byte,
                            ByVal dTotal As Double, ByVal dTotalIng As Double, Optional ByVal bConCobranza As Boolean = True,
                            Optional ByVal bConCtaCte As Boolean = True, Optional ByVal CodFicha As Long = -1, Optional ByVal CodCliente As Long = -1,
                            Optional ByVal Plazo As Integer = -1, Optional ByVal Cuota As Integer = -1,
                            Optional ByVal esCancelado As Boolean = False, Optional ByVal nMedioOri As String = "",
                            Optional ByVal nSerieOri As String = "", Optional ByVal nNumeroOri As String = "",
                            Optional ByVal nTipoMovManOri As String = "", Optional ByVal nMedioEotraCrea As String = "",
                            Optional ByVal nSerieEotraCrea As String = "", Optional ByVal nNumeroEotraCrea As String = "",
                            Optional ByVal nTipoMovManEotraCrea As String = "", Optional ByVal nConceptoEotraCrea As String = "", Optional ByVal OtraMonedaCod As String = "")
        Dim filaEncontrada() As DataRow

        ' Titular is split on a separator, and part 1 goes into the filter before part 0. For
        ' example, if Titular splits into "A" and "B", the filter receives "B" first and then "A".
        ' Without a separator, Split yields one element and index 1 throws before anything
        ' changes.
        filaEncontrada = Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & Split(Titular, StringDecoder.DecodeString(""))(1) & StringDecoder.DecodeString("") & Split(Titular, StringDecoder.DecodeString(""))(0))
        Dim cnt As Integer = filaEncontrada.Length
        ' With no match, nothing is deleted and InsertFullRecord is not called.
        If cnt <= 0 Then Exit Sub

        Dim nFicha As String
        Dim nNumeroFicha As Byte

        ' Both fields are read before Delete, because a row's current values cannot be read once
        ' it is marked deleted. Convert.ToByte throws if the stored value is DBNull or falls
        ' outside 0 to 255.
        nNumeroFicha = Convert.ToByte(filaEncontrada(0)(StringDecoder.DecodeString("")))
        nFicha = filaEncontrada(0)(StringDecoder.DecodeString("")).ToString

        Try
            filaEncontrada(0).Delete()
            InsertFullRecord(bEsAlta, dTipoFicha, Cliente, Area, Recibido, Fecha, bConFecha,
                dFechaDesde, dFechaHasta, nPlazo, nCuotas, dMedioCVto, dMedioCUpon, dMedioCNumero, dMedioCTipo,
                dMedioCicbc, dEfectivoImporte, dMedioCImporte, dMedioDImporte, dMEdioDnumero,
                dTarjetaImporte, dTarjetaNumero, dChequesImporte, dChequesCantidad, dTipoCaja, dTotal, dTotalIng,
                bConCobranza, bConCtaCte, CodFicha, CodCliente, Plazo, Cuota, esCancelado,
                nMedioOri, nSerieOri, nNumeroOri, nTipoMovManOri, nMedioEotraCrea, nSerieEotraCrea,
                nNumeroEotraCrea, nTipoMovManEotraCrea, nConceptoEotraCrea, OtraMonedaCod, False)
            ' ThrowOnDuplicate runs only when the stored value read into nFicha differs from the
            ' Cliente passed in. It is given the number and value read from the old row.
            If nFicha <> Cliente Then
                ThrowOnDuplicate(nNumeroFicha, nFicha)
            End If
        Catch ex As Exception
            ' Only this table's pending changes are reverted, which brings back the row deleted at
            ' the start of the Try.
            Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills fields of the first row of a cached table: CodigoFicha, NroTitular, a date or DBNull,
    ''' and a value looked up by QueryScalarById. The row is then validated and assigned back
    ''' through the Fila property.
    ''' </summary>
    Public Sub SaveRecord(ByVal CodigoFicha As Byte, Optional ByVal NroTitular As String = "", Optional ByVal Fecha As String = "")
        Dim Dato As DataRow

        ' Rows(0) sits outside the Try, so an empty table raises IndexOutOfRangeException instead
        ' of the fixed message below.
        Dato = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)
        Try
            Dato(StringDecoder.DecodeString("")) = CodigoFicha
            Dato(StringDecoder.DecodeString("")) = NroTitular
            ' Any Fecha that IsDate rejects, including the default empty string, stores DBNull
            ' rather than failing.
            If IsDate(Fecha) Then
                Dato(StringDecoder.DecodeString("")) = Convert.ToDateTime(Fecha)
            Else
                Dato(StringDecoder.DecodeString("")) = DBNull.Value
            End If
            ' CodigoFicha widens from Byte to Integer here. If the lookup finds no row, the catch
            ' below reports it.
            Dato(StringDecoder.DecodeString("")) = QueryScalarById(CodigoFicha)
        Catch ex As Exception
            ' Any failure in this block becomes the same fixed message. Fields assigned before the
            ' failure keep their new values, because no RejectChanges runs on this path.
            Throw New Exception("Error al cargar ficha")
        End Try

        Try
            ValidateRow2(Dato)
            Fila(StringDecoder.DecodeString(""), False) = Dato
        Catch ex As Exception
            ' Here the reverting table is reached directly through _dsModelo rather than through
            ' Tabla.
            _dsModelo.Tables(StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Rows.Clear removes rows outright instead of marking them deleted, so no deletion is tracked
    ''' for them.
    ''' </summary>
    Public Sub ClearRows2()
        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub
    ''' <summary>
    ''' Marks only the first row matching NroFicha as deleted. If nothing matches, the method does
    ''' nothing.
    ''' </summary>
    Public Sub DeleteRowById(ByVal NroFicha As Integer)
        Dim filaEncontrada() As DataRow
        Dim DRow As DataRow
        Dim Cnt As Integer
        filaEncontrada = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & NroFicha)
        Cnt = filaEncontrada.Length
        If Cnt <= 0 Then Exit Sub
        DRow = filaEncontrada(0)
        DRow.Delete()
    End Sub
    Private Function CheckAccess(ByVal B As RecordKind, ByVal tecla As String) As Boolean
        ' The enum is passed by its numeric value, so the rule checked depends on the RecordKind
        ' member's underlying number.
        Return CodeValidator.CheckByRule(CInt(B), tecla)
    End Function
    ''' <summary>
    ''' Returns every row and column of INGRESOS. Fill opens the connection if it is closed and
    ''' closes it again afterwards.
    ''' </summary>
    Public Function TipoVia() As DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter
        Dim Tabla As New DataTable
        Query = "SELECT INGRESOS.* FROM INGRESOS"

        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)
        Return Tabla
    End Function

    ''' <summary>
    ''' Returns the Ingreso column for one INTERNO value as text.
    ''' </summary>
    Public Function QueryScalar(ByVal nCodigo As String) As String
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter
        Dim Tabla As New DataTable
        Query = "SELECT Ingresos.Ingreso FROM INGRESOS WHERE INTERNO=?" & StringDecoder.DecodeString("")

        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        ' ODBC binds ? placeholders by position, not by name, so the order of AddWithValue calls
        ' is what matters.
        Conexion.SelectCommand.Parameters.AddWithValue("?", nCodigo)
        Conexion.Fill(Tabla)
        ' When no row matches, Rows(0) throws IndexOutOfRangeException; no empty value is
        ' returned.
        Return Tabla.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Loads the whole TIPO_TITULAR table afresh on each call; nothing is cached.
    ''' </summary>
    Public Function LoadTableCopy() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = "SELECT [TIPO_TITULAR].* FROM TIPO_TITULAR"
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' Loads the whole SUB_MODULO table afresh on each call.
    ''' </summary>
    Public Function LoadSummary() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = "SELECT [SUB_MODULO].* FROM SUB_MODULO"
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' Returns the first column of the first matching row. With SELECT *, that column is whichever
    ''' comes first in the table, and ORDER BY nombre decides which row comes first when several
    ''' share the code.
    ''' </summary>
    Public Function QueryScalarFiltered(ByVal nCodigo As String) As String
        Dim Query As String
        Dim dt As New DataTable
        Dim da As Odbc.OdbcDataAdapter

        Query = "SELECT * FROM depositantes WHERE Codigo=? ORDER BY nombre"

        da = New Odbc.OdbcDataAdapter(Query, _Conexion)
        da.SelectCommand.Parameters.AddWithValue("?", nCodigo)
        da.Fill(dt)
        Return dt.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' pValores is placed between two fixed fragments and run as part of the SQL text itself, not
    ''' bound as a parameter. The caller therefore decides what the query contains.
    ''' </summary>
    Public Function QueryTable2(ByVal pValores As String) As DataTable

        Dim Tabla As New DataTable
        Dim Conexion As Odbc.OdbcDataAdapter

        Dim Query As String

        Query = StringDecoder.DecodeString("") & pValores & StringDecoder.DecodeString("")

        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' Follows the same fill-and-return pattern as the other loaders. The columns returned are
    ''' whatever the fixed query selects.
    ''' </summary>
    Public Function LoadLookup() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    Public Function LoadCatalog() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    Public Function LoadStatus() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' Gathers the distinct values of one column from a cached table, joins them into query text
    ''' and runs it through QueryTable2.
    ''' </summary>
    Public Function BuildFilterTable() As DataTable
        Dim Valores As String = StringDecoder.DecodeString("")
        If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Count > 0 Then
            ' Copy is taken so that building a view and a distinct table leaves the cached table
            ' and its default view unchanged.
            Dim dtv As DataView = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Copy().DefaultView
            Dim dtDistintos As DataTable
            ' ToTable with True keeps one row per distinct value of the named column.
            dtDistintos = dtv.ToTable(True, StringDecoder.DecodeString(""))
            For Each Dato As DataRow In dtDistintos.Rows
                Valores &= StringDecoder.DecodeString("") & Dato(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("")
            Next
            Valores &= StringDecoder.DecodeString("")
            Valores = Valores.Replace(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
        End If
        ' If the cached table was empty, or the built text equals the comparison value, an empty
        ' DataTable is returned without touching the database.
        If Valores = StringDecoder.DecodeString("") Then
            Return New DataTable()
        End If
        Return QueryTable2(Valores)
    End Function

    ''' <summary>
    ''' campo is inserted into the filter expression as text, while valor is formatted from an
    ''' Integer. If no row matches, String.Empty is returned.
    ''' </summary>
    Public Function GetFieldValue(ByVal campo As String, ByVal valor As Integer) As String
        Dim filaEncontrada() As DataRow
        filaEncontrada = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & campo & StringDecoder.DecodeString("") & valor)
        If filaEncontrada.Length = 0 Then
            Return String.Empty
        End If
        Return filaEncontrada(0)(StringDecoder.DecodeString("")).ToString
    End Function

    ''' <summary>
    ''' Maps each recognised value to one of two results chosen by bAlternativo, and maps anything
    ''' else to one default. Nothing passed as valor throws on ToString.
    ''' </summary>
    Public Function ResolveValue(ByVal valor As String, Optional ByVal bAlternativo As Boolean = False) As Object
        Select Case valor.ToString
            Case StringDecoder.DecodeString(""), StringDecoder.DecodeString("")
                ' IIf evaluates both branches before choosing one, which is harmless here because
                ' each branch is only a string lookup.
                Return IIf(bAlternativo, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
            Case StringDecoder.DecodeString("")
                Return IIf(bAlternativo, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
            Case StringDecoder.DecodeString("")
                Return IIf(bAlternativo, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))
            Case Else
                Return StringDecoder.DecodeString("")
        End Select
    End Function

    Public Function LoadCategories() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    Public Function LoadItems() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' The integer is appended straight into the query text. An empty result makes Rows(0) throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Function QueryScalarById(ByVal codigo As Integer) As String
        Dim Query As String
        Dim dt As New DataTable
        Dim da As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("") & codigo

        da = New Odbc.OdbcDataAdapter(Query, _Conexion)
        da.Fill(dt)

        Return dt.Rows(0)(0).ToString
    End Function

    Public Function LoadOptions() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    Public Function LoadBranches() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function

    ''' <summary>
    ''' Works like QueryScalarById, except that an empty result is turned into an exception with a
    ''' fixed message. Errors raised by Fill occur outside the Try and propagate unchanged.
    ''' </summary>
    Public Function QueryScalarByIdSafe(ByVal i As Integer) As String
        Dim B As New DataTable
        Dim C As Odbc.OdbcDataAdapter
        Dim Q As String

        Q = StringDecoder.DecodeString("") & i

        C = New Odbc.OdbcDataAdapter(Q, _Conexion)
        C.Fill(B)

        Try
            Return B.Rows(0)(0).ToString

        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as QueryScalarByIdSafe, with its own query prefix and fixed error
    ''' message.
    ''' </summary>
    Public Function QueryCellById(ByVal i As Integer) As String
        Dim B As New DataTable
        Dim C As Odbc.OdbcDataAdapter
        Dim Q As String

        Q = StringDecoder.DecodeString("") & i

        C = New Odbc.OdbcDataAdapter(Q, _Conexion)
        C.Fill(B)

        Try
            Return B.Rows(0)(0).ToString

        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try
    End Function

    ''' <summary>
    ''' Loads a full table afresh on each call using the same fill-and-return pattern.
    ''' </summary>
    Public Function LoadPrices() As DataTable
        Dim Tabla As New DataTable
        Dim Query As String
        Dim Conexion As Odbc.OdbcDataAdapter

        Query = StringDecoder.DecodeString("")
        Conexion = New Odbc.OdbcDataAdapter(Query, _Conexion)
        Conexion.Fill(Tabla)

        Return Tabla
    End Function
End Class
