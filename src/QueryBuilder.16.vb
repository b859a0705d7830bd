Partial Public Class QueryBuilder
    ''' <summary>
    ''' Runs every check on the row and appends each message to errors instead of stopping at the
    ''' first failure. The single exception at the end therefore reports all problems together. If
    ''' errors stays equal to its starting value, the method returns without any effect.
    ''' </summary>
    Private Sub ValidateRow3(ByVal row As System.Data.DataRow)

        Dim valid As Boolean
        Dim errors As String = StringDecoder.DecodeString("")
        valid = False
        ' CByte raises its own cast exception, before any message is collected, if this column
        ' holds DBNull or a value outside 0 to 255.
        Dim documentType As Byte = CByte(row(StringDecoder.DecodeString("")))

        ' Or evaluates both comparisons, so the column is converted twice. This is the only check
        ' that assigns errors with = rather than +=, which makes its message the start of the
        ' text. For example, a code of 4 fails the range test.
        If Convert.ToByte(row(StringDecoder.DecodeString(""))) < 0 Or Convert.ToByte(row(StringDecoder.DecodeString(""))) > 3 Then
            errors = StringDecoder.DecodeString("")
        End If

        ' The blank test trims first, but the length test measures the untrimmed text, so trailing
        ' spaces count toward the 255 limit. The kind-specific check below runs only when the text
        ' is neither blank nor too long.
        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors += StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            errors += StringDecoder.DecodeString("")
        Else

            ' Codes 0, 1 and 2 pick RecordKind.Cif, Nif and Nie for CheckAccess. For example, code
            ' 1 with text "X" calls CheckAccess(RecordKind.Nif, "X"). Code 3 is accepted without
            ' any check.
            Select Case Convert.ToByte(row(StringDecoder.DecodeString("")))

                Case 0
                    valid = CheckAccess(RecordKind.Cif, row(StringDecoder.DecodeString("")).ToString)
                Case 1
                    valid = CheckAccess(RecordKind.Nif, row(StringDecoder.DecodeString("")).ToString)
                Case 2
                    valid = CheckAccess(RecordKind.Nie, row(StringDecoder.DecodeString("")).ToString)
                Case 3
                    valid = True
                Case Else
                    valid = False
            End Select
            ' One message covers a failed check of any kind, so the text does not say which kind
            ' was rejected.
            If Not valid Then errors += StringDecoder.DecodeString("")

            ' Compares the row's text with a column from the first row of another table, and equal
            ' values are an error. Rows(0) throws if that table is empty.
            If row(StringDecoder.DecodeString("")).ToString = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString("")).ToString Then
                errors += StringDecoder.DecodeString("")
            End If

        End If

        ' The DBNull test comes first so CheckRecordExists only ever receives a real value.
        If IsDBNull(row(StringDecoder.DecodeString(""))) Then
            errors += StringDecoder.DecodeString("")
        ElseIf Not CheckRecordExists(row(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) Then
            errors += StringDecoder.DecodeString("")
        End If

        If row(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
            errors += StringDecoder.DecodeString("")
        ElseIf row(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            errors += StringDecoder.DecodeString("")
        End If
        If row(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            errors += StringDecoder.DecodeString("")
        End If
        ' Builds a filter by joining two of the row's values into the expression text. Any
        ' matching row counts as a duplicate.
        If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & row(StringDecoder.DecodeString("")).ToString & StringDecoder.DecodeString("") & row(StringDecoder.DecodeString(""))).Length > 0 Then
            errors += StringDecoder.DecodeString("")
        End If

        ' The exception message is the joined text of every failed check.
        If errors <> StringDecoder.DecodeString("") Then
            Throw New System.Exception(errors)
        End If

    End Sub

    ''' <summary>
    ''' Select with no filter returns every row, so this throws whenever the table holds at least
    ''' one row.
    ''' </summary>
    Private Sub EnsureNoMatches()

        If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select().Length > 0 Then
            Throw New System.Exception(StringDecoder.DecodeString(""))
        End If

    End Sub

    ''' <summary>
    ''' Allows a key only if no row has it, or if a row with it also has this id. For example, if
    ''' key "A" belongs to id 5, then ("A", 5) passes and ("A", 7) throws.
    ''' </summary>
    Private Sub EnsureUnique(ByVal key As String, ByVal id As Integer)

        If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & key & StringDecoder.DecodeString("")).Length > 0 Then
            If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & key & StringDecoder.DecodeString("") & CStr(id)).Length = 0 Then
                Throw New System.Exception(StringDecoder.DecodeString(""))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds one new row on an empty copy of the table's schema and fills it from the arguments.
    ''' The assignment order does not follow the parameter order: value7 is written third among the
    ''' text values and value3 near the end, so check each column's line before moving an argument.
    ''' The row then goes through BuildClause, replaces the table through the Tabla setter, and the
    ''' method returns a value read back through Campo.
    ''' </summary>
    Public Function AddRecordAndGetId(ByVal firstFlag As Boolean, ByVal secondFlag As Boolean, ByVal value1 As String, ByVal value2 As String, ByVal value3 As String, Optional ByVal value4 As String = "", Optional ByVal value5 As String = "", Optional ByVal value6 As String = "", Optional ByVal value7 As String = "", Optional ByVal value8 As String = "", Optional ByVal value9 As String = "", Optional ByVal value10 As String = "", Optional ByVal value11 As String = "", Optional ByVal value12 As String = "", Optional ByVal value13 As String = "", Optional ByVal value14 As String = "", Optional ByVal value15 As String = "", Optional ByVal value16 As String = "", Optional ByVal value17 As String = "") As Integer

        ' The new DataTable is discarded at once. Clone copies only the columns and constraints,
        ' so the table starts with no rows.
        Dim table As System.Data.DataTable = New System.Data.DataTable
        table = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        Dim row As System.Data.DataRow = table.NewRow

        Try
            ' Copies a column from the first row of another table, which fails if that table has
            ' no rows.
            row(StringDecoder.DecodeString("")) = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            row(StringDecoder.DecodeString("")) = firstFlag
            row(StringDecoder.DecodeString("")) = secondFlag
            row(StringDecoder.DecodeString("")) = value1
            row(StringDecoder.DecodeString("")) = value2
            row(StringDecoder.DecodeString("")) = value7
            row(StringDecoder.DecodeString("")) = value4
            row(StringDecoder.DecodeString("")) = value5
            row(StringDecoder.DecodeString("")) = value6
            row(StringDecoder.DecodeString("")) = value8
            row(StringDecoder.DecodeString("")) = value9
            row(StringDecoder.DecodeString("")) = value10
            row(StringDecoder.DecodeString("")) = value11
            row(StringDecoder.DecodeString("")) = value12
            row(StringDecoder.DecodeString("")) = value13
            row(StringDecoder.DecodeString("")) = value14
            row(StringDecoder.DecodeString("")) = value15
            row(StringDecoder.DecodeString("")) = value3
            row(StringDecoder.DecodeString("")) = value16
            row(StringDecoder.DecodeString("")) = value17
        Catch ex As Exception
            ' Any failure above, such as a missing column, a type mismatch or an empty source
            ' table, becomes a fixed message. The original exception is not attached.
            Throw New System.Exception(StringDecoder.DecodeString(""))
        End Try

        ' BuildClause sees the row before it is added, so it can adjust the row or throw before
        ' the stored table is touched.
        BuildClause(row)

        table.Rows.Add(row)
        ' The table assigned back holds only the new row.
        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = table
        Return Me.Campo(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))

    End Function

    ''' <summary>
    ''' Follows the same path as AddRecordAndGetId but trims every text value. A Nothing argument
    ''' makes Trim throw, and that exception is replaced by the fixed message below.
    ''' </summary>
    Public Function AddTrimmedRecord(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean, Optional ByVal text4 As String = "", Optional ByVal text5 As String = "", Optional ByVal text6 As String = "", Optional ByVal text7 As String = "", Optional ByVal text8 As String = "") As Integer

        Dim table As System.Data.DataTable = New System.Data.DataTable
        table = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        Dim row As System.Data.DataRow = table.NewRow

        Try
            row(StringDecoder.DecodeString("")) = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            row(StringDecoder.DecodeString("")) = text1.Trim
            row(StringDecoder.DecodeString("")) = text2.Trim
            row(StringDecoder.DecodeString("")) = text3.Trim
            row(StringDecoder.DecodeString("")) = flag1
            row(StringDecoder.DecodeString("")) = flag2
            row(StringDecoder.DecodeString("")) = text4.Trim
            row(StringDecoder.DecodeString("")) = text5.Trim
            row(StringDecoder.DecodeString("")) = text6.Trim
            row(StringDecoder.DecodeString("")) = text7.Trim
            row(StringDecoder.DecodeString("")) = text8.Trim
        Catch ex As Exception
            Throw New System.Exception(StringDecoder.DecodeString(""))
        End Try

        ' ComposeRecordText runs on the filled, still detached row, before it is added.
        ComposeRecordText(row)

        table.Rows.Add(row)
        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = table
        Return Me.Campo(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""))

    End Function

    ''' <summary>
    ''' Unlike the other add methods, the Catch uses a bare Throw, which keeps the original
    ''' exception and stack trace.
    ''' </summary>
    Public Function AddLongKeyRecord(ByVal value1 As String, ByVal value2 As String, ByVal value3 As String) As Long

        Dim table As System.Data.DataTable = New System.Data.DataTable
        table = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        Dim row As System.Data.DataRow = table.NewRow

        Try
            row(StringDecoder.DecodeString("")) = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            row(StringDecoder.DecodeString("")) = value1
            row(StringDecoder.DecodeString("")) = value2
            row(StringDecoder.DecodeString("")) = value3
        Catch ex As Exception
            Throw
        End Try

        ComposeTrimmedRecordText(row)

        table.Rows.Add(row)
        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = table
        ' The result is read from the row itself, after ComposeTrimmedRecordText and Rows.Add have
        ' run, rather than through Campo.
        Return row(StringDecoder.DecodeString(""))

    End Function

    ''' <summary>
    ''' Turning the state on is always allowed. Turning it off is refused while the table checked
    ''' here still has rows.
    ''' </summary>
    Public Sub SetActiveState(ByVal active As Boolean)

        If Not active Then
            If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Count > 0 Then
                Throw New System.Exception(StringDecoder.DecodeString(""))
            End If
        End If

        ' Stored only after the guard has passed, so a refused call changes nothing.
        Me.Campo(StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = active

    End Sub

    Public Sub DeleteMatching(ByVal filterValue As String)

        ' Select returns a fixed array, so deleting rows inside the loop does not shift the items
        ' still to be visited.
        Dim rows() As System.Data.DataRow = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & filterValue & StringDecoder.DecodeString(""))

        For i As Integer = 0 To rows.Length - 1
            rows(i).Delete()
            ' AcceptChanges removes the deleted row from the table for good. It also commits every
            ' other pending change in that table, so no Deleted state is left for a later update
            ' to see.
            Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
        Next

    End Sub

    ''' <summary>
    ''' Builds one header row and one detail row per item, each on an empty clone of its table. Both
    ''' tables go into a new DataSet for Validate, and only after that are they stored back, header
    ''' first. A failure at any step leaves both stored tables as they were.
    ''' </summary>
    Public Sub SaveBatch(ByVal kind As RecordKind, ByVal key As String, ByVal value1 As String, ByVal value2 As String, ByVal items() As Collection, Optional ByVal extra As String = "")

        Dim header As System.Data.DataTable
        header = New System.Data.DataTable
        header = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        Dim details As System.Data.DataTable
        details = New System.Data.DataTable
        details = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Clone
        Dim data As System.Data.DataSet
        Dim row As System.Data.DataRow

        row = header.NewRow
        Dim item As Collection

        Try

            row(StringDecoder.DecodeString("")) = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
            row(StringDecoder.DecodeString("")) = key
            ' The RecordKind enum is stored as its underlying numeric value.
            row(StringDecoder.DecodeString("")) = kind
            row(StringDecoder.DecodeString("")) = value1
            row(StringDecoder.DecodeString("")) = value2
            row(StringDecoder.DecodeString("")) = extra
            header.Rows.Add(row)

            ' An empty array gives a header with no details. A Nothing array throws here, and the
            ' Catch below wraps that error.
            For Each item In items

                row = details.NewRow
                row(StringDecoder.DecodeString("")) = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0)(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = key
                row(StringDecoder.DecodeString("")) = extra
                ' Reading a Collection by a key it does not contain throws, so every key read here
                ' without a guard must be present in each item.
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString("")).ToString
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))

                ' These two columns are set only when the item's value is not Nothing. Otherwise
                ' they keep the column default, which is DBNull unless the schema defines one.
                If Not IsNothing(item(StringDecoder.DecodeString(""))) Then
                    row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                End If
                If Not IsNothing(item(StringDecoder.DecodeString(""))) Then
                    row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                End If

                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = item(StringDecoder.DecodeString(""))
                row(StringDecoder.DecodeString("")) = value1
                row(StringDecoder.DecodeString("")) = value2

                ' The extra argument chooses the lookup. When extra equals the compared value,
                ' QueryCellById is used; otherwise QueryScalarByIdSafe is used. Both receive the
                ' same item value converted with CInt.
                If extra = StringDecoder.DecodeString("") Then
                    row(StringDecoder.DecodeString("")) = QueryCellById(CInt(item(StringDecoder.DecodeString(""))))
                Else
                    row(StringDecoder.DecodeString("")) = QueryScalarByIdSafe(CInt(item(StringDecoder.DecodeString(""))))
                End If

                details.Rows.Add(row)

            Next

        Catch ex As Exception

            ' Adds a prefix to the inner message, but the original exception and its stack are not
            ' kept.
            Throw New System.Exception(StringDecoder.DecodeString("") & ex.Message)

        End Try

        data = New System.Data.DataSet
        data.Tables.Add(header)
        data.Tables.Add(details)
        ' Validate sees the header and details together, before either one is stored.
        Validate(data)

        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = header
        Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = details

    End Sub

End Class
