' Removes, replaces and clears rows in DataTable objects returned by the class's four-argument
' default indexer. Rows are found with DataTable.Select filters built from decoded string pieces
' and caller-supplied keys. A key pair arrives as one string that is split on a decoded separator,
' and its first two parts go into the filter. Replacement deletes the first match and re-inserts
' it through InsertAmountRecord or InsertMeasureRecord. The cascading deletes remove child rows
' before their parent and then call AcceptChanges twice, and the transactional methods call
' RejectChanges and rethrow a plain Exception with the original message when something fails,
' while the Rows.Clear methods remove rows without change tracking.
Partial Public Class QueryBuilder

    ''' <summary>
    ''' Replaces only the first row the pair matches and leaves any further matches in place. When
    ''' nothing matches it returns without inserting and without raising an error. The deletion is
    ''' not accepted here, so the old row stays marked Deleted until a later AcceptChanges on that
    ''' table.
    ''' </summary>
    Public Sub ReplaceByKeyPair(ByVal keyPair As String, ByVal itemName As String, ByVal firstKind As RecordKind, ByVal firstCode As String, ByVal secondKind As RecordKind, ByVal secondCode As String, ByVal firstValue As Double, ByVal firstDigits As Integer, ByVal secondValue As Double, ByVal secondDigits As Integer, ByVal thirdValue As Double, ByVal thirdDigits As Integer, ByVal isActive As Boolean)
        ' keyPair must contain the decoded separator at least once, otherwise indexing part 1 on
        ' the next line throws IndexOutOfRangeException; any parts after the second are ignored.
        Dim firstKey As String = Split(keyPair, StringDecoder.DecodeString(";"))(0)
        Dim secondKey As String = Split(keyPair, StringDecoder.DecodeString(";"))(1)
        ' Both keys are spliced verbatim between decoded fragments to form the filter text, so
        ' their characters become part of the filter expression.
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + firstKey + StringDecoder.DecodeString("") + secondKey + StringDecoder.DecodeString("&"))
        If matches.Length() <= 0 Then

        Else
            Try
                ' Delete runs before the insert; on an Unchanged row it marks the row Deleted,
                ' while on a row still in the Added state it removes the row at once.
                matches(0).Delete()
                InsertAmountRecord(itemName, firstKind, firstCode, secondKind, secondCode, firstValue, firstDigits, secondValue, secondDigits, thirdValue, thirdDigits, isActive)

            Catch ex As Exception
                ' If the insert throws, RejectChanges brings back the row deleted above, and it
                ' also undoes every other change made to this table since its last AcceptChanges.
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
                ' Callers receive a new plain Exception that carries only the message, without the
                ' original exception type or stack trace.
                Throw New Exception(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same delete-then-insert pattern keyed by a single name; the replacement row is inserted
    ''' under newName with the three value and digit pairs.
    ''' </summary>
    Public Sub ReplaceByName(ByVal name As String, ByVal newName As String, ByVal firstValue As Double, ByVal firstDigits As Integer, ByVal secondValue As Double, ByVal secondDigits As Integer, ByVal thirdValue As Double, ByVal thirdDigits As Integer)
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + name + StringDecoder.DecodeString("&"))
        If matches.Length() <= 0 Then

        Else
            Try
                matches(0).Delete()
                InsertMeasureRecord(newName, firstValue, firstDigits, secondValue, secondDigits, thirdValue, thirdDigits)

            Catch ex As Exception
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
                Throw New Exception(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' EnsureNoMatches runs first, and if it throws the rows are left untouched. Rows.Clear removes
    ''' rows outright instead of marking them Deleted, so a later RejectChanges cannot bring them
    ''' back.
    ''' </summary>
    Public Sub ResetTable()
        EnsureNoMatches()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    Public Sub RemoveById(ByVal id As Integer)
        ' The integer is appended to the filter text in its default string form, so 42 becomes the
        ' characters 42.
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & id)
        For Each row As DataRow In matches
            ' The check runs once per matched row, before that row is deleted, with the row's
            ' value in the column named by the decoded string. If it throws, AcceptChanges is
            ' never reached and rows deleted in earlier iterations stay marked Deleted.
            EnsureUnique(row(StringDecoder.DecodeString("PartNo")).ToString(), id)
            row.Delete()
        Next
        ' AcceptChanges removes the deleted rows from the table for good; with no matches it still
        ' commits any other pending changes on that table.
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    ''' <summary>
    ''' Clears with no preceding check, and nothing is kept for RejectChanges.
    ''' </summary>
    Public Sub ClearRows()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Same as RemoveById but without the per-row check before each deletion.
    ''' </summary>
    Public Sub DeleteMatchingId(ByVal id As Integer)
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & id)
        For Each row As DataRow In matches
            row.Delete()
        Next
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    Public Sub ClearBothTables()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
        ' This call passes a different first indexer argument from the call above it.
        Me(StringDecoder.DecodeString("VūɠͫѮ"), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    Public Sub ClearAllTables()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Each parent row is deleted together with the rows selected for it. Both AcceptChanges calls
    ''' happen only after the whole loop has finished.
    ''' </summary>
    Public Sub DeleteAllRows()
        Try
            Dim parentRows() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString(""))
            For Each parent As DataRow In parentRows
                ' The parent's column value is read here, before parent.Delete below, because
                ' reading current values from a row already marked Deleted throws
                ' DeletedRowInaccessibleException.
                Dim childRows() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & parent(StringDecoder.DecodeString("")) & StringDecoder.DecodeString(""))
                For Each child As DataRow In childRows
                    child.Delete()
                Next
                parent.Delete()
            Next
            ' If the second AcceptChanges throws, the first call's deletions are already
            ' committed, and the RejectChanges calls in the handler cannot restore them.
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
        Catch ex As Exception
            ' RejectChanges restores rows deleted in the loop that have not yet been accepted,
            ' returning the table to its state at the last AcceptChanges.
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is deleted when no row matches the pair. Otherwise every row from the second Select
    ''' is deleted first, and then the first match is deleted.
    ''' </summary>
    Public Sub DeleteByPair(ByVal keyPair As String)
        Try
            Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(0) + StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(1) + StringDecoder.DecodeString("&"))
            If matches.Length() <= 0 Then

            Else
                ' The filter is rebuilt from the same two key parts, so both selections depend on
                ' identical keys.
                For Each child As DataRow In Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(0) + StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(1) + StringDecoder.DecodeString("&"))
                    child.Delete()
                Next
                matches(0).Delete()
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
            End If
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same traversal as DeleteAllRows: each parent's children are selected through its value,
    ''' deleted, then the parent is deleted, followed by two AcceptChanges calls and a rollback on
    ''' error.
    ''' </summary>
    Public Sub DeleteAllRelated()
        Try
            Dim parentRows() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString(""))
            For Each parent As DataRow In parentRows
                Dim childRows() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") & parent(StringDecoder.DecodeString("")) & StringDecoder.DecodeString(""))
                For Each child As DataRow In childRows
                    child.Delete()
                Next
                parent.Delete()
            Next
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Single-key form of DeleteByPair. No match leaves everything unchanged; otherwise the key's
    ''' rows are deleted before the first match and the changes are accepted.
    ''' </summary>
    Public Sub DeleteByKey(ByVal key As String)
        Try
            Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + key + StringDecoder.DecodeString(""))
            If matches.Length() <= 0 Then

            Else
                For Each child As DataRow In Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + key + StringDecoder.DecodeString(""))
                    child.Delete()
                Next
                matches(0).Delete()
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
                Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
            End If
        Catch ex As Exception
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).RejectChanges()
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Public Sub ClearRowsOnly()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Deletes every row the pair matches and then calls AcceptChanges. Unlike RemoveByKeyNoAccept,
    ''' no trailing fragment follows the second key in the filter.
    ''' </summary>
    Public Sub RemoveByPairNoAccept(ByVal keyPair As String)
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(0) + StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(1))
        For Each row As DataRow In matches
            row.Delete()
        Next
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    ''' <summary>
    ''' VerifySelectCount runs first, and if it throws nothing is cleared.
    ''' </summary>
    Public Sub ResetCache()
        VerifySelectCount()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    Public Sub RemoveBySwappedPair(ByVal keyPair As String)
        ' The pair's parts are used in reverse order, with part 1 placed before part 0 in the
        ' filter.
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(1) + StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(0))
        For Each row As DataRow In matches
            ' AssertKeyUnique receives part 1 once per matched row, so it is never called when
            ' there are no matches; a throw leaves earlier deletions pending.
            AssertKeyUnique(Split(keyPair, StringDecoder.DecodeString(";"))(1))
            row.Delete()
        Next
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    Public Sub ClearSecondary()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Deletes all matching rows and accepts them; even with no match, AcceptChanges still commits
    ''' any other pending edits on that table.
    ''' </summary>
    Public Sub RemoveByKeyNoAccept(ByVal keyPair As String)
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(0) + StringDecoder.DecodeString("") + Split(keyPair, StringDecoder.DecodeString(";"))(1) + StringDecoder.DecodeString("&"))
        For Each row As DataRow In matches
            row.Delete()
        Next
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    Public Sub ClearFiltered()
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Deletes every row matching the name, not just the first as ReplaceByName does.
    ''' </summary>
    Public Sub RemoveByName(ByVal name As String)
        Dim matches() As DataRow = Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select(StringDecoder.DecodeString("") + name + StringDecoder.DecodeString("&"))
        For Each row As DataRow In matches
            row.Delete()
        Next
        Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).AcceptChanges()
    End Sub

    ''' <summary>
    ''' Validates text by building a message from decoded pieces. It throws an Exception carrying
    ''' that message unless, after both checks, the message still equals the decoded comparison
    ''' value.
    ''' </summary>
    Private Sub ChunkText(ByVal text As String)
        Dim message As String = StringDecoder.DecodeString("")
        ' Text equal to the decoded case value takes the first branch; any other text is tested
        ' for length.
        Select Case text
            Case StringDecoder.DecodeString("")
                message += StringDecoder.DecodeString("")
            Case Else
                Dim length As Integer = text.Length()
                Dim maxLength As Integer = 255
                ' The limit is inclusive: 255 characters pass this test, while 256 append the
                ' decoded fragment.
                If length > maxLength Then
                    message += StringDecoder.DecodeString("")
                End If
        End Select
        ' The exception is raised whenever the message ends up different from the decoded
        ' comparison string.
        Select Case message
            Case StringDecoder.DecodeString("")
            Case Else
                Throw New Exception(message)
        End Select
    End Sub
End Class
