' Reads an Excel workbook through Office Interop and loads every recognised sheet, row by row,
' into AppGlobals.Declaracion, writing a log file under the temp folder along the way.
' ExportWorkbook opens the workbook hidden and creates the log writer, then writes a header. It
' then matches each sheet by name, calls ImportSheet and walks dtResultados. The two applicability
' sheets group consecutive rows sharing a key into ListaPeriodos before one SaveBatch call, while
' the other four sheets insert each row on its own. Row failures go to LogError and processing
' continues, and at the end the writer, the workbook and Excel are released before the log is
' launched.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class AuditExcelWriter

#Region "Propiedades"

#End Region

#Region "Metodos Validacion"

    ''' <summary>
    ''' Genera el LOG de aplicabilidad del modelo para ver si ha habido algún error
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ExportWorkbook(ByVal ruta As String)
        'Abrimos el archivo XLS para mostrar errores (si los hay)
        Dim strPathOutput As String = System.IO.Path.GetTempPath & gs_STRING_SIN_COMILLAS


        Dim sNombreExcel As String = gs_STRING_SIN_COMILLAS + Format(DateTime.Now.Month.ToString, gs_STRING_SIN_COMILLAS) +
                                     Format(DateTime.Now.Day.ToString, gs_STRING_SIN_COMILLAS) +
                                         Format(DateTime.Now.Year.ToString, gs_STRING_SIN_COMILLAS)

        ' Builds the log name from year, month, day, hour and minute, so two runs within the same
        ' minute produce the same path and the later StreamWriter overwrites the earlier log.
        Dim sNombreChivato As String = String.Concat(New String() {Format(DateTime.Now.Year, gs_STRING_SIN_COMILLAS),
                                                                   Format(DateTime.Now.Month, gs_STRING_SIN_COMILLAS),
                                                                   Format(DateTime.Now.Day, gs_STRING_SIN_COMILLAS),
                                                                   Format(DateTime.Now.Hour, gs_STRING_SIN_COMILLAS),
                                                                   Format(DateTime.Now.Minute, gs_STRING_SIN_COMILLAS)
                                                                   })


        ' The log gets an .xlsx extension although it is written below as plain text through a
        ' StreamWriter, and it is this path that is launched at the end.
        Dim NombreFuturoExcel As String = strPathOutput & gs_STRING_SIN_COMILLAS & sNombreChivato & ".xlsx"
        ' Any failure in this block, including _appExcel being Nothing or the workbook failing to
        ' open, lands in the Catch below and ends the method before any log line or progress
        ' event.
        Try
            ' Excel is hidden and screen updating is switched off before the workbook is opened,
            ' so reading the sheets never shows or repaints a window.
            _appExcel.Visible = False
            _appExcel.ScreenUpdating = False
            _libroExcel = _appExcel.Workbooks.Open(ruta)
            ' The directory must exist before the StreamWriter is created, because the writer
            ' cannot create missing folders for its file.
            If Not Directory.Exists(strPathOutput) Then
                MkDir(strPathOutput)
            End If
            ' writer is not declared in this method, so it stays open across the whole sheet loop
            ' and is only closed after all sheets are processed.
            writer = New System.IO.StreamWriter(NombreFuturoExcel)
        Catch ex As Exception
            ' All three references are dropped on failure, so a later call needs _appExcel
            ' assigned again before it can open another workbook.
            _libroExcel = Nothing
            _appExcel = Nothing
            writer = Nothing
            MessageBox.Show(ex.Message, gs_STRING_SIN_COMILLAS, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Raised once, after the workbook and log are ready and before any sheet is read; the two
        ' numeric arguments are passed as given.
        RaiseEvent EvtProgreso(GAPR_ValidacionAplicabilidad + ruta, 1, 7)


        ' Header block of the log: the source path, the model name from AppGlobals and the current
        ' time formatted by CStr with the current culture, framed by separator lines.
        writer.WriteLine(gs_STRING_SIN_COMILLAS)
        writer.WriteLine(gs_STRING_SIN_COMILLAS + ruta)
        writer.WriteLine(gs_STRING_SIN_COMILLAS + AppGlobals.NombreModelo)
        writer.WriteLine(gs_STRING_SIN_COMILLAS + CStr(Date.Now))
        writer.WriteLine(gs_STRING_SIN_COMILLAS)


        ' _libroExcel is only non-Nothing here when Workbooks.Open succeeded; if it is Nothing,
        ' the cleanup and the launch of the log at the end of this block are skipped as well.
        If Not _libroExcel Is Nothing Then

            Try

                Dim sheet As Excel.Worksheet
                ' Sheets are visited in the workbook's own order, and each is loaded as soon as it
                ' is reached, so the order of tabs in the file decides the order of the inserts.
                For Each sheet In _libroExcel.Sheets()

                    ' Sheets whose name matches none of the six Case constants are skipped without
                    ' a log entry.
                    Select Case sheet.Name

                        Case gs_APLICABILIDAD


                            ' A result of zero or less skips the sheet; otherwise the loop walks
                            ' the rows left in dtResultados.
                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                ' Rows are grouped by look-ahead. While the next row has the same
                                ' ID and start period, the current row is only appended to
                                ' ListaPeriodos. Example: IDs A, A, B with equal periods. Row 0
                                ' sees A next, so contador becomes 1. Row 1 sees B next, so
                                ' SaveBatch receives entries 0 and 1. Row 2 then starts a fresh
                                ' batch.
                                For nFila = 0 To dtResultados.Rows.Count - 1

                                    Dim sID As String
                                    Dim sPeriodo As String
                                    Dim sIDNext As String
                                    Dim sPeriodoNext As String

                                    Try

                                        ' The key of a group is the pair of ID and start period;
                                        ' both are compared as text, so values that differ only in
                                        ' formatting start separate groups.
                                        sID = dtResultados.Rows(nFila).Item(gc_APLICAB_ID).ToString + gs_STRING_SIN_COMILLAS 'id

                                        sPeriodo = dtResultados.Rows(nFila).Item(gc_APLICAB_PERIODO_DESDE).ToString + gs_STRING_SIN_COMILLAS
                                        sIDNext = gs_STRING_SIN_COMILLAS
                                        sPeriodoNext = gs_STRING_SIN_COMILLAS

                                        ' The last row has no successor, so it keeps the initial
                                        ' next-key values instead of reading beyond the table.
                                        If nFila <> dtResultados.Rows.Count - 1 Then
                                            sIDNext = dtResultados.Rows(nFila + 1).Item(gc_APLICAB_ID).ToString + gs_STRING_SIN_COMILLAS
                                            sPeriodoNext = dtResultados.Rows(nFila + 1).Item(gc_APLICAB_PERIODO_DESDE).ToString + gs_STRING_SIN_COMILLAS
                                        End If


                                        ' ReDim Preserve grows the array to index contador while
                                        ' keeping the entries already gathered for the current
                                        ' group.
                                        ReDim Preserve ListaPeriodos(contador)

                                        ' Each row gets a new Collection, so the fixed keys added
                                        ' below never collide with an existing key.
                                        ListaPeriodos(contador) = New Collection

                                        ' Each entry holds scenario, severity, concept and unit
                                        ' from the row, plus placeholder values for value, from,
                                        ' to and the two competitor counts. SaveBatch receives the
                                        ' whole array of these entries.
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_ESCENARIO).ToString + gs_STRING_SIN_COMILLAS, "Escenario")  'Actor  
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_GRAVED).ToString + gs_STRING_SIN_COMILLAS, "Gravedad")  'GP 
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS, "Concepto")  'Scope
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_UNIDAD).ToString + gs_STRING_SIN_COMILLAS, "Unidad")
                                        ' On this sheet the value, competitor and
                                        ' maximum-competitor fields are always 0, and Desde and
                                        ' Hasta are always Nothing.
                                        ListaPeriodos(contador).Add(0, "Valor")
                                        ListaPeriodos(contador).Add(Nothing, "Desde")
                                        ListaPeriodos(contador).Add(Nothing, "Hasta")
                                        ListaPeriodos(contador).Add(0, "Competidores")
                                        ListaPeriodos(contador).Add(0, "MaxCompetidores")

                                        ' With only one row, or when the next row has a different
                                        ' ID or period, the group ends here and is saved;
                                        ' otherwise contador advances and the next row is
                                        ' appended.
                                        If dtResultados.Rows.Count > 1 And sID = sIDNext And
                                            sPeriodo = sPeriodoNext Then
                                            contador = contador + 1
                                        Else
                                            ' The ID, scenario, severity, concept and unit of the
                                            ' row that closes the group are passed alongside the
                                            ' whole ListaPeriodos array. The other rows of the
                                            ' group contribute only through their collections.
                                            Try


                                                ' Progress is reported once per saved group, not
                                                ' once per row.
                                                Call ReportProgress(sheet.Name, nFila)

                                                With dtResultados.Rows(nFila)
                                                    ' The ID text is converted to
                                                    ' QueryBuilder.RecordKind; a value that does not
                                                    ' convert throws here and is logged by the Catch
                                                    ' below.
                                                    Call AppGlobals.Declaracion.SaveBatch(CType(.Item(gc_APLICAB_ID).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                    .Item(gc_APLICAB_ESCENARIO).ToString + gs_STRING_SIN_COMILLAS,
                                                    .Item(gc_APLICAB_GRAVED).ToString + gs_STRING_SIN_COMILLAS,
                                                    .Item(gc_APLICAB_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS,
                                                    ListaPeriodos,
                                                    .Item(gc_APLICAB_UNIDAD).ToString + gs_STRING_SIN_COMILLAS
                                                                                )
                                                End With


                                            Catch ex As Exception
                                                Call LogError(nFila, ex.Message)

                                            Finally
                                                ' The Finally runs whether SaveBatch succeeds or
                                                ' throws, so a failed group is logged and discarded
                                                ' rather than carried into the next one. ReDim to
                                                ' index 0 leaves one empty slot that the next row
                                                ' overwrites.
                                                ReDim ListaPeriodos(0)
                                                contador = 0
                                            End Try
                                        End If


                                    Catch EX_OBJECT As InvalidCastException
                                        ' Cast failures while reading a row are logged with the
                                        ' row index and a fixed message, and the loop moves on to
                                        ' the next row.
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)
                                    Catch ex_index As IndexOutOfRangeException
                                        ' An index error is logged with -1 instead of a row, and
                                        ' Exit For abandons the remaining rows of this sheet; the
                                        ' loop over sheets then continues.
                                        LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For
                                    Catch ex As Exception

                                        LogError(nFila, ex.Message)

                                    End Try

                                Next
                            Else
                                ' Exit Select leaves only this Case; the loop continues with the
                                ' next sheet.
                                Exit Select
                            End If

                        ' The second applicability sheet uses the same grouping scheme as the
                        ' first, but its key is the ID column alone and the competitor counts come
                        ' from the sheet.
                        Case gc_HOJA_APLICABILIDAD_PRIVADO

                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                For nFila = 0 To dtResultados.Rows.Count - 1

                                    Dim sClave As String
                                    Dim sClaveNext As String

                                    Try

                                        ' Unlike the first sheet, the start period plays no part
                                        ' in the key, so consecutive rows with the same ID are
                                        ' grouped even if their periods differ.
                                        sClave = dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_ID).ToString + gs_STRING_SIN_COMILLAS
                                        sClaveNext = gs_STRING_SIN_COMILLAS

                                        ' As on the first sheet, the last row keeps the initial
                                        ' next-key value because it has no successor to compare.
                                        If nFila <> dtResultados.Rows.Count - 1 Then
                                            sClaveNext = dtResultados.Rows(nFila + 1).Item(gc_APLICAB_PRIVADO_ID).ToString + gs_STRING_SIN_COMILLAS
                                        End If


                                        ReDim Preserve ListaPeriodos(contador)

                                        ListaPeriodos(contador) = New Collection

                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_ESCENARIO).ToString + gs_STRING_SIN_COMILLAS, "Escenario")  'Actor
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_GRAVED).ToString + gs_STRING_SIN_COMILLAS, "Gravedad")  'GP 
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS, "Concepto")  'Scope
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_UNIDAD) + gs_STRING_SIN_COMILLAS, "Unidad")
                                        ListaPeriodos(contador).Add(0, "Valor")
                                        ListaPeriodos(contador).Add(Nothing, "Desde")
                                        ListaPeriodos(contador).Add(Nothing, "Hasta")
                                        ' Both competitor fields are stored as text taken from the
                                        ' sheet, whereas the first applicability sheet stores 0 in
                                        ' them.
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_NUM_COMPETIDORES).ToString + gs_STRING_SIN_COMILLAS, "Competidores")
                                        ListaPeriodos(contador).Add(dtResultados.Rows(nFila).Item(gc_APLICAB_PRIVADO_MAX_COMPETIDORES).ToString + gs_STRING_SIN_COMILLAS, "MaxCompetidores")

                                        ' The group ends at a change of ID or when the table has a
                                        ' single row, and then SaveBatch is called.
                                        If dtResultados.Rows.Count > 1 And sClave = sClaveNext Then
                                            contador = contador + 1
                                        Else
                                            Try


                                                Call ReportProgress(sheet.Name, nFila)

                                                With dtResultados.Rows(nFila)
                                                    ' For this sheet the final unit argument is always
                                                    ' the fixed constant; the row's unit travels only
                                                    ' inside the ListaPeriodos entries.
                                                    Call AppGlobals.Declaracion.SaveBatch(CType(.Item(gc_APLICAB_PRIVADO_ID).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                    .Item(gc_APLICAB_PRIVADO_ESCENARIO).ToString + gs_STRING_SIN_COMILLAS,
                                                    .Item(gc_APLICAB_PRIVADO_GRAVED).ToString + gs_STRING_SIN_COMILLAS,
                                                    .Item(gc_APLICAB_PRIVADO_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS,
                                                    ListaPeriodos,
                                                    gs_STRING_SIN_COMILLAS)
                                                End With


                                            Catch ex As Exception
                                                Call LogError(nFila, ex.Message)

                                            Finally
                                                ' Resetting in Finally keeps a failed group from
                                                ' leaking its entries into the next group.
                                                ReDim ListaPeriodos(0)
                                                contador = 0
                                            End Try
                                        End If


                                    Catch EX_OBJECT As InvalidCastException
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)
                                    Catch ex_index As IndexOutOfRangeException
                                        ' An index error stops this sheet's rows and is logged
                                        ' with -1, as on the first sheet.
                                        LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For
                                    Catch ex As Exception

                                        LogError(nFila, ex.Message)

                                    End Try

                                Next
                            Else
                                Exit Select
                            End If

                        ' For each row, five category fields are read and combined, the
                        ' combination is checked, and then one record is inserted for every
                        ' category field that holds a number.
                        Case gs_HOJA_VARIABLES_DE_APLICABILIDAD

                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                ' This and the following sheets use For Each, so nFila is not the
                                ' loop variable; it is advanced by hand at the end of each row and
                                ' is not reset here before the loop starts.
                                For Each rVar As DataRow In dtResultados.Rows

                                    Try
                                        With rVar

                                            ' Progress is reported before any validation, so rows
                                            ' that later fail are still counted.
                                            ReportProgress(sheet.Name, nFila)

                                            ' Slots 0 to 4 receive the five category columns; slot
                                            ' 5 is their concatenation joined by gs_SEPARADOR and
                                            ' is used only by the checks below.
                                            Dim fields() As String = {gs_STRING_SIN_COMILLAS, gs_STRING_SIN_COMILLAS, gs_STRING_SIN_COMILLAS,
                                                                      gs_STRING_SIN_COMILLAS, gs_STRING_SIN_COMILLAS, gs_STRING_SIN_COMILLAS}
                                            ' str_c_pc is later converted to
                                            ' QueryBuilder.RecordKind; the raw text is kept here
                                            ' so that the conversion can fail inside the Try.
                                            Dim str_c_pc As String = .Item(gc_VAR_APLICABI_CODIGO_PC).ToString + gs_STRING_SIN_COMILLAS
                                            Dim str_c_var As String = .Item(gc_VAR_APLICABI_COEFICIENTE).ToString + gs_STRING_SIN_COMILLAS
                                            Dim str_c_pse As String = .Item(gc_VAR_APLICABI_CODIGO_PSE).ToString + gs_STRING_SIN_COMILLAS

                                            fields(0) = .Item(gc_VAR_APLICABI_PC_TERCERIZADA).ToString + gs_STRING_SIN_COMILLAS
                                            fields(1) = .Item(gc_VAR_APLICABI_PC_NO_TERCERIZADA).ToString + gs_STRING_SIN_COMILLAS
                                            fields(2) = .Item(gc_VAR_APLICABI_PSE_PUBLICA).ToString + gs_STRING_SIN_COMILLAS
                                            fields(3) = .Item(gc_VAR_APLICABI_PSE_PRIVADA_BENEFICA).ToString + gs_STRING_SIN_COMILLAS
                                            fields(4) = .Item(gc_VAR_APLICABI_DATOS_PC).ToString + gs_STRING_SIN_COMILLAS

                                            ' Example: columns 3, 5 and 2 with two blank columns
                                            ' give "3" + sep + "5" + sep + "2" + sep + sep.
                                            fields(5) = fields(0) + gs_SEPARADOR +
                                                        fields(1) + gs_SEPARADOR +
                                                        fields(2) + gs_SEPARADOR +
                                                        fields(3) + gs_SEPARADOR +
                                                        fields(4)

                                            Dim str_c_categoria As String = .Item(gc_VAR_APLICABI_TIPO_CATEGORIA).ToString + gs_STRING_SIN_COMILLAS


                                            ' Each check throws a plain Exception, which reaches
                                            ' the general Catch and is logged with its message, so
                                            ' no record is inserted for the row.
                                            If fields(5).Trim = gs_STRING_SIN_COMILLAS Then
                                                Throw New Exception(gs_VAL_APLI_NO_LIMITE_JORNADA)
                                            End If

                                            ' The first category field must not equal the
                                            ' constant; the other four may, and are then skipped
                                            ' by the IsNumeric test.
                                            If fields(0) = gs_STRING_SIN_COMILLAS Then
                                                Throw New Exception(gs_VAL_APLI_NO_LIMITE_JORNADA)
                                            End If

                                            ' This test runs on the trimmed concatenation, after
                                            ' the two checks above have passed.
                                            If fields(5).Trim.Contains(gs_STRING_SIN_COMILLAS) Then
                                                Throw New Exception(".")
                                            End If


                                            ' Categories are inserted one at a time. If a later
                                            ' field fails, the inserts already made for the
                                            ' earlier fields of the same row remain.
                                            For iCategoria As Integer = 0 To 4

                                                ' Non-numeric category fields are skipped without a
                                                ' log entry.
                                                If IsNumeric(fields(iCategoria)) Then


                                                    ' The numeric text is converted to Byte, so a value
                                                    ' above 255 or below 0 throws an OverflowException
                                                    ' and is logged through the general Catch.
                                                    Call AppGlobals.Declaracion.InsertRecord(CType(fields(iCategoria), Byte),
                                                                                             str_c_var,
                                                                                             CType(str_c_pc, QueryBuilder.RecordKind),
                                                                                             str_c_pse,
                                                                                             str_c_categoria)


                                                End If

                                            Next
                                        End With

                                    Catch ex_object As InvalidCastException
                                        ' A failed RecordKind or Byte conversion is logged with
                                        ' the row counter and the fixed message, and the loop goes
                                        ' on.
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)

                                    Catch ex_index As IndexOutOfRangeException
                                        ' Exit For stops the rows of this sheet only; the loop
                                        ' over sheets continues.
                                        Call LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For


                                    Catch ex As Exception
                                        Call LogError(nFila, ex.Message)

                                    End Try

                                    ' The counter is advanced for every row, whether it succeeded
                                    ' or failed, so LogError and ReportProgress stay aligned with
                                    ' the row position.
                                    nFila = nFila + 1
                                Next

                            End If

                        ' Each row is classified and then inserted through InsertFullRecord. Every
                        ' value is converted before that call, so any bad column stops the whole
                        ' row and nothing is inserted for it.
                        Case gs_HOJA_ACCIONES

                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                ' Declared outside the row loop and assigned anew on every row.
                                Dim pv_dMatDato0 As Byte


                                For Each r2 As DataRow In dtResultados.Rows

                                    Try

                                        With r2
                                            ReportProgress(sheet.Name, nFila)

                                            ' The text is parsed with CInt, then CByte, so
                                            ' anything outside 0 to 255 throws. A 0 is then
                                            ' replaced by 100 and a 1 by MAX_NumeroErrores, while
                                            ' any other byte value is kept.
                                            pv_dMatDato0 = CByte(CInt(.Item(gc_ACC_PRIMER_PASO).ToString + gs_STRING_SIN_COMILLAS))

                                            Select Case pv_dMatDato0

                                                Case 0

                                                    pv_dMatDato0 = 100

                                                Case 1

                                                    pv_dMatDato0 = MAX_NumeroErrores


                                            End Select

                                            Dim sCapitulo As String = .Item(gc_ACC_CAPITULO).ToString + gs_STRING_SIN_COMILLAS
                                            ' The chapter column is read three times. As text it
                                            ' goes to CountMatchingRows and InsertFullRecord, as
                                            ' Integer it drives ClassifyRecord and the Case below,
                                            ' and as Byte it is passed as pe_cCod; values above
                                            ' 255 fail the Byte conversion.
                                            Dim pe_cCapitulo As Integer = CInt(.Item(gc_ACC_CAPITULO).ToString + gs_STRING_SIN_COMILLAS)

                                            Dim pe_cCod As Byte = CByte(.Item(gc_ACC_CAPITULO).ToString + gs_STRING_SIN_COMILLAS)

                                            ' This initial value from the sheet survives only when
                                            ' ClassifyRecord returns 2; results 0 and 1 overwrite
                                            ' it.
                                            Dim Pv_bActivarCapSS As Boolean = ((.Item(gc_ACC_ACTIVAR_CAP_SS).ToString + gs_STRING_SIN_COMILLAS).ToUpper = gs_STRING_SIN_COMILLAS)


                                            ' CType to Boolean accepts "True"/"False" or numeric
                                            ' text, with 0 meaning False; anything else throws an
                                            ' InvalidCastException, which is logged.
                                            Dim pe_lRecurrenteNormal As Boolean = CType(.Item(gc_ACC_RECUR_DINS).ToString + gs_STRING_SIN_COMILLAS, Boolean)


                                            ' The last two arguments are the origin column as raw
                                            ' text and whether that text parses as a date; the
                                            ' origin column is passed without the suffix added to
                                            ' the others.
                                            Dim pv_bOblProducc As Integer = AppGlobals.Declaracion.ClassifyRecord(pv_dMatDato0,
                                                                                                                  pe_cCapitulo,
                                                                                                                  pe_cCod,
                                                                                                                  pe_lRecurrenteNormal,
                                                                                                                  .Item(gc_ACC_IMPL_PROD).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_HIP_CREACION).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_HIP_IRPF).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_OG_DTO_PREC).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_PO_INFRA).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_PC_PSE_SOCIAL).ToString + gs_STRING_SIN_COMILLAS,
                                                                                                                  .Item(gc_ACC_ORIGEN_INFORM).ToString,
                                                                                                                  IsDate(.Item(gc_ACC_ORIGEN_INFORM).ToString))


                                            ' Example: a result of -1 rejects the row with the
                                            ' unplanned-chapter message, 0 forces the flag to
                                            ' False, 1 forces it to True, and 2 leaves the value
                                            ' read from the sheet.
                                            Select Case pv_bOblProducc

                                                Case -1
                                                    Throw New Exception(gs_VAL_APLI_CAPITULO_NO_PREVISTO)
                                                Case 0
                                                    Pv_bActivarCapSS = False
                                                Case 1
                                                    Pv_bActivarCapSS = True
                                                ' Case 2, like any other result, changes nothing.
                                                Case 2

                                            End Select


                                            ' The count is later passed through ToString and
                                            ' CByte, so more than 255 matches makes the insert for
                                            ' this row throw.
                                            Dim pv_cPrimerPaso As Integer = AppGlobals.Declaracion.CountMatchingRows(pv_dMatDato0, sCapitulo)

                                            Dim pd_bNoRecurrDespSECap6US As Boolean = False

                                            Dim pd_bSobreBaseCap6R As Boolean = False


                                            ' Both flags stay False unless the chapter is one of
                                            ' the five listed, because only those chapters read
                                            ' the two extra columns.
                                            Select Case pe_cCapitulo


                                                ' For these chapters the base-chapter column is
                                                ' always read. The non-recurrent column is read only
                                                ' when the row is not normal-recurrent, so it may
                                                ' hold anything on recurrent rows.
                                                Case 61, 62, 63, 71, 72

                                                    pd_bSobreBaseCap6R = CType(.Item(gc_ACC_SOBRE_BASE_CAP6).ToString + gs_STRING_SIN_COMILLAS, Boolean)

                                                    If Not pe_lRecurrenteNormal Then

                                                        pd_bNoRecurrDespSECap6US = CType(.Item(gc_ACC_NO_RECURR_SE).ToString + gs_STRING_SIN_COMILLAS, Boolean)

                                                    End If

                                            End Select


                                            ' One-character values get the constant prefix so the
                                            ' sub-chapter has at least two characters; for example
                                            ' "7" becomes the prefix followed by "7", while "12"
                                            ' is kept as is.
                                            Dim pe_cSubCapitulo As String = .Item(gc_ACC_MAT_DATO0).ToString + gs_STRING_SIN_COMILLAS

                                            If Len(pe_cSubCapitulo) = 1 Then
                                                pe_cSubCapitulo = gs_STRING_SIN_COMILLAS + pe_cSubCapitulo
                                            End If


                                            ' Every CDate, CByte, CInt, CDbl, CLng and CBool below
                                            ' is evaluated before the call. A blank or malformed
                                            ' cell, or a byte column above 255, therefore throws
                                            ' and is logged, and the row is not inserted. The
                                            ' final True is passed for every row of this sheet.
                                            Call AppGlobals.Declaracion.InsertFullRecord(Pv_bActivarCapSS,
                                                                                         CByte(pv_cPrimerPaso.ToString),
                                                                                         sCapitulo,
                                                                                         CType(.Item(gc_ACC_TIPO_REGISTRO).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                                                         .Item(gc_ACC_DESCRIPCION).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         CDate(.Item(gc_ACC_OG_PERIODO_CREACION).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         pe_lRecurrenteNormal,
                                                                                         CDate(.Item(gc_ACC_FECHA_INICIO).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDate(.Item(gc_ACC_FECHA_FIN).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CByte(pe_cCapitulo),
                                                                                         CByte(.Item(gc_ACC_NIVEL).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDate(.Item(gc_ACC_FECHA_ALTA).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         gs_STRING_SIN_COMILLAS,
                                                                                         gs_STRING_SIN_COMILLAS,
                                                                                         CByte(.Item(gc_ACC_PRIORIDAD).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         pe_cSubCapitulo,
                                                                                         CDbl(.Item(gc_ACC_IMPORTE1).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDbl(.Item(gc_ACC_IMPORTE2).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDbl(.Item(gc_ACC_IMPORTE3).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CInt(.Item(gc_ACC_TASA1).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDbl(.Item(gc_ACC_PORCENTAJE1).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CInt(.Item(gc_ACC_TASA2).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDbl(.Item(gc_ACC_PORCENTAJE2).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CInt(.Item(gc_ACC_TASA3).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         pe_cCod,
                                                                                         CDbl(.Item(gc_ACC_COEFICIENTE1).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CDbl(.Item(gc_ACC_COEFICIENTE2).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         pd_bNoRecurrDespSECap6US,
                                                                                         pd_bSobreBaseCap6R,
                                                                                         CLng(.Item(gc_ACC_LIMITE1).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CLng(.Item(gc_ACC_LIMITE2).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CLng(.Item(gc_ACC_LIMITE3).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CLng(.Item(gc_ACC_LIMITE4).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         CBool(.Item(gc_ACC_ACTIVO).ToString + gs_STRING_SIN_COMILLAS),
                                                                                         .Item(gc_ACC_TEXTO1).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO2).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO3).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO4).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO5).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO6).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO7).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO8).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO9).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         .Item(gc_ACC_TEXTO10).ToString + gs_STRING_SIN_COMILLAS,
                                                                                         True)

                                        End With


                                    Catch EX_OBJECT As InvalidCastException
                                        ' Cast errors on this sheet come mostly from the many date
                                        ' and number conversions above, and are logged with the
                                        ' row counter.
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)
                                    Catch ex_index As IndexOutOfRangeException
                                        ' As on the other sheets, an index error is logged with -1
                                        ' and ends this sheet's rows.
                                        Call LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For
                                    Catch ex As Exception
                                        Call LogError(nFila, ex.Message)

                                    End Try

                                    ' The counter advances for every row here too, so the logged
                                    ' row matches the position in dtResultados.
                                    nFila = nFila + 1
                                Next


                            End If

                        ' Each row becomes one InsertMeasureRecord call with an ID, a coefficient
                        ' and three rate/percentage pairs, the last of which has only its rate.
                        Case gs_HOJA_TASAS_DE_ACTIVIDAD
                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                For Each r2 As DataRow In dtResultados.Rows

                                    Try

                                        With r2
                                            ReportProgress(sheet.Name, nFila)

                                            ' The six numeric columns are converted with CType
                                            ' before the call; a blank or non-numeric cell throws
                                            ' an InvalidCastException, and the row is logged and
                                            ' skipped.
                                            Call AppGlobals.Declaracion.InsertMeasureRecord(.Item(gc_TASA_ACTI_ID).ToString + gs_STRING_SIN_COMILLAS,
                                                                                            CType(.Item(gc_TASA_ACTI_COEFICIENTE).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                            CType(.Item(gc_TASA_ACTI_TASA1).ToString + gs_STRING_SIN_COMILLAS, Integer),
                                                                                            CType(.Item(gc_TASA_ACTI_PORCENTAJE1).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                            CType(.Item(gc_TASA_ACTI_TASA2).ToString + gs_STRING_SIN_COMILLAS, Integer),
                                                                                            CType(.Item(gc_TASA_ACTI_PORCENTAJE2).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                            CType(.Item(gc_TASA_ACTI_TASA3).ToString + gs_STRING_SIN_COMILLAS, Integer)
                                                                                           )

                                        End With

                                    Catch EX_OBJECT As InvalidCastException
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)
                                    Catch ex_index As IndexOutOfRangeException
                                        ' Ends this sheet's rows after logging with -1.
                                        Call LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For
                                    Catch ex As Exception
                                        Call LogError(nFila, ex.Message)

                                    End Try

                                    ' Advanced for every row so that logged positions stay
                                    ' aligned.
                                    nFila = nFila + 1
                                Next

                            End If

                        ' Each descriptor row is inserted through InsertAmountRecord. The
                        ' calculated flag decides whether the value comes from GetFieldValue with
                        ' zeroed numbers, or from the sheet together with its numeric columns.
                        Case gs_HOJA_DESCRIPTORES

                            If ImportSheet(sheet.Name, ruta) > 0 Then

                                For Each r2 As DataRow In dtResultados.Rows


                                    Try

                                        With r2
                                            ' The text fields are read up front, so a missing
                                            ' column raises the exception before either insert
                                            ' branch is reached.
                                            Dim sDescId As String = .Item(gc_DESCRIPTOR_ID).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescNombre As String = .Item(gc_DESCRIPTOR_NOMBRE).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescTabla As String = .Item(gc_DESCRIPTOR_TABLA).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescTipo As String = .Item(gc_DESCRIPTOR_TIPO).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescRendimiento As String = .Item(gc_DESCRIPTOR_RENDIMIENTO).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescRenta As String = .Item(gc_DESCRIPTOR_RENTA).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescPorcenRenta As String = .Item(gc_DESCRIPTOR_PORCEN_RENTA).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescPatrimonio As String = .Item(gc_DESCRIPTOR_PATRIMONIO).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescPorcenPatrimo As String = .Item(gc_DESCRIPTOR_PORCEN_PATRIMO).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescOtroConcepto As String = .Item(gc_DESCRIPTOR_OTRO_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS
                                            Dim sDescPorcenOtro As String = .Item(gc_DESCRIPTOR_PORCEN_OTRO).ToString + gs_STRING_SIN_COMILLAS
                                            ' CBool is applied to the cell itself, not to its
                                            ' text, so an empty cell holding DBNull cannot
                                            ' convert, and the row is logged as a cast error.
                                            Dim bCalculado As Boolean = CBool(.Item(gc_DESCRIPTOR_CALCULADO))

                                            ' The calculated branch needs the type column to be an
                                            ' integer, because CInt(sDescTipo) selects the value
                                            ' inside the table named in the table column.
                                            If bCalculado Then
                                                ' The looked-up value replaces the table name as the
                                                ' value argument, and all six numeric arguments are
                                                ' passed as zeros.
                                                Dim sValor As String = AppGlobals.Declaracion.GetFieldValue(sDescTabla, CInt(sDescTipo))
                                                ReportProgress(sheet.Name, nFila)
                                                Call AppGlobals.Declaracion.InsertAmountRecord(.Item(gc_DESCRIPTOR_ID).ToString + gs_STRING_SIN_COMILLAS,
                                                                                               CType(.Item(gc_DESCRIPTOR_CLASE).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                                                               .Item(gc_DESCRIPTOR_NOMBRE).ToString + gs_STRING_SIN_COMILLAS,
                                                                                               CType(sDescTipo, QueryBuilder.RecordKind),
                                                                                               sValor,
                                                                                               0.0, 0, 0.0, 0, 0.0, 0,
                                                                                               bCalculado)
                                            Else
                                                ' Progress is reported in each branch only after the
                                                ' lookup, so a row whose GetFieldValue throws is
                                                ' logged without a progress report.
                                                ReportProgress(sheet.Name, nFila)
                                                ' Non-calculated rows pass the table column itself
                                                ' as the value, and convert six sheet columns to
                                                ' Double and Integer alternately; a blank cell among
                                                ' them throws and is logged.
                                                Call AppGlobals.Declaracion.InsertAmountRecord(.Item(gc_DESCRIPTOR_ID).ToString + gs_STRING_SIN_COMILLAS,
                                                                                               CType(.Item(gc_DESCRIPTOR_CLASE).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                                                               .Item(gc_DESCRIPTOR_NOMBRE).ToString + gs_STRING_SIN_COMILLAS,
                                                                                               CType(.Item(gc_DESCRIPTOR_TIPO).ToString + gs_STRING_SIN_COMILLAS, QueryBuilder.RecordKind),
                                                                                               .Item(gc_DESCRIPTOR_TABLA).ToString + gs_STRING_SIN_COMILLAS,
                                                                                               CType(.Item(gc_DESCRIPTOR_RENDIMIENTO).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                               CType(.Item(gc_DESCRIPTOR_RENTA).ToString + gs_STRING_SIN_COMILLAS, Integer),
                                                                                               CType(.Item(gc_DESCRIPTOR_PORCEN_RENTA).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                               CType(.Item(gc_DESCRIPTOR_PATRIMONIO).ToString + gs_STRING_SIN_COMILLAS, Integer),
                                                                                               CType(.Item(gc_DESCRIPTOR_PORCEN_PATRIMO).ToString + gs_STRING_SIN_COMILLAS, Double),
                                                                                               CType(.Item(gc_DESCRIPTOR_OTRO_CONCEPTO).ToString + gs_STRING_SIN_COMILLAS, Integer),
                                                                                               bCalculado)
                                            End If
                                        End With


                                    Catch EX_OBJECT As InvalidCastException
                                        ' Cast failures, including the CBool of the calculated
                                        ' column, are logged with the row counter.
                                        Call LogError(nFila, gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO)
                                    Catch ex_index As IndexOutOfRangeException
                                        ' An index error is logged with -1 and stops the rows of
                                        ' the descriptor sheet.
                                        LogError(-1, gs_ERROR_INDEX_EXCEPTION)
                                        Exit For
                                    Catch ex As Exception

                                        LogError(nFila, ex.Message)

                                    End Try

                                    ' Advanced for every row so that logging stays aligned with
                                    ' dtResultados.
                                    nFila = nFila + 1
                                Next

                            End If
                    End Select

                Next sheet

            Catch ex_OLE As System.Data.OleDb.OleDbException
                ' Only OleDbException is handled around the sheet loop. After the message box, the
                ' cleanup below still runs, whereas any other exception thrown outside the per-row
                ' handlers leaves the method before it.
                MsgBox(ex_OLE.Message)

            End Try


            ' The writer is closed before the launch below, so the log is flushed and released
            ' when it is opened.
            writer.Close()
            writer.Dispose()


            ' Closing with False discards any change made to the source workbook while it was
            ' open.
            _libroExcel.Close(False)


            _libroExcel = Nothing
            ' _libroExcel is released before Quit, and _appExcel is cleared afterwards, so a later
            ' call needs a new Excel instance assigned.
            _appExcel.Quit()

            _appExcel = Nothing

            ' Starts the program named by the constant with the log path as its argument, showing
            ' the log written during this run.
            Process.Start(gs_STRING_SIN_COMILLAS, NombreFuturoExcel)

        End If

    End Sub


#End Region

End Class
