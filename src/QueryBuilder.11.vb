' Builds DataView objects for callers from two sources: ODBC queries run on the shared connection,
' and tables already held in the _dsModelo dataset. Each Fetch method replaces the shared
' _daAdaptador field with a new adapter, fills a new DataTable and wraps it in a view with no
' filter or sort, so the field holds the adapter of the most recent fetch. The Create methods read
' dataset tables. Some return views over those tables directly, with a filter and sort. Others
' first copy rows through CloneRow into a reshaped table and return a view over that copy.
Partial Public Class QueryBuilder

    ''' <summary>
    ''' Fill runs the adapter's select command on _Conexion and opens and closes the connection
    ''' itself if it is closed. The view shows the new table's current rows in stored order.
    ''' </summary>
    Public Function FetchTable() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    ''' <summary>
    ''' Like the other Fetch methods, this builds a new adapter and a new DataTable on every call. A
    ''' view returned earlier keeps its own table and is not changed by later fetches.
    ''' </summary>
    Public Function FetchTableCopy() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableSnapshot() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableRows() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    ''' <summary>
    ''' The CountryScope argument picks the query text. When the caller omits it, the scope is
    ''' EuropeosMenosEspaña.
    ''' </summary>
    Public Function FetchRegionalTable(Optional ByVal tipo As CountryScope = CountryScope.EuropeosMenosEspaña) As DataView
        Dim dt As New DataTable
        Select Case tipo
            Case CountryScope.Europeos
                _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
            Case CountryScope.EuropeosMenosEspaña
                _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
            Case CountryScope.NoEuropeos
                _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
            Case CountryScope.Todos
                _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
            Case CountryScope.TodosMenosEspaña
                _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        End Select
        ' Fill runs the adapter that the Select Case stored in _daAdaptador. The result comes back
        ' the same way as in the plain Fetch methods.
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableBatch() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableData() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableResult() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableSet() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableList() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableItems() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableEntries() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableRecords() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableLines() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function FetchTableValues() As DataView
        Dim dt As DataTable = New DataTable
        _daAdaptador = New Odbc.OdbcDataAdapter(StringDecoder.DecodeString(""), _Conexion)
        _daAdaptador.Fill(dt)
        Return New DataView(dt)
    End Function
    Public Function BuildFilteredView() As DataView
        ' Tabla is called with the flag False and three string arguments. Its returned DataTable
        ' is wrapped without copying, so the view reflects later edits to that table.
        Return New DataView(Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")))
    End Function
    Public Function CreateEmptyView() As DataView
        ' This view is live over the dataset table: the DataView applies the row filter and sort
        ' itself. DataViewRowState.CurrentRows hides deleted rows and shows added and modified
        ' rows in their current version.
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    Public Function CreatePrimaryView() As DataView
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    Public Function CreateSecondaryView() As DataView
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' When the prefix equals the first case string, only the value is returned. Otherwise the
    ''' result is prefix, separator text and value joined in that order, with Trim$ removing spaces
    ''' only at the outer ends. Example: prefix "  A" and value "B  " give Trim$("  A" &amp;
    ''' separator &amp; "B  "), so the outer blanks go but any blanks inside the separator stay.
    ''' </summary>
    Private Function BuildTrimmedText(ByVal stValor As String, ByVal stRestoExpr As String) As String
        Select Case stRestoExpr
            Case StringDecoder.DecodeString("") : Return stValor
            Case Else : Return Trim$(stRestoExpr & StringDecoder.DecodeString("") & stValor)
        End Select
    End Function
    ''' <summary>
    ''' Copies the filtered rows into a copy of the table's schema with one extra column. That
    ''' column is filled from BuildTrimmedText on two items of the same row. The view is built over
    ''' the copy, so later changes to the dataset table do not reach it.
    ''' </summary>
    Public Function CreateCopiedView() As DataView
        Dim dtB As DataTable
        With _dsModelo.Tables(StringDecoder.DecodeString(""))
            dtB = .Clone                             'Clono el DATATABLE
            ' The column is added to the clone only, so the source schema is unchanged. With no
            ' type given, Columns.Add creates a String column.
            dtB.Columns.Add(StringDecoder.DecodeString(""))
            Dim drBase As DataRow
            Dim drHist As DataRow
            ' Select returns an array of the matching rows at this moment. Rows added to the
            ' source during the loop are not visited.
            For Each drBase In .Select(StringDecoder.DecodeString(""))
                drHist = Me.CloneRow(drBase, dtB)
                ' Both items are passed where String parameters are expected, so VB converts them
                ' implicitly. A DBNull item raises InvalidCastException here.
                drHist.Item(StringDecoder.DecodeString("")) = BuildTrimmedText(drHist.Item(StringDecoder.DecodeString("")), drHist.Item(StringDecoder.DecodeString("")))
                ' The row is added to dtB only after its extra column is set.
                dtB.Rows.Add(drHist)
            Next
        End With
        Return New DataView(dtB, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Follows the same steps as CreateCopiedView: clone, add a column, copy and fill the filtered
    ''' rows, then return a filtered and sorted view of the copy.
    ''' </summary>
    Public Function CreateCopiedSortedView() As DataView
        Dim dtB As DataTable
        With _dsModelo.Tables(StringDecoder.DecodeString(""))
            dtB = .Clone                             'Clono el DATATABLE
            dtB.Columns.Add(StringDecoder.DecodeString(""))
            Dim drBase As DataRow
            Dim drHist As DataRow
            For Each drBase In .Select(StringDecoder.DecodeString(""))
                drHist = Me.CloneRow(drBase, dtB)
                drHist.Item(StringDecoder.DecodeString("")) = BuildTrimmedText(drHist.Item(StringDecoder.DecodeString("")), drHist.Item(StringDecoder.DecodeString("")))
                dtB.Rows.Add(drHist)
            Next
        End With
        Return New DataView(dtB, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    Public Function CreateFilteredView() As DataView
        ' Like CreateEmptyView, this filters and sorts the live dataset table rather than a copy.
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    Public Function CreateGroupedView() As DataView
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    Public Function CreateOrderedView() As DataView
        Return New DataView(_dsModelo.Tables(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Expands each selected source row into one to five rows of a new table. The first row is
    ''' always added. Each further row depends on a test nested inside the previous one, so one
    ''' failing test stops the remaining rows for that source row. Example: a row that passes the
    ''' first two tests and fails the third yields three rows.
    ''' </summary>
    Public Function CreateColumnSubsetView() As DataView
        Dim drV() As DataRow = _dsModelo.Tables(StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString(""))
        Dim drD As DataRow
        Dim dtTran As New DataTable(StringDecoder.DecodeString(""))
        Dim dc As DataColumn
        For Each dc In _dsModelo.Tables(StringDecoder.DecodeString("")).Columns
            ' Only each column's name and type are copied. Unlike Clone, keys, constraints,
            ' defaults and expressions are not carried over.
            dtTran.Columns.Add(dc.ColumnName, dc.DataType)
        Next
        dtTran.Columns(StringDecoder.DecodeString("")).Caption = StringDecoder.DecodeString("")
        ' Caption is set while the column still has its old name. After this rename, later lookups
        ' and CloneRow see the new name.
        dtTran.Columns(StringDecoder.DecodeString("")).ColumnName = StringDecoder.DecodeString("")
        ' Columns.Remove throws ArgumentException for a name the table lacks, so each removed name
        ' must exist in the source table and must not already have been renamed.
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns(StringDecoder.DecodeString("")).Caption = StringDecoder.DecodeString("")
        dtTran.Columns(StringDecoder.DecodeString("")).ColumnName = StringDecoder.DecodeString("")
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        dtTran.Columns.Remove(StringDecoder.DecodeString(""))
        For Each drV1 As DataRow In drV
            ' The first row takes two items from the source and is added unconditionally.
            drD = Me.CloneRow(drV1, dtTran)
            drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
            drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
            dtTran.Rows.Add(drD)
            ' A new row is obtained before each Add because one DataRow cannot be added to a table
            ' twice.
            drD = Me.CloneRow(drV1, dtTran)
            drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
            ' This row is kept only if the tested item differs from the compared text. If the test
            ' fails, the row is left unadded.
            If drV1.Item(StringDecoder.DecodeString("")) <> StringDecoder.DecodeString("") Then
                drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                dtTran.Rows.Add(drD)
                drD = Me.CloneRow(drV1, dtTran)
                drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                ' Each deeper test runs only when every earlier test passed, which limits the
                ' output to five rows per source row.
                If drV1.Item(StringDecoder.DecodeString("")) <> StringDecoder.DecodeString("") Then
                    drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                    dtTran.Rows.Add(drD)
                    drD = Me.CloneRow(drV1, dtTran)
                    drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                    If drV1.Item(StringDecoder.DecodeString("")) <> StringDecoder.DecodeString("") Then
                        drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                        dtTran.Rows.Add(drD)
                        drD = Me.CloneRow(drV1, dtTran)
                        drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                        If drV1.Item(StringDecoder.DecodeString("")) <> StringDecoder.DecodeString("") Then
                            drD.Item(StringDecoder.DecodeString("")) = drV1.Item(StringDecoder.DecodeString(""))
                            dtTran.Rows.Add(drD)
                        End If
                    End If
                End If
            End If
        Next
        ' The view filters and sorts the expanded table. Rows from one source row stay adjacent
        ' only if the sort keeps them together.
        Return New DataView(dtTran, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Copies every row of a dataset table into a schema clone. The clone gains one column that
    ''' CreateColumn derives from an existing column, and each row's value for it comes from a
    ''' lookup table.
    ''' </summary>
    Public Function CreateRowCopyView() As DataView
        Dim dtTran As DataTable, drD As DataRow
        dtTran = _dsModelo.Tables(StringDecoder.DecodeString("")).Clone
        dtTran.Columns.Add(Me.CreateColumn(_dsModelo.Tables(StringDecoder.DecodeString("")).Columns(StringDecoder.DecodeString("")), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")))
        ' Rows are iterated directly, not through Select, so no filter applies and every row in
        ' the collection is visited.
        For Each drV As DataRow In _dsModelo.Tables(StringDecoder.DecodeString("")).Rows
            drD = Me.CloneRow(drV, dtTran)
            ' The filter is built by placing the row's key item between two text pieces. Only the
            ' first matching row is used. If nothing matches, indexing (0) on the empty array
            ' throws IndexOutOfRangeException.
            drD.Item(StringDecoder.DecodeString("")) = _dsModelo.Tables(StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & drV.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString(""))(0).Item(StringDecoder.DecodeString(""))
            dtTran.Rows.Add(drD)
        Next
        ' The view is built over the copy, so edits to it do not change the dataset tables.
        Return New DataView(dtTran, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), DataViewRowState.CurrentRows)
    End Function

End Class
