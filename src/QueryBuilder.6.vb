' Validates a DataSet before it is used by running a fixed series of checks against the first row
' of its tables and against every row of one table. Some checks compare the data with tables
' fetched through Me.Tabla, and others call CheckAccess, IsValidCode and CheckRecordExists. Each
' failed check appends its own text to one message string instead of stopping, so every problem
' found is reported together. Validate returns nothing; if the message has grown, it throws a
' single Exception carrying all of it, so a caller learns of success only by the absence of an
' exception.
Partial Public Class QueryBuilder

#Region "Integrity check functions"

    Private Sub Validate(ByVal data As System.Data.DataSet)

        Dim idValid As Boolean = False
        Dim dateError As Boolean
        Dim hasCode As Boolean
        Dim datEstimateEndDate As DateTime
        Dim datProjectEndDate As DateTime
        Dim dr As DataRow
        Dim datFirstEstimateStartDate As DateTime

        ' The accumulator that every failed check appends to. It is compared at the end with the
        ' same decoded value it starts from, so any append marks the data as invalid.
        Dim message As String = StringDecoder.DecodeString("")

        ' Convert.ToByte throws an OverflowException for values outside 0–255, so those values
        ' raise an error instead of adding a message. Only 0 to 3 pass this range test.
        If Convert.ToByte(data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString(""))) < 0 Or Convert.ToByte(data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString(""))) > 3 Then
            message += StringDecoder.DecodeString("")
        End If
        If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") = True Then
            message += StringDecoder.DecodeString("")
        Else
            ' Compares the field with the first row of a looked-up table and appends a message
            ' when the two strings are equal.
            If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString Then
                message += StringDecoder.DecodeString("")
            End If
            If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Length > 255 Then
                message += StringDecoder.DecodeString("")
            Else
                Select Case Convert.ToByte(data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")))
                    Case 0
                        idValid = Me.CheckAccess(QueryBuilder.RecordKind.Cif, data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString)
                    Case 1
                        idValid = Me.CheckAccess(QueryBuilder.RecordKind.Nif, data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString)
                    Case 2
                        idValid = Me.CheckAccess(QueryBuilder.RecordKind.Nie, data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString)
                    Case 3
                        idValid = True
                End Select
                If idValid = False Then
                    message += StringDecoder.DecodeString("")
                End If
                If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString Then
                    message += StringDecoder.DecodeString("")
                End If
                ' The filter for DataTable.Select is built by joining two field values between
                ' fixed pieces of text. Any matching row appends a message and skips both lookups
                ' below. If the trimmed field tested on the ElseIf is empty, both lookups are
                ' skipped too.
                If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("")).Length > 0 Then
                    message += StringDecoder.DecodeString("")
                ElseIf data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Trim = StringDecoder.DecodeString("") Then
                Else
                    ' These two lookups run only when the first filter matched nothing. Each
                    ' builds its own filter, and each match count above zero adds its own message,
                    ' so one or both may be appended.
                    Dim firstCount As Integer = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("")).Length
                    If firstCount > 0 Then
                        message += StringDecoder.DecodeString("")
                    End If
                    Dim secondCount As Integer = Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("") + data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString + StringDecoder.DecodeString("")).Length
                    If secondCount > 0 Then
                        message += StringDecoder.DecodeString("")
                    End If
                End If
            End If
        End If

        ' hasCode is read again inside the row loop, where it chooses which CheckRecordExists
        ' arguments each row is checked with.
        hasCode = data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString <> StringDecoder.DecodeString("")
        ' AndAlso short-circuits, so IsValidCode is called only when hasCode is True.
        If hasCode = True AndAlso Me.IsValidCode(data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString(), StringDecoder.DecodeString("")) = False Then
            message += StringDecoder.DecodeString("")
        End If
        ' A blank field gets one message. Only a non-blank value goes on to the length test, so a
        ' field never gets both messages.
        If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Trim() = StringDecoder.DecodeString("") Then
            message += StringDecoder.DecodeString("")
        ElseIf data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Length > 255 Then
            message += StringDecoder.DecodeString("")
        End If

        If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString.Length() > 255 Then
            message += StringDecoder.DecodeString("")
        End If

        ' dateError records whether any row had a missing or misordered date. It gates the
        ' ordering checks after the loop, which read date fields from every row.
        dateError = False

        ' Every row of this table is checked. Messages are appended once per failing row, so three
        ' bad rows add the same text three times.
        For Each dr In data.Tables(StringDecoder.DecodeString("")).Rows
            If hasCode = True Then
                If CheckRecordExists(dr.Item(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = False Then
                    message += StringDecoder.DecodeString("")
                End If
            ElseIf CheckRecordExists(dr.Item(StringDecoder.DecodeString("")).ToString, StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), StringDecoder.DecodeString("")) = False Then
                message += StringDecoder.DecodeString("")
            End If

            If IsDBNull(dr.Item(StringDecoder.DecodeString(""))) Then
                message = message + StringDecoder.DecodeString("")
                dateError = True
            End If

            If IsDBNull(dr.Item(StringDecoder.DecodeString(""))) Then
                message = message + StringDecoder.DecodeString("")
                dateError = True
            End If

            ' This compares two date fields of the same row and marks a date error when the first
            ' is earlier than the second.
            If Convert.ToDateTime(dr.Item(StringDecoder.DecodeString(""))) < Convert.ToDateTime(dr.Item(StringDecoder.DecodeString(""))) Then
                message = message + StringDecoder.DecodeString("")
                dateError = True
            End If

            ' The operator is And, not AndAlso, so Convert.ToInt32 runs for every row even when
            ' the first condition is False. A value it cannot convert throws.
            If data.Tables(StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")).ToString <> StringDecoder.DecodeString("") And Convert.ToInt32(dr.Item(StringDecoder.DecodeString(""))) <> 0 Then
                message = message + StringDecoder.DecodeString("")
            End If
        Next
        If dateError = False Then
            ' The two reference dates come from the first row of separate Tabla lookups. They are
            ' compared with the earliest and latest rows of the sorted table below.
            datEstimateEndDate = Convert.ToDateTime(Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")))
            datProjectEndDate = Convert.ToDateTime(Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows(0).Item(StringDecoder.DecodeString("")))

            ' Passing Nothing as the filter returns all rows, ordered by the sort expression.
            ' Element 0 is the first row in that order and UBound the last. An empty table makes
            ' the indexing below throw an IndexOutOfRangeException.
            Dim drFirstEstimate As DataRow() = data.Tables(StringDecoder.DecodeString("")).Select(Nothing, StringDecoder.DecodeString(""))
            datFirstEstimateStartDate = DateAdd(DateInterval.Day, -1, datEstimateEndDate)

            ' Option Strict Off lets a DateTime be compared with the Object from Item through late
            ' binding.
            If datEstimateEndDate > drFirstEstimate(0).Item(StringDecoder.DecodeString("")) Then
                message += StringDecoder.DecodeString("")
            End If

            If datProjectEndDate < drFirstEstimate(UBound(drFirstEstimate)).Item(StringDecoder.DecodeString("")) Then
                message += StringDecoder.DecodeString("")
            End If

            For Each dr In drFirstEstimate
                ' For each sorted row, a filter is built from five of its field values. A match in
                ' the looked-up table appends one message.
                If Me.Tabla(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select( _
                StringDecoder.DecodeString("") & dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("") & StringDecoder.DecodeString("") & _
                dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("") & _
                dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("") & StringDecoder.DecodeString("") & _
                dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("") & _
                dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("") _
                ).Length > 0 Then
                    message += StringDecoder.DecodeString("")
                    ' Exit For stops the loop at the first matching row, so this message is added
                    ' at most once however many rows would match.
                    Exit For
                End If

                datFirstEstimateStartDate = dr.Item(StringDecoder.DecodeString(""))
            Next
        End If

        ' When any check appended text, the whole message is thrown at once. For example, a failed
        ' ID check and a missing date produce one exception holding both texts, in the order the
        ' checks ran.
        If message <> StringDecoder.DecodeString("") Then
            Throw New Exception(message)
        End If

    End Sub

#End Region

End Class
