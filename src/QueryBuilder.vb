' Keeps an in-memory DataSet model of an ODBC database and edits it through indexed properties.
' RebuildSchema loads each qualifying table listed in the connection's schema, adds
' caption-labelled columns derived from a relation query, and sets Id to -1. The record methods
' then build or edit rows, run validators, and write results back through Tabla and Fila, which
' import rows and call AcceptChanges so committed edits end up in the Unchanged state. The model
' has to be built first, since every accessor dereferences _dsModelo.
Imports System.Data.Odbc

Partial Public Class QueryBuilder
    ''' <summary>
    ''' The single DataSet that every property and method reads and writes; RebuildSchema disposes
    ''' and replaces it.
    ''' </summary>
    Private _dsModelo As DataSet
    Private _Conexion As OdbcConnection
    Private _daAdaptador As OdbcDataAdapter
    Private _Comando As OdbcCommand
    Private _cbConstructor As OdbcCommandBuilder
    Public Property dsOrigen() As DataSet
        Get
            Return _dsModelo
        End Get
        Set(ByVal value As DataSet)
            _dsModelo = value
        End Set
    End Property
    ''' <summary>
    ''' Reads return the named table directly. Writes merge another table's rows into it rather than
    ''' replacing the table object.
    ''' </summary>
    Default Public Property Tabla(ByVal Nombre As String, Optional ByVal LimpiarRegistros As Boolean = False, Optional ByVal Filtro As String = "", Optional ByVal Orden As String = "") As DataTable
        Get
            Return _dsModelo.Tables(Nombre)
        End Get
        Set(ByVal value As DataTable)
            ' With LimpiarRegistros True the write replaces the existing rows (AddRecord uses
            ' this); with the default False it appends (InsertRecord uses this).
            If LimpiarRegistros Then _dsModelo.Tables(Nombre).Rows.Clear()

            ' ImportRow copies each row with its values and state, and the AcceptChanges that
            ' follows marks it Unchanged, so imported rows are never left pending.
            For Each drFila As DataRow In value.Rows
                _dsModelo.Tables(Nombre).ImportRow(drFila)
                _dsModelo.Tables(Nombre).AcceptChanges()
            Next
        End Set
    End Property
    ''' <summary>
    ''' Reads return the last row, e.g. Rows(2) when the table holds three rows, or Nothing when it
    ''' is empty.
    ''' </summary>
    Public Property Fila(ByVal Tabla As String, Optional ByVal ImportarNueva As Boolean = False) As DataRow
        Get
            If _dsModelo.Tables(Tabla).Rows.Count = 0 Then Return Nothing

            Return _dsModelo.Tables(Tabla).Rows(_dsModelo.Tables(Tabla).Rows.Count - 1)
        End Get
        Set(ByVal value As DataRow)
            ' With ImportarNueva False the row is not added, so the write only commits pending
            ' edits already made to rows of the table.
            If ImportarNueva Then
                _dsModelo.Tables(Tabla).Rows.Add(value)
            End If

            _dsModelo.Tables(Tabla).AcceptChanges()
        End Set
    End Property
    ''' <summary>
    ''' Works on the last row of the table. Reads give Nothing for an empty table instead of
    ''' throwing.
    ''' </summary>
    Public Property Campo(ByVal Tabla As String, ByVal NombreCampo As String) As Object
        Get
            If _dsModelo.Tables(Tabla).Rows.Count = 0 Then Return Nothing

            Return _dsModelo.Tables(Tabla).Rows(_dsModelo.Tables(Tabla).Rows.Count - 1)(NombreCampo)
        End Get
        Set(ByVal value As Object)
            ' Writing to an empty table first appends a blank NewRow, so the value always has a
            ' row to land in; this row stays Added because no AcceptChanges follows.
            If _dsModelo.Tables(Tabla).Rows.Count = 0 Then
                _dsModelo.Tables(Tabla).Rows.Add(_dsModelo.Tables(Tabla).NewRow)
            End If

            _dsModelo.Tables(Tabla).Rows(_dsModelo.Tables(Tabla).Rows.Count - 1)(NombreCampo) = value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the whole model from the live connection. Any DataTable or DataRow references taken
    ''' from the old DataSet stop belonging to the model.
    ''' </summary>
    Private Sub RebuildSchema()
        If Not _dsModelo Is Nothing Then _dsModelo.Dispose()

        _dsModelo = New DataSet(StringDecoder.DecodeString(""))

        _daAdaptador = New OdbcDataAdapter(StringDecoder.DecodeString(""), _Cadena_Conexion)

        ' Lists the database tables through the ODBC metadata collection; each row describes one
        ' table.
        Dim dtProcedimientos As DataTable = _Conexion.GetSchema(System.Data.Odbc.OdbcMetaDataCollectionNames.Tables)

        For Each drProcedimiento As DataRow In dtProcedimientos.Rows
            ' Skips a table when a schema field differs from the expected value or its name starts
            ' with either of two prefixes, compared ignoring case under the current culture.
            If drProcedimiento(StringDecoder.DecodeString("")) <> StringDecoder.DecodeString("") OrElse drProcedimiento(StringDecoder.DecodeString("")).ToString.StartsWith(StringDecoder.DecodeString(""), StringComparison.CurrentCultureIgnoreCase) OrElse drProcedimiento(StringDecoder.DecodeString("")).ToString.StartsWith(StringDecoder.DecodeString(""), StringComparison.CurrentCultureIgnoreCase) Then Continue For

            ' Builds a query per table from its name and fills a DataTable of that name;
            ' FillSchema with Mapped then adds column types, lengths and keys to the filled table.
            _daAdaptador = New OdbcDataAdapter(StringDecoder.DecodeString("") & drProcedimiento(StringDecoder.DecodeString("")) & StringDecoder.DecodeString(""), _Conexion)

            _daAdaptador.Fill(_dsModelo, drProcedimiento(StringDecoder.DecodeString("")))

            _daAdaptador.FillSchema(_dsModelo.Tables(drProcedimiento(StringDecoder.DecodeString(""))), SchemaType.Mapped)
        Next

        ' A relation query is read into a scratch table; each of its rows names two model tables
        ' and the parts of a new column's name and caption.
        Dim dtModelo As New DataTable

        _daAdaptador = New OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)

        _daAdaptador.Fill(dtModelo)

        For Each drRelacion As DataRow In dtModelo.Rows
            ' Relations whose looked-up table has at most one column are skipped; the next step
            ' reads Columns(1), the second column.
            If _dsModelo.Tables(drRelacion(StringDecoder.DecodeString("")).ToString).Columns.Count <= 1 Then Continue For

            Dim dtTabla1 As DataTable = _dsModelo.Tables(drRelacion(StringDecoder.DecodeString("")).ToString)
            Dim dtTabla2 As DataTable = _dsModelo.Tables(drRelacion(StringDecoder.DecodeString("")).ToString)

            ' Adds to the first table a copy of the second column of the other table, with type
            ' and max length kept and a name and caption built from the relation row.
            dtTabla1.Columns.Add(CreateColumn(dtTabla2.Columns(1), StringDecoder.DecodeString("") & drRelacion(StringDecoder.DecodeString("")).ToString, drRelacion(StringDecoder.DecodeString("")).ToString & StringDecoder.DecodeString("") & drRelacion(StringDecoder.DecodeString("")).ToString))
        Next

        ' For each column of the source table that the target table lacks, adds a column with the
        ' same name, type and max length and a prefixed caption, so the target ends up holding
        ' every source column name.
        For Each dcEvento As DataColumn In _dsModelo.Tables(StringDecoder.DecodeString("")).Columns
            If _dsModelo.Tables(StringDecoder.DecodeString("")).Columns.Contains(dcEvento.ColumnName) Then Continue For
            Dim dcAdaptada As DataColumn

            dcAdaptada = New DataColumn(dcEvento.ColumnName, dcEvento.DataType)
            dcAdaptada.MaxLength = dcEvento.MaxLength
            dcAdaptada.Caption = StringDecoder.DecodeString("") & dcEvento.ColumnName

            _dsModelo.Tables(StringDecoder.DecodeString("")).Columns.Add(dcAdaptada)
        Next

        Id = -1
    End Sub
    ''' <summary>
    ''' Copies values by column name into a new, unattached row of Tabla, defaulting to the source
    ''' row's own table. Columns missing from the source keep their defaults; e.g. a target with A,
    ''' B, C and a source with A, C leaves B unset.
    ''' </summary>
    Private Function CloneRow(ByVal Fila As DataRow, Optional ByVal Tabla As DataTable = Nothing) As DataRow
        If Tabla Is Nothing Then Tabla = Fila.Table

        Dim drNuevo As DataRow = Tabla.NewRow

        For Each dcColumna As DataColumn In Tabla.Columns
            If Not Fila.Table.Columns.Contains(dcColumna.ColumnName) Then Continue For
            drNuevo(dcColumna.ColumnName) = Fila(dcColumna.ColumnName)
        Next

        Return drNuevo
    End Function
    ''' <summary>
    ''' Makes a detached copy of a column's data type and MaxLength under a new name and caption, so
    ''' it can be added to a different table.
    ''' </summary>
    Private Function CreateColumn(ByVal Columna As DataColumn, Optional ByVal Nombre As String = vbNullChar, Optional ByVal Titulo As String = vbNullChar) As DataColumn
        ' When the name or caption equals the decoded sentinel string, the source column's name or
        ' caption is used instead.
        If Nombre = StringDecoder.DecodeString("") Then Nombre = Columna.ColumnName
        If Titulo = StringDecoder.DecodeString("") Then Titulo = Columna.Caption


        Dim dcNueva As New DataColumn(Nombre)
        dcNueva.DataType = Columna.DataType

        With dcNueva
            .MaxLength = Columna.MaxLength
            .Caption = Titulo
        End With

        Return dcNueva
    End Function
    ''' <summary>
    ''' Builds one complete record in a clone of the table and, only after validation passes,
    ''' replaces the table's rows with it.
    ''' </summary>
    Public Sub AddRecord(ByVal codigo As String, _
                          ByVal nombre As String, _
                          ByVal rfc As String, _
                          ByVal tipoRegimen As RecordKind, _
                          ByVal curp As String, _
                          ByVal titulo As String, _
                          ByVal cedula As Integer, _
                          ByVal fechaIngreso As Date, _
                          ByVal fechaBaja As Date)
        Dim dtRegistros As New DataTable
        ' Clone copies structure without rows, so the new row is validated away from the model; a
        ' failure leaves the model untouched.
        dtRegistros = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone

        Dim drFila As DataRow = dtRegistros.NewRow
        ' Any assignment failure, such as a Nothing string reaching Trim or a value the column
        ' type rejects, is replaced by one fixed-message exception.
        Try
            drFila(StringDecoder.DecodeString("")) = nombre
            drFila(StringDecoder.DecodeString("")) = tipoRegimen
            drFila(StringDecoder.DecodeString("")) = rfc.Trim
            drFila(StringDecoder.DecodeString("")) = curp.Trim
            drFila(StringDecoder.DecodeString("")) = titulo.Trim
            drFila(StringDecoder.DecodeString("")) = cedula
            drFila(StringDecoder.DecodeString("")) = fechaIngreso
            drFila(StringDecoder.DecodeString("")) = fechaBaja
            drFila(StringDecoder.DecodeString("")) = codigo.Trim
            ' Besides the caller's values, the record gets the current time, a True flag and fixed
            ' numeric defaults.
            drFila(StringDecoder.DecodeString("")) = Now
            drFila(StringDecoder.DecodeString("")) = True
            drFila(StringDecoder.DecodeString("")) = 0
            drFila(StringDecoder.DecodeString("")) = 0
            drFila(StringDecoder.DecodeString("")) = 0
            drFila(StringDecoder.DecodeString("")) = 1
            drFila(StringDecoder.DecodeString("")) = 1
            drFila(StringDecoder.DecodeString("")) = 2

            dtRegistros.Rows.Add(drFila)
        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try

        ' Runs outside the Try, so validator exceptions reach the caller unchanged and the model
        ' stays untouched.
        ValidateRow(drFila)

        ' The True argument clears the table first, so after this call it holds only the new
        ' record, already accepted.
        Tabla(StringDecoder.DecodeString(""), True, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = dtRegistros

        Id = -1
    End Sub
    ''' <summary>
    ''' Edits the first row in place. The table must hold at least one row, since Rows(0) on an
    ''' empty table throws.
    ''' </summary>
    Public Sub UpdateRecord(ByVal rfc As String)
        Dim drFila As DataRow

        drFila = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)

        Try
            drFila(StringDecoder.DecodeString("")) = rfc.Trim
        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try

        Try
            ' ChunkText receives the trimmed value; if it throws, the edit is rolled back.
            ChunkText(rfc.Trim)

            ' Fila with False only calls AcceptChanges, committing the in-place edit.
            Fila(StringDecoder.DecodeString(""), False) = drFila
        Catch ex As Exception
            ' RejectChanges restores the row to its last accepted values before the failure is
            ' rethrown with only its message.
            Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same edit, validate and commit sequence as the other overload, applied to three address
    ''' fields of the first row.
    ''' </summary>
    Public Sub UpdateRecord(ByVal calle As String, ByVal numero_exterior As String, ByVal numero_interior As String)
        Dim drFila As DataRow

        drFila = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)

        Try
            drFila(StringDecoder.DecodeString("")) = calle
            drFila(StringDecoder.DecodeString("")) = numero_exterior
            drFila(StringDecoder.DecodeString("")) = numero_interior
        Catch ex As Exception
            ' Here a failed assignment also rolls back the fields already written before the
            ' fixed-message exception is thrown.
            Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try

        Try
            ValidateRow(drFila)

            Fila(StringDecoder.DecodeString(""), False) = drFila
        Catch ex As Exception
            Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores a display flag and three Byte values, each 0 unless given, on the first row of the
    ''' table, then validates and commits it.
    ''' </summary>
    Public Sub UpdateFlags(ByVal mostrar As Boolean, _
                           Optional ByVal Declara As Byte = 0, _
                           Optional ByVal Factura As Byte = 0, _
                           Optional ByVal Recibe As Byte = 0)
        Dim drFila As DataRow = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)

        Try
            drFila(StringDecoder.DecodeString("")) = mostrar
            drFila(StringDecoder.DecodeString("")) = Declara
            drFila(StringDecoder.DecodeString("")) = Factura
            drFila(StringDecoder.DecodeString("")) = Recibe
        Catch ex As Exception
            Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try

        Try
            ' Runs on the already-edited row; any exception from it or from the commit rejects all
            ' four assignments.
            ValidateFlagsAndAppend(drFila)

            Fila(StringDecoder.DecodeString(""), False) = drFila
        Catch ex As Exception
            Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a numbered entry linked to the first row of another table, appended to the existing
    ''' rows rather than replacing them.
    ''' </summary>
    Public Sub InsertRecord(ByVal posicion As Byte, _
                       ByVal numero As String, _
                       ByVal tipo As RecordKind, _
                       ByVal lada As String, _
                       Optional ByVal extension As String = "")
        Dim dtRegistros As New DataTable
        dtRegistros = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone

        Dim drFila As DataRow = dtRegistros.NewRow

        Try
            ' Copies a value from the first row of another table into the new row, so that table
            ' must already hold a row.
            drFila(StringDecoder.DecodeString("")) = Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            drFila(StringDecoder.DecodeString("")) = posicion
            drFila(StringDecoder.DecodeString("")) = numero.Trim()
            drFila(StringDecoder.DecodeString("")) = tipo
            drFila(StringDecoder.DecodeString("")) = lada.Trim
            drFila(StringDecoder.DecodeString("")) = extension.Trim
        Catch ex As Exception
            Throw New Exception(StringDecoder.DecodeString(""))
        End Try

        ' Validation runs before the row joins its clone table, so a rejected row never reaches
        ' the model.
        ValidateRow3(drFila)
        dtRegistros.Rows.Add(drFila)

        ' No LimpiarRegistros argument, so the setter appends the new row and accepts it, leaving
        ' earlier rows in place.
        Tabla(StringDecoder.DecodeString(""), , StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = dtRegistros
    End Sub
End Class
