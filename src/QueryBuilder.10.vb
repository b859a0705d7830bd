' Validates and converts field values, and loads model data from an ODBC connection into the
' shared DataSet _dsModelo. GetDataView and LoadTables clear _dsModelo, fill tables through
' _daAdaptador over _Conexion, and then call LoadTableColumns, which swaps row values for values
' looked up in other tables. ConvertToColumnType formats those lookup values from the column types
' stored in _dsModelo. The duplicate checks run DataTable.Select filters on the table that the
' class's default property returns for ("", False, "", ""). CheckRecordExists runs a scalar query
' on the shared _Comando.
Imports System.Text.RegularExpressions

Partial Public Class QueryBuilder
    'Propiedades de la clase
#Region " Métodos privados de validación "
    ''' <summary>
    ''' Throws when any row's Campo matches the filter built from IdRegistro. The first count only
    ''' resets msgError, so the decoded message comes from the second identical Select.
    ''' </summary>
    Private Sub AssertKeyUnique(ByVal IdRegistro As String)
        Dim msgError As String = ""
        Dim intLongitud As Integer = Me("", False, "", "").Select("Campo like '" & IdRegistro & StringDecoder.DecodeString("&")).Length

        If intLongitud > 0 Then
            msgError = ""
        End If

        If Me("", False, "", "").Select("Campo like '" & IdRegistro & StringDecoder.DecodeString("&")).Length > 0 Then
            msgError &= StringDecoder.DecodeString("<Ğɐ̜ЋՍ" & ChrW(&H61C) & "ܞࠏऍ" & ChrW(&HA0D) & "ଉెഇซ༑တᄀሒ" & ChrW(&H137F) & "ᐻᔱᙼᜲᠴ" & ChrW(&H193F) & "ᨷᬥ᰻ᴰṴἾ※ℴ∾⌻" & ChrW(&H243C) & "┬☿❫⠮⤠⨫⬯Ⱙⵥ⸭⼭〤ㄮ㈲㍒㑛㔝㙙㝈㡎㧐㨘㭒㱘㴕㹒㽒䁑䅅䉅䍝䑏䕎䙅䟘䡄䤉䩌䭂䱊䴅久佖偆先剔印呬唽噳坯塨奸婫嬷屳嵸幤彡恷慢扱捼搮敻晥来桩楼橤武汢浤湷漭瀏焋")
        End If

        If msgError <> "" Then
            Throw New Exception(msgError)
        End If

    End Sub
    Private Function MatchesPattern(ByVal Correo As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch( _
            Correo, "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]" & _
            "\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$")
    End Function
    ''' <summary>
    ''' Or evaluates both operands, so a Nothing Codigo throws on Length. IsNumeric accepts more
    ''' than digits: "-1234" has five characters and passes.
    ''' </summary>
    Private Function IsFiveDigitCode(ByVal Codigo As String) As Boolean
        If Codigo.Length <> 5 Or Not IsNumeric(Codigo) Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' With pais True the value must be exactly nine characters and numeric. With pais False it
    ''' must be at most fifteen characters and numeric. IsNumeric("") is False, so an empty value
    ''' fails both cases.
    ''' </summary>
    Private Function IsValidIdentifier(ByVal Telefono As String, ByVal pais As Boolean) As Boolean
        Dim blnCorrecto As Boolean = True
        Select Case pais
            Case True
                ' In VB a Nothing string compares equal to "", so this assignment turns Nothing
                ' into "" and keeps the Length call below from throwing.
                If Telefono = "" Then
                    Telefono = ""
                End If
                If (Telefono.Length <> 9) Or Not IsNumeric(Telefono) Then
                    blnCorrecto = False
                End If
            Case False
                If Telefono = "" Then
                    Telefono = ""
                End If
                If (Telefono.Length > 15 Or Not IsNumeric(Telefono)) Then
                    blnCorrecto = False
                End If
        End Select
        Return blnCorrecto
    End Function
    ''' <summary>
    ''' Any Cedula longer than five characters fails first. For the decoded Pais value it must be
    ''' empty. For any other Pais it must be non-empty and numeric, so ("X", "123") is True and
    ''' ("X", "123456") is False.
    ''' </summary>
    Private Function IsWithinLength(ByVal Pais As String, ByVal Cedula As String) As Boolean
        Dim blnCorrecto As Boolean = True
        If Cedula.Length > 5 Then
            blnCorrecto = False
        ElseIf Pais = StringDecoder.DecodeString("Pĭɏ") Then
            If Not Cedula.Length = 0 Then
                blnCorrecto = False
            End If
        Else
            If Cedula.Length = 0 Or Not IsNumeric(Cedula) Then
                blnCorrecto = False
            End If
        End If
        Return blnCorrecto
    End Function
    ''' <summary>
    ''' Compares the pairs Valor/Control2, Control2/Control4, Control4/Control6 and
    ''' Control6/Control8. Only the first non-empty equal pair in the ElseIf chain appends, so each
    ''' call adds at most one message to the ByRef msgError. Valor="" and Control2="" skip to the
    ''' next pair.
    ''' </summary>
    Private Sub BuildCombinedText(ByVal Valor As String, ByVal Control1 As String, ByVal Control2 As String, _
                   ByVal Control3 As String, ByVal Control4 As String, ByVal Control5 As String, _
                   ByVal Control6 As String, ByVal Control7 As String, ByVal Control8 As String, _
                   ByVal Control9 As String, ByRef msgError As String)
        If ((Valor = Control2) And Valor <> "") Then
            msgError = msgError & "Para este Modelo es necesario instanciar la propiedad: "
        ElseIf ((Control2 = Control4) And Control2 <> "") Then
            msgError = msgError & "Para este Modelo es necesario instanciar la propiedad: "
        ElseIf ((Control4 = Control6) And Control4 <> "") Then
            msgError = msgError & "Para este Modelo es necesario instanciar la propiedad: "
        ElseIf ((Control6 = Control8) And Control6 <> "") Then
            msgError = msgError & "Para este Modelo es necesario instanciar la propiedad: "
        End If
    End Sub
#End Region
#Region "Métodos privados de la clase"
    ''' <summary>
    ''' Both counts run the same Select, so siIngresa is True when any Modelo matches the filter
    ''' built from pRelacion.
    ''' </summary>
    Private Sub ThrowOnDuplicate(ByVal kCampo As Byte, ByVal pRelacion As String)
        Dim siIngresa As Boolean = False
        Dim intLongitud As Integer = Me("", False, "", "").Select("Modelo like '" & pRelacion & StringDecoder.DecodeString("&")).Length
        If intLongitud > 0 Then
            siIngresa = True
        ElseIf Me("", False, "", "").Select("Modelo like '" & pRelacion & StringDecoder.DecodeString("&")).Length > 0 Then
            siIngresa = True
        End If

        If siIngresa Then
            ' kCampo is written as a number, so pRelacion "X" with kCampo 3 gives the filter
            ' "Modelo like 'X&3'". If no row has that Modelo, the relation counts as already taken
            ' and an exception is thrown.
            Dim intLong As Integer = Me("", False, "", "").Select("Modelo like '" & pRelacion & "&" & kCampo & "'").Length
            If intLong = 0 Then
                Dim msgError As String = ("Ya existe una relación entre las entidades.")
                Throw New Exception(msgError)
            End If
        End If
    End Sub
    Private Function ContainsPattern(ByVal pCampo As String) As Boolean
        Dim mtcCampo As Match
        ' An empty pattern matches the empty string at position 0, so Captures.Count is 1 and the
        ' function returns True for any non-Nothing pCampo.
        Dim rgxCampo As New Regex("", RegexOptions.IgnoreCase)
        mtcCampo = rgxCampo.Match(pCampo)
        Return mtcCampo.Captures.Count > 0
    End Function
    Private Function IsDateValue(ByVal pFecha As String) As Boolean
        ' IsDate parses using the current culture, so the same text can pass or fail depending on
        ' regional settings.
        If IsDate(pFecha) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Only the upper bound is checked, so a day of 0 or less passes. February allows 28, so (29,
    ''' 2) returns False. Any month outside 1–12 falls to the 30-day case.
    ''' </summary>
    Private Function IsValidDay(ByVal intDia As Integer, ByVal intMes As Integer) As Boolean
        Dim blnCorrecto As Boolean = True
        Select Case intMes
            Case 1, 3, 5, 7, 8, 10, 12
                If intDia > 31 Then
                    blnCorrecto = False
                End If
            Case 2
                If intDia > 28 Then
                    blnCorrecto = False
                End If
            Case Else
                If intDia > 30 Then
                    blnCorrecto = False
                End If
        End Select
        Return blnCorrecto
    End Function
    ''' <summary>
    ''' Returns True when no row has this ID together with a matching Campo, and False when at least
    ''' one does.
    ''' </summary>
    Private Function ExistsInTable(ByVal pID As Integer, ByVal pCampo As String) As Boolean
        Dim intLongitud As Integer = Me("", False, "", "").Select("ID = " & pID & " AND Campo like '" & pCampo & StringDecoder.DecodeString("&")).Length
        If intLongitud <= 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Formats pCampo for the column pTipo of table pModelo in _dsModelo, picking the case by the
    ''' column's DataType.Name. Conversion errors inside the Try are swallowed, and pCampo is then
    ''' returned as given.
    ''' </summary>
    Private Function ConvertToColumnType(ByVal pCampo As String, ByVal pTipo As String, _
    ByVal pModelo As String, Optional ByVal pRestringe As Boolean = False, Optional ByVal pTamanio As Boolean = True) As Object
        If pRestringe And pCampo = "" Then
            Return StringDecoder.DecodeString("JŶɮͭ")
        End If

        ' Read outside the Try, so a missing table or column throws to the caller.
        Dim strTipoDato As String = _dsModelo.Tables(pModelo).Columns(pTipo).DataType.Name

        Try
            Dim intNumero As Integer
            Dim intCorto As Integer
            ' A value equal to the decoded keyword, ignoring case, is returned unchanged before
            ' any type handling.
            If pCampo.ToUpper = StringDecoder.DecodeString("JŖɎ͍") Then
                Return pCampo
            End If
            Select Case strTipoDato
                Case ""
                    ' With pTamanio set, text is cut to the column's MaxLength. "abcdef" with
                    ' MaxLength 4 becomes "abcd" before it is quoted.
                    If pTamanio Then
                        If _dsModelo.Tables(pModelo).Columns(pTipo).MaxLength > -1 Then
                            If pCampo.Length > _dsModelo.Tables(pModelo).Columns(pTipo).MaxLength Then
                                pCampo = pCampo.Substring(0, _dsModelo.Tables(pModelo).Columns(pTipo).MaxLength)
                            End If
                        End If
                    End If
                    Return StringDecoder.DecodeString("&") & pCampo.Replace(StringDecoder.DecodeString("&"), StringDecoder.DecodeString("%Ħ")) & StringDecoder.DecodeString("&")
                Case "Boolean"
                    Return IIf(pCampo.ToUpper = StringDecoder.DecodeString("Pőɗ̈́") Or _
                    pCampo.ToUpper = "VERDAD" Or _
                    pCampo = StringDecoder.DecodeString("0"), 1, 0)
                Case StringDecoder.DecodeString("LŪɷ̱г")
                    ' Val reads only the leading number, so "12abc" counts as 12. Values outside
                    ' the Int32 range return -1, and the rest return the original text.
                    Dim dblNumero As Double = Val(pCampo)
                    If dblNumero > 2147483647 Or dblNumero < -2147483648 Then
                        Return -1
                    Else
                        Return pCampo
                    End If
                Case "FULANO"
                    ' Invalid date text makes Convert.ToDateTime throw, and the Catch then hands
                    ' back the raw string.
                    Return Convert.ToDateTime(pCampo)
                Case "Fecha", "FechaTiempo"
                    Return pCampo.Replace(StringDecoder.DecodeString("-"), StringDecoder.DecodeString("/"))

                Case StringDecoder.DecodeString("Fźɶͤ")
                    ' Implicit string-to-Integer conversion throws on non-numeric text, and that
                    ' error is caught. Only the upper limit is checked, so 300 returns 0 and -5
                    ' returns -5.
                    intNumero = pCampo
                    If intNumero <= Byte.MaxValue Then
                        Return intNumero
                    Else
                        Return 0
                    End If


                Case StringDecoder.DecodeString("LŪɷ̳з")
                    ' Same scheme with Short.MaxValue: 40000 returns 0.
                    intCorto = pCampo
                    If intCorto <= Short.MaxValue Then
                        Return intCorto
                    Else
                        Return 0
                    End If

            End Select
        Catch ex As Exception
        End Try
        If Val(pCampo).Equals(pCampo) Then
            Return pCampo
        Else
            Return pCampo
        End If
    End Function
    ''' <summary>
    ''' Returns False for empty CampoWhere or TablaWhere, and for any query error. campoId defaults
    ''' to the table's first column in _dsModelo.
    ''' </summary>
    Private Function CheckRecordExists(ByVal CampoWhere As String, ByVal TablaWhere As String, _
    Optional ByVal campoId As String = "", Optional ByVal consulta As String = "") As Boolean
        If CampoWhere = "" Or TablaWhere = "" Then
            Return False
        End If

        If campoId = "" Then
            campoId = _dsModelo.Tables(TablaWhere).Columns.Item(0).ColumnName
        End If

        ' Without either decoded operator, CampoWhere is taken as a bare value and rewritten as a
        ' comparison against campoId, using the column-typed literal.
        If Not (CampoWhere.Contains(StringDecoder.DecodeString("!")) Or CampoWhere.Contains(StringDecoder.DecodeString("<"))) Then
            CampoWhere = campoId & StringDecoder.DecodeString("#Ŀȡ") & ConvertToColumnType(CampoWhere, campoId, TablaWhere, True, True)
        End If

        Try
            ' Opens the shared connection if it is closed and leaves it open for later calls.
            If _Conexion.State = ConnectionState.Closed Then
                _Conexion.Open()
            End If
            _Comando.CommandText = "SELECT " & campoId & StringDecoder.DecodeString("&Ńɖ͌яԡ") & TablaWhere & " WHERE " & CampoWhere & IIf(consulta = "", "", StringDecoder.DecodeString("%Ņɍ͆С") & consulta)
            ' ExecuteScalar returns Nothing when there is no row, giving False. A row whose first
            ' value is DBNull still gives True.
            Return Not _Comando.ExecuteScalar() Is Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only columns whose caption contains the decoded marker and has the form table:field are
    ''' processed. A caption with no ':' throws on Split(...)(1).
    ''' </summary>
    Private Sub LoadTableColumns(Optional ByVal pTabla As String = "Modelo")
        For Each colCampo As DataColumn In _dsModelo.Tables(pTabla).Columns
            If Not colCampo.Caption.Contains(StringDecoder.DecodeString(";")) Then
                Continue For
            End If

            Dim strTabla As String = colCampo.Caption.Split(":"c)(0)
            Dim strCampo As String = colCampo.Caption.Split(":"c)(1)
            ' The referenced table is filled fresh for each such column, and the adapter's command
            ' text is just the table name.
            _daAdaptador = New Odbc.OdbcDataAdapter("" & strTabla, _Conexion)
            Dim dtbTabla As New DataTable
            _daAdaptador.Fill(dtbTabla)

            For Each drwFila As DataRow In _dsModelo.Tables(pTabla).Rows
                ' Reads each row's value from the column of the same name with leading underscores
                ' removed. It is formatted against strTabla's column types in _dsModelo, so that
                ' table must already be loaded. The second column of the first matching row in
                ' dtbTabla is stored, and no match throws on (0).
                drwFila(colCampo.ColumnName) = dtbTabla.Select(strCampo & StringDecoder.DecodeString("<") & Me.ConvertToColumnType(CStr(drwFila(colCampo.ColumnName.TrimStart("_"c))), strCampo, strTabla, False, True))(0)(1)
            Next
        Next
    End Sub
#End Region

#Region "Métodos Públicos de la clase"

    ''' <summary>
    ''' Traer el dataView del modelo
    ''' </summary>
    Public Function GetDataView() As DataView
        ' Clear removes rows from every table in _dsModelo but keeps their schemas.
        _dsModelo.Clear()

        _daAdaptador = New Odbc.OdbcDataAdapter( _
        "SELECT * FROM Modelos", _Conexion)

        _daAdaptador.Fill(Me("", False, "", ""))
        LoadTableColumns("")
        ' The DataView wraps the filled table itself, so later changes to that table show through
        ' it.
        Return New DataView(Me("", False, "", ""))
    End Function
    Public Sub LoadTables(ByVal IdModelo As Integer)

        'Agregar los campos para la entidad que está relacionada


        Dim dtbModelos As New DataTable
        ' OdbcConnection.GetSchema needs an open connection and throws if _Conexion is closed.
        dtbModelos = _Conexion.GetSchema(Odbc.OdbcMetaDataCollectionNames.Tables)

        _dsModelo.Clear()

        ' Tables whose names begin with any of the three decoded prefixes are skipped, and every
        ' other table is loaded for this model.
        For Each drwTablas As DataRow In dtbModelos.Rows
            If drwTablas("TABLE_NAME").ToString _
            .StartsWith(StringDecoder.DecodeString("IŐɻͲ"), StringComparison.CurrentCultureIgnoreCase) Then
                Continue For
            End If
            If drwTablas("TABLE_NAME").ToString _
            .StartsWith(StringDecoder.DecodeString("zŗɏ͑"), StringComparison.CurrentCultureIgnoreCase) Then
                Continue For
            End If
            If drwTablas("TABLE_NAME").ToString _
            .StartsWith(StringDecoder.DecodeString("VŞ"), StringComparison.CurrentCultureIgnoreCase) Then
                Continue For
            End If
            _daAdaptador = New Odbc.OdbcDataAdapter( _
            "SELECT * FROM " & drwTablas("TABLE_NAME") & " WHERE Id=?", _Conexion)
            ' ODBC binds "?" by position, so only the order of the parameters matters, not the
            ' name "Id".
            _daAdaptador.SelectCommand.Parameters.AddWithValue("Id", IdModelo)

            _daAdaptador.Fill(_dsModelo, drwTablas("TABLE_NAME"))
            ' Runs after each fill, so a lookup caption can only resolve against tables loaded
            ' earlier in schema order.
            LoadTableColumns(drwTablas("TABLE_NAME"))
        Next


        For Each drwCampo As DataRow In _dsModelo.Tables("Campos").Rows
            ' The filter takes a column name from a value in the Campos row and compares it with
            ' that row's ID. If no Modelos row matches, (0) throws. Both "Campos" and "Modelos"
            ' must have been loaded above.
            Dim drWCampoModelo As DataRow = _dsModelo.Tables("Modelos").Select(StringDecoder.DecodeString("JŦȼ") & drwCampo.Item(StringDecoder.DecodeString("Kť")) & " = '" & drwCampo.Item("ID") & StringDecoder.DecodeString("&"))(0)
            For Each ColCampos As DataColumn In _dsModelo.Tables("Campos").Columns
                ' Only columns whose caption starts with the decoded marker are copied from the
                ' matched Modelos row into the Campos row.
                If Not (ColCampos.Caption.StartsWith(StringDecoder.DecodeString(ChrW(&H7F)))) Then
                    Continue For
                End If

                drwCampo.Item(ColCampos.ColumnName) = drWCampoModelo(ColCampos.ColumnName)
            Next
        Next
        ' Id is set last, so an exception during loading leaves the previous Id in place.
        Me.Id = IdModelo
    End Sub
#End Region

End Class
