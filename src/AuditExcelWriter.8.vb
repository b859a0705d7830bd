' Reads one named worksheet of an Excel workbook into the shared DataTable dtResultados through
' the ACE OLE DB provider, writes section headers and error lines to the text log held in writer,
' and raises EvtProgreso so a caller can show progress. ImportSheet must run before each sheet is
' processed because it resets numeroErrores, the shared counter LogError uses to stop logging at
' MAX_NumeroErrores.
Partial Public Class AuditExcelWriter

#Region "Eventos"
#End Region

#Region "Variables"

#End Region

    ''' <summary>
    ''' Replaces dtResultados with every row of sheet Yop from the workbook at path Acceso and
    ''' returns the row count, 0 for an empty sheet.
    ''' </summary>
    Private Function ImportSheet(ByVal Yop As String, ByVal Acceso As String) As Integer
        Dim Nhojas As Integer = _libroExcel.Sheets.Count
        Static Paso As Integer = 1

        numeroErrores = 0
        Dim AccExc As String
        ' HDR=YES makes the sheet's first row the column names, so data row index 0 is spreadsheet
        ' row 2.
        AccExc = _
        "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Acceso & ";Extended Properties=""Excel 12.0;HDR=YES"""

        RaiseEvent EvtProgreso("Generando " & Yop, Paso, Nhojas)
        writer.WriteLine("")
        writer.WriteLine("Pestaña: " & Yop)
        writer.WriteLine("")

        'sin recuentos  
        nFila = 0
        contador = 0
        ReDim ListaPeriodos(contador)

        dtResultados = New DataTable
        ' Bracketing the sheet name with a trailing $ is how the OLE DB Excel provider addresses a
        ' whole worksheet.
        Dim Dada As New OleDb.OleDbDataAdapter("Select * from [" & Yop & "$]", AccExc)
        Dada.Fill(dtResultados)

        RaiseEvent EvtProgreso("Importando " & Yop & " " & dtResultados.Rows.Count & " datos.... ", Paso, Nhojas)

        If Me.dtResultados.Rows.Count <= 0 Then
            writer.WriteLine("")
        End If
        Nhojas += 1
        Return Me.dtResultados.Rows.Count
    End Function

    ''' <summary>
    ''' n_fila is a zero-based data row index, so adding 2 skips the header and converts to 1-based
    ''' numbering, e.g. index 0 logs row 2.
    ''' </summary>
    Private Sub LogError(Optional ByVal n_fila As Integer = -1, Optional ByVal s_texto As String = "")
        If numeroErrores < MAX_NumeroErrores Then
            numeroErrores += 1
            If s_texto = "" And n_fila > -1 Then
                writer.WriteLine("Error en registro de excel, fila " & (n_fila + 2).ToString)
                writer.WriteLine("")
                Exit Sub
            End If

            If s_texto = "" And n_fila = -1 Then
                writer.WriteLine("")
                Exit Sub
            End If

            If Not s_texto = "" And n_fila > -1 Then
                writer.WriteLine("Error en registro de excel, fila " & (n_fila + 2).ToString)
                writer.WriteLine(s_texto)
                Exit Sub
            End If
        End If

        ' Once the count reaches the cap, one blank line is written and the count moves past the
        ' cap, so every later call writes nothing.
        If numeroErrores = MAX_NumeroErrores Then
            numeroErrores += 1
            writer.WriteLine("")
        End If

    End Sub

    Private Sub ReportProgress(ByVal Yop As String, ByVal Paso As Integer)
        ' Uses the row count of the current table as the total for the progress event.
        RaiseEvent EvtProgreso("Actualizando " & Yop & " " & Paso & "$ŧɧ̡" & Me.dtResultados.Rows.Count & " datos.... ", Paso, Me.dtResultados.Rows.Count)
    End Sub

    Public Delegate Sub ProgressHandler(ByVal p0 As String, ByVal p1 As Integer, ByVal p2 As Integer)

End Class
