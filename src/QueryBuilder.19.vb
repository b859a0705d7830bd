' Builds SQL text by joining decoded string fragments with an integer id and runs it over ODBC,
' either as a command with no result set or as a query loaded into a DataTable. Each GetRecordsBy
' function reads AppGlobals.CurrentId, places it between decoded fragments and hands the text to
' QueryTable, which fills a new table through an adapter on the shared _Conexion. ExecuteWithId
' instead reuses the shared _Comando and overwrites its CommandText on every call, so that command
' must already be set up before it runs.
Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class QueryBuilder

#Region " CONSTANTES "


    ''' <summary>
    ''' Values run from -4 to -1, so no member of this enum is zero or positive.
    ''' </summary>
    Public Enum ConnectionState2 As Integer
        Nulo = -4
        Instanciando = -3
        Conectado = -2
        Nueva = -1
    End Enum

    ''' <summary>
    ''' Members take implicit values 0 to 4 in declaration order, so reordering them changes the
    ''' numbers they stand for.
    ''' </summary>
    Public Enum CountryScope As Integer
        Todos
        TodosMenosEspaña
        Europeos
        EuropeosMenosEspaña
        NoEuropeos
    End Enum

    ''' <summary>
    ''' Members after NULO count up from -1, giving Cif 0, Nif 1, Nie 2 and Id2 3.
    ''' </summary>
    Public Enum RecordKind As Integer
        NULO = -1
        Cif
        Nif
        Nie
        Id2
    End Enum

#End Region

#Region "PROPIEDADES"

#End Region

    Public Sub ExecuteWithId(ByVal recordId As Integer, ByVal sqlText As String)
        ' The text is a decoded prefix, then sqlText, then a second decoded fragment, then
        ' recordId as decimal text, so an id of 42 ends the statement with "42".
        _Comando.CommandText = (StringDecoder.DecodeString("") _
                             & sqlText & StringDecoder.DecodeString("") & recordId)
        ' The affected-row count is discarded, and any database error reaches the caller.
        _Comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Devuelve un DataTable
    ''' </summary>
    ''' <param name="sql">SQL</param>
    Private Function QueryTable(ByVal sql As String) As DataTable
        Dim Tb As New DataTable
        ' Fill opens a closed connection and closes it again afterwards, but leaves an already
        ' open connection open.
        Dim Ad As New OdbcDataAdapter(sql, _Conexion)

        ' A query that matches nothing still returns the table with its columns but no rows.
        Ad.Fill(Tb)

        Return Tb
    End Function

    Public Function GetRecordsByIdA() As DataTable
        Dim Sql As String
        ' CurrentId is read when the method runs, so the result follows whatever id is current at
        ' that moment.
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdB() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdC() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdD() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdE() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdF() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdG() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
           & AppGlobals.CurrentId _
           & StringDecoder.DecodeString("")


        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdH() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")


        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdConcatenated() As DataTable
        Dim Sql As String
        ' The same CurrentId goes into two places between three decoded fragments, so both parts
        ' of the statement use one value.
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")

        Return Me.QueryTable(Sql)
    End Function

    Public Function GetRecordsByIdI() As DataTable
        Dim Sql As String
        Sql = StringDecoder.DecodeString("") _
            & AppGlobals.CurrentId _
            & StringDecoder.DecodeString("")
        Return Me.QueryTable(Sql)
    End Function

End Class
