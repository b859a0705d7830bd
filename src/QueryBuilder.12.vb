' Keeps an ODBC connection to a database file beside the executable and writes the in-memory
' dataset `_dsModelo` back to it as one master row plus its dependent rows. The constructor opens
' the connection, creates the shared `_Comando` and the command builder, and rebuilds the schema.
' Backup and restore close that connection, copy files, then reopen it. SaveAllTables opens a
' transaction on `_Comando`, optionally deletes the stored rows for the current Id through
' RenumberIds, inserts the master row through SaveRow, stamps the new Id into each child row, then
' commits or rolls back. The public Id field carries both connection progress (negative values)
' and the loaded record.
Imports System.Data.Odbc
Imports System.IO

Partial Public Class QueryBuilder

    ''' <summary>
    ''' Starts at -4; OpenConnection sets -3 before opening and -2 once open, so any value at or
    ''' below zero makes ValidateId report that nothing is loaded. After a save it holds the
    ''' identity returned by SaveRow.
    ''' </summary>
    Public Id As Integer = -4
    ''' <summary>
    ''' The file path built here is the same one BackupDatabase and RestoreDatabase copy, so the
    ''' three must change together.
    ''' </summary>
    Private _Cadena_Conexion As String = "Driver=SQLite3;Database=" & IO.Path.Combine(Application.StartupPath, "Modelos.mdf")

    Public Function GetDataView2() As DataView
        ' Clone copies structure but no rows, so rows are copied one by one below.
        Dim NuevoSchema As DataTable = _dsModelo.Tables("").Clone()
        Dim Col As DataColumn
        For Each Col In _dsModelo.Tables("").Columns
            ' Columns already present in the clone are skipped, because adding a duplicate column
            ' name to a DataTable throws.
            If NuevoSchema.Columns.Contains(Col.ColumnName) Then
                Continue For
            End If
            NuevoSchema.Columns.Add(CreateColumn(Col, "", ""))
        Next
        Dim FilaModelo As DataRow
        Dim FilaNuevoModelo As DataRow
        For Each FilaModelo In _dsModelo.Tables("").Rows
            ' CloneRow is given the target table so the new row has NuevoSchema's columns; it is
            ' added only after its fields are filled.
            FilaNuevoModelo = CloneRow(FilaModelo, NuevoSchema)
            For Each Col In _dsModelo.Tables("").Columns
                If _dsModelo.Tables("").Columns.Contains(Col.ColumnName) Then
                    Continue For
                End If
                FilaNuevoModelo(Col.ColumnName) = _dsModelo.Tables("").Select("" & FilaModelo("") & "&")(0).Item(Col.ColumnName)
            Next
            NuevoSchema.Rows.Add(FilaNuevoModelo)
        Next
        ' The view exposes only current rows, with the filter and sort passed here.
        Return New DataView(NuevoSchema, "", "", DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Builds an INSERT from the row's non-null columns whose Caption equals ColumnName and that
    ''' are not AutoIncrement, binding each as a positional ? parameter. Example: Id autoincrement,
    ''' Nombre = "A", Fecha null gives INSERT INTO Modelo (Nombre) VALUES (?) with one parameter.
    ''' Returns -1 when no row is affected, 0 when the identity is null, otherwise the identity.
    ''' </summary>
    Public Function SaveRow(ByVal Fila_Param As DataRow, Optional ByVal Tabla_Param As String = "Modelo", Optional ByVal IdName_Param As String = "Id") As Integer
        Dim Id As Integer
        Try
            ' Throws when the key is null or "-1" and its column is not AutoIncrement; the Catch
            ' also turns any lookup failure here, such as a missing table or column, into the same
            ' message.
            If (IsDBNull(Fila_Param(IdName_Param)) OrElse Fila_Param(IdName_Param).ToString = "-1") And Not _dsModelo.Tables(Tabla_Param).Columns(IdName_Param).AutoIncrement Then
                Throw New Exception("Comando:Escalar: dado que la fila se identifica a través del campo  primario de la tabla, el campo primario DEBE ser autoincremental. Añada autoincremento en el atributo Add, de la colección Columns. En la base.")
            End If
        Catch ex As Exception
            Throw New Exception("Comando:Escalar: dado que la fila se identifica a través del campo  primario de la tabla, el campo primario DEBE ser autoincremental. Añada autoincremento en el atributo Add, de la colección Columns. En la base.")
        End Try
        Dim AutoIncrementFirst As String = " ("
        Dim CamposValoresString As String = " ("
        Dim Col As DataColumn
        Dim ValorAutoincremental_Salida As Object
        Try
            ' `_Comando` is shared, so earlier parameters must be cleared; ODBC binds ? by
            ' position, so the order of AddWithValue must follow the column list.
            _Comando.Parameters.Clear()
            For Each Col In _dsModelo.Tables(Tabla_Param).Columns
                If IsDBNull(Fila_Param(Col.ColumnName)) Then Continue For
                If Col.Caption = Col.ColumnName Then
                    If Not Col.AutoIncrement Then
                        CamposValoresString &= Col.ColumnName & ","
                        AutoIncrementFirst &= "?,"
                        _Comando.Parameters.AddWithValue("", Fila_Param(Col.ColumnName))
                    End If
                End If
            Next
            ' TrimEnd removes the last comma before closing the list; if no column qualifies, both
            ' lists end up as " ()".
            CamposValoresString = CamposValoresString.TrimEnd(",") & ")"
            AutoIncrementFirst = AutoIncrementFirst.TrimEnd(",") & ")"
        Catch Error_Exception As Exception
            Throw New Exception(Error_Exception.Message)
        End Try
        Try
            _Comando.CommandType = CommandType.Text
            _Comando.CommandText = "INSERT INTO " & Tabla_Param & CamposValoresString & " VALUES " & AutoIncrementFirst
            If _Comando.ExecuteNonQuery < 1 Then
                Return -1
            End If
            ' Devolvemos el valor autoincremental creado.
            _Comando.CommandText = "SELECT @@IDENTITY" 'Texto del Comando
            ValorAutoincremental_Salida = _Comando.ExecuteScalar() 'Ejecutamos el comando
            If IsDBNull(ValorAutoincremental_Salida) = True Then
                Return 0
            End If
            ' Val takes the leading numeric part of the text; the result goes into the local Id,
            ' which hides the field, so the field is not changed here.
            Id = Val(ValorAutoincremental_Salida.ToString)
            Return Id ' retornamos el valor escalar obtenido..
        Catch Error_Exception As Exception
            Throw New Exception(Error_Exception.Message)
        End Try
    End Function

    Public Sub CloseDeclaration()
        RebuildSchema()
    End Sub

    ''' <summary>
    ''' Failures are shown in an InstallErrorForm dialog instead of being thrown, so Id stays at -3
    ''' when Open fails and callers continue.
    ''' </summary>
    Private Sub OpenConnection()
        Id = -3
        _Conexion = New OdbcConnection(_Cadena_Conexion)
        Try
            _Conexion.Open()
            Id = -2
            ' The command starts with the identity query as placeholder text; every caller
            ' overwrites CommandText before executing.
            _Comando = New OdbcCommand("SELECT @@IDENTITY", _Conexion)
            _cbConstructor = New OdbcCommandBuilder(_daAdaptador)
            RebuildSchema()
        Catch ex1 As OdbcException
            Dim MsgBox As New InstallErrorForm
            MsgBox.Muestra = "Excepción capturada por el objeto Myconnection. Se lanza el mensaje contenido." & ex1.ErrorCode & "" & ex1.Message
            MsgBox.ShowDialog()
        Catch ex As Exception
            Dim MsgBox As New InstallErrorForm
            MsgBox.Muestra = "" & ex.Message & "" & ex.Message
            MsgBox.ShowDialog()
        End Try
    End Sub

    Public Sub New()
        ' The connection is opened as soon as the object is created, so construction can show the
        ' error dialog.
        Me.OpenConnection()
    End Sub

    ''' <summary>
    ''' Closes the connection so the database file can be copied, copies it to the chosen path with
    ''' overwrite, then reopens. If the source file is missing the copy is skipped but the log still
    ''' ends with success. Any error reopens the connection and shows the log with the message.
    ''' </summary>
    Public Sub BackupDatabase()
        Dim ProcesosLote As String
        Dim Dialogo As New SaveFileDialog()
        Dialogo.Filter = "Bases de datos (*.mdf)|*.mdf"
        Dialogo.Title = ""
        Dialogo.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The suggested name is the prefix plus today's date as day_month_year.
        Dialogo.FileName = "Modelos_" & Date.Today.ToString("dd_MM_yyyy") & ""
        If Dialogo.ShowDialog() = DialogResult.OK Then
            If Dialogo.FileName.Trim <> "" Then
                Dim Resp As DialogResult = MessageBox.Show("¿Desea continuar con el proceso?", "Exportar fichero", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Resp = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                Dim RutaBase As String = Application.StartupPath & "\Modelos.mdf"
                ProcesosLote = ""
                ProcesosLote &= "Cerrando conexiones bases de datos" & vbCrLf
                ProcesosLote &= "Iniciando acciones..." & vbCrLf
                Try
                    _Conexion.Close()
                    ProcesosLote &= "Conexión cerrada durante el proceso" & vbCrLf
                    If System.IO.File.Exists(RutaBase) = True Then
                        ProcesosLote &= "Iniciando copia de base de datos " & vbCrLf
                        My.Computer.FileSystem.CopyFile(RutaBase, Dialogo.FileName, True)
                    End If
                    ProcesosLote &= "Iniciando conexión y carga dataset" & vbCrLf
                    OpenConnection()
                    ProcesosLote &= "Proceso finalizado."
                    MessageBox.Show(ProcesosLote, "Exportar fichero", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ProcesosLote &= "Proceso erroneo, se vuelve a conectar..." & vbCrLf
                    OpenConnection()
                    ProcesosLote &= "Error:." & ex.Message & vbCrLf
                    MessageBox.Show(ProcesosLote, "Exportar fichero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen file into the temp folder under its own name, then moves it over the
    ''' database file with overwrite, all while the connection is closed. The replacement happens
    ''' only when the current database file exists.
    ''' </summary>
    Public Sub RestoreDatabase()
        Dim ProcesosLote As String
        Dim nombre As String
        Dim RutaTemporal As String
        Dim DialogoApertura As New OpenFileDialog()
        DialogoApertura.Filter = "Bases de datos (*.mdf)|*.mdf"
        DialogoApertura.Title = ""
        DialogoApertura.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        DialogoApertura.FileName = ""
        If DialogoApertura.ShowDialog() = DialogResult.OK Then
            If DialogoApertura.FileName.Trim <> "" Then
                Dim Resp As DialogResult = MessageBox.Show("¿Desea continuar con el proceso?", "Importar fichero", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Resp = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                Dim RutaBase As String = Application.StartupPath & "\Modelos.mdf"
                nombre = My.Computer.FileSystem.GetName(DialogoApertura.FileName)
                ' GetTempPath returns a path ending in a separator, so plain concatenation yields
                ' a valid file path.
                RutaTemporal = Path.GetTempPath & nombre
                ProcesosLote = ""
                ProcesosLote &= "Cerrando conexiones bases de datos" & vbCrLf
                ProcesosLote &= "Iniciando acciones..." & vbCrLf
                Try
                    _Conexion.Close()
                    If System.IO.File.Exists(RutaBase) = True Then
                        ProcesosLote &= "Iniciando copia de base de datos " & vbCrLf
                        ' CopyFile without overwrite throws if the temp file already exists; the
                        ' Catch then reconnects to the untouched database.
                        My.Computer.FileSystem.CopyFile(DialogoApertura.FileName, RutaTemporal)
                        ProcesosLote &= "Iniciando reemplazo de base de datos" & vbCrLf
                        My.Computer.FileSystem.MoveFile(RutaTemporal, RutaBase, True)
                    End If
                    ProcesosLote &= "Iniciando conexión y carga dataset" & vbCrLf
                    OpenConnection()
                    ProcesosLote &= "Proceso finalizado."
                    MessageBox.Show(ProcesosLote, "Importar fichero", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ProcesosLote &= "Proceso erroneo, se vuelve a conectar..." & vbCrLf
                    OpenConnection()
                    ProcesosLote &= "Error:." & ex.Message & vbCrLf
                    MessageBox.Show(ProcesosLote, "Importar fichero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the stored record for Id_Param: first one statement per row the lookup returns,
    ''' built from that row's value and the Id, then the MODELO row itself. -1 means the current Id
    ''' field.
    ''' </summary>
    Public Sub RenumberIds(Optional ByVal Id_Param As Integer = -1, Optional ByVal EsClon As Boolean = False)
        If Id_Param = -1 Then
            Id_Param = Me.Id
        End If
        Dim Comando_Existe As OdbcCommand
        Dim Lector As OdbcDataReader
        Comando_Existe = New OdbcCommand("SELECT * FROM MODELO WHERE ID=?", _Conexion)
        Comando_Existe.Parameters.AddWithValue("ID", Id_Param)
        ' Shares `_Comando`'s transaction so the lookup runs inside the same transaction as the
        ' deletes.
        Comando_Existe.Transaction = _Comando.Transaction
        Lector = Comando_Existe.ExecuteReader
        While Lector.Read
            ' The deletes run while the reader is still open on the same connection.
            _Comando.CommandText = "DELETE FROM " & Lector("") & "" & Id_Param
            _Comando.ExecuteNonQuery()
        End While
        Lector.Close()
        _Comando.CommandText = "DELETE FROM MODELO WHERE ID=" & Id_Param
        _Comando.ExecuteNonQuery() 'Primero ejecutamos la orden sobre tablas relacionadas y posteriormente la relacional principal que hace perder el ID
        Dim CondicionEscalar As Boolean = EsClon
        ' Only for clones whose deleted Id equals the current Id field is the in-memory schema
        ' rebuilt.
        If CondicionEscalar = True Then
            Dim Id_Clon As Integer = Id
            If Id_Param = Id_Clon Then
                RebuildSchema()
            End If
        End If
    End Sub

    Public Function GetCurrentField() As String
        Return Campo("", "")
    End Function

    Public Sub SaveChanges()
        ' False, False: progress goes to MainForm.ProgressBar1, and the stored rows for the
        ' current Id are deleted before reinserting.
        Me.SaveAllTables(False, False)
    End Sub

    Public Sub SaveAllChanges(Optional ByVal VersionDios_Param As Boolean = False)
        ' The optional argument is ignored; progress goes to the bar on UsrPrincipal1.
        Me.SaveAllTables(True, False)
    End Sub

    ''' <summary>
    ''' Returns True when no record is loaded (Id at or below zero), after showing a message, so
    ''' callers stop on True.
    ''' </summary>
    Public Function ValidateId() As Boolean
        Select Case Id
            Case Is <= 0
                MessageBox.Show("El modelo no está cargado.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True
        End Select
        Return False
    End Function

    Public Sub MarkModified(ByVal Nombre_Param As String)
        Campo("", "") = Nombre_Param
        Campo("", "") = Now
        ' Passing True as EsUpdate sets Id to 0 instead of deleting, so the stored rows are kept
        ' and a new set is inserted under a fresh identity.
        Me.SaveAllTables(False, True)
    End Sub

    Public Sub SaveAllTables(ByVal DiosSwitch_Param As Boolean, ByVal EsUpdate_Param As Boolean)
        ' Counts saved tables and is written as the progress value, so the bar's Maximum must be
        ' at least the table count plus one, or setting Value throws and the whole save rolls
        ' back.
        Dim c As Integer = 1

        Dim Tabla_Actual As String = ""
        _Comando.Transaction = _Conexion.BeginTransaction
        Try
            ' At -1 or below no record was loaded, so nothing is deleted first.
            If Id > -1 Then
                If EsUpdate_Param = True Then
                    Id = 0
                Else
                    Me.RenumberIds(Id, False)
                End If
            End If
            Campo("", "") = Now()
            ' A result of -1 or 0 skips the child tables, yet the transaction still commits the
            ' master insert and any deletes.
            Id = SaveRow(Fila("", False), "", "Id")
            If Id > 0 Then ' Inserción DE FILAS SEGÚN CADA TABLA.
                For Each t As DataTable In _dsModelo.Tables
                    If t.TableName.Equals("") Then
                        Continue For
                    End If
                    If t.TableName.StartsWith("") Then Continue For
                    c += 1
                    Tabla_Actual = t.TableName
                    If DiosSwitch_Param Then
                        MainForm.UsrPrincipal1.ProgressBar1.Value = c
                        MainForm.UsrPrincipal1.ProgressBar1.Refresh()
                    Else
                        MainForm.ProgressBar1.Value = c
                        MainForm.ProgressBar1.Refresh()
                    End If
                    ' DoEvents lets the bar repaint and the form handle messages during the long
                    ' loop.
                    Application.DoEvents()
                    For Each Fila_Dios As DataRow In t.Rows
                        If t.Columns.Contains("Id") Then
                            ' Each child row receives the master's new identity before its insert,
                            ' so it passes SaveRow's key check.
                            Fila_Dios("Id") = Id
                        End If
                        SaveRow(Fila_Dios, t.TableName, "Id")
                    Next
                Next
            End If
            _Comando.Transaction.Commit()
        Catch ex As Exception
            ' Rollback undoes every delete and insert done since BeginTransaction; the message
            ' names the table being written when the failure occurred.
            _Comando.Transaction.Rollback()
            Throw New Exception("Error al insertar la fila en la tabla " & Tabla_Actual & "" & ex.Message)
        End Try
    End Sub

    Public Function LoadTable() As DataTable
        Dim __dt As New DataTable
        Dim __da As OdbcDataAdapter
        ' Fills a new table through an adapter on the shared connection, outside any transaction
        ' set on `_Comando`.
        __da = New OdbcDataAdapter(vbNullString, _Conexion)
        __da.Fill(__dt)
        Return __dt
    End Function
End Class
