' Fills two protected worksheets of an audit workbook from the declaration data in AppGlobals: a
' co-auditor list and a per-entity billing list. Both methods take a DataView from
' AppGlobals.Declaracion and delete the template sheet when the view is empty. Otherwise they
' build a 0-based Object array in memory, extend the template by copying its row block downward,
' write the whole array in one Range assignment, activate a cell and protect the sheet with _Pass.
' Each written entry takes a three-row block whose third row stays empty. Both methods turn the
' itemMotivoSustitucion code into a bracketed ordinal in the same way.
Imports cGlobales
Imports cAux

Partial Public Class AuditExcelWriter

    ''' <summary>
    ''' Writes one three-row block per co-auditor row: NIF, name and bracketed reason ordinal on the
    ''' first row, ROAC and full name on the second. wsHoja is passed ByRef and may be deleted here,
    ''' so callers must not use it afterwards when the view is empty.
    ''' </summary>
    Private Sub WriteDeclarationSheet(ByRef wsHoja As Microsoft.Office.Interop.Excel.Worksheet)
        Dim DT As DataView = AppGlobals.Declaracion.CreateColumnSubsetView()
        ' Count - 1 < 0 is true only for an empty view; the unused template sheet is then removed.
        If DT.Count - 1 < 0 Then
            wsHoja.Delete()
        Else
            Dim aCells As Object(,), r As Integer
            'Otros Coauditores
            With wsHoja
                ' r starts at -1 so the first increment in the loop lands on array row 0.
                r = -1
                ' Upper bounds give Count*3+1 rows and 9 columns, one more of each than the Resize
                ' below writes; the extra row and column are never sent to the sheet.
                ReDim aCells(DT.Count * 3, 8)
                .Range(_cCoauditoriasRangoPlantillaX & CStr(19), _cCoauditoriasRangoPlantillaY & CStr(_intCoauditoriasRangoPlantillaY)).Copy()
                ' The template block is pasted from row 22 with its end pushed down 3 rows per
                ' extra record, so with 4 records it ends at _intCoauditoriasRangoPlantillaY + 9.
                ' With a single record the template as it stands is enough and nothing is pasted.
                If DT.Count > 1 Then .Range(_cCoauditoriasRangoPlantillaX & CStr(22), _cCoauditoriasRangoPlantillaY & CStr(_intCoauditoriasRangoPlantillaY + ((DT.Count - 1) * 3))).PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll, Microsoft.Office.Interop.Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                For Each o As DataRowView In DT
                    r += 1
                    aCells(r, _intCoauditoriasNIF) = o(fcAux.NIF).ToString()
                    aCells(r, _intCoauditoriasRazonSocial) = o(fcAux.RazonSocial).ToString()
                    Dim q As String = o(fcAux.itemMotivoSustitucion).ToString()
                    ' q is a String, so these comparisons and the subtraction rely on VB
                    ' converting it to a number at run time; a non-numeric value would fail here.
                    ' Codes 100–199 map to 1–100 and 200–299 map to 1–100, so "105" becomes 6 and
                    ' "203" becomes 4.
                    If q >= 100 And q <= 199 Then
                        aCells(r, _intCoauditoriasInformeCuentas) = fcAux.AbreParentesis & q - 99 & StringDecoder.DecodeString("(")
                    End If
                    If q >= 200 And q <= 299 Then
                        aCells(r, _intCoauditoriasInformeCuentas) = fcAux.AbreParentesis & q - 199 & StringDecoder.DecodeString("(")
                    End If
                    ' Second row of the block; the increment after it skips the empty separator
                    ' row, so record k starts at array row 3k.
                    r += 1
                    aCells(r, _intCoauditoriasROAC) = o(fcAux.ROAC)
                    aCells(r, _intCoauditoriasNombreyApellidos) = o(fcAux.NombreApellidos)
                    r += 1
                Next
                ' One bulk assignment of Count*3 rows by 8 columns writes every record in a single
                ' interop call instead of cell by cell.
                .Range(StringDecoder.DecodeString("Bĳȸ")).Resize(DT.Count * 3, 8).Value = aCells
                DT.Dispose()
                .Range(StringDecoder.DecodeString("Cİ")).Activate()
                ' Protection is applied last because the pastes and writes above need an
                ' unprotected sheet.
                .Protect(_Pass, True, True, True)
            End With
        End If
    End Sub


    ''' <summary>
    ''' Crea los informes de Entidades auditadas tanto local como del grupo.
    ''' </summary>
    ''' <param name="wsHoja">Funciona por referencia entre prodecimientos, es la estructura del libro donde se trabaja, es decir la plantilla</param>
    ''' <remarks></remarks>
    Private Sub WriteFactEntitySheet(ByRef wsHoja As Microsoft.Office.Interop.Excel.Worksheet)
        Dim aCells As Object(,)
        ' Index of the last array row used; it stays -1 if no block is written, which the Select
        ' Case at the end tests.
        Dim iCorrelativo As Integer = -1
        Dim DT As DataView = AppGlobals.Declaracion.CreateOrderedView()
        If DT.Count - 1 < 0 Then
            wsHoja.Delete()
        Else
            ' Each record can produce up to three three-row blocks (local, international,
            ' estimate), hence 9 rows per record.
            ReDim aCells((DT.Count * 9), 8)

            With wsHoja
                For Each o As DataRowView In DT
                    With o
                        Dim strNC As String = o(fcAux.RazonSocial).ToString(), strNIF As String = o(fcAux.NIF).ToString(), strNCResumen As String = o(fcAux.RazonSocialResumen).ToString(), _
                        strHonorariosLocal As String = o(fcAux.Local & fcAux.Honorarios).ToString(), _
                        strHorasTrabajoLocal As String = o(fcAux.Local & fcAux.HorasTrabajo).ToString(), _
                        strHonorariosInternacional As String = o(fcAux.Internacional & fcAux.Honorarios).ToString(), _
                        strHorasTrabajoInternacional As String = o(fcAux.Internacional & fcAux.HorasTrabajo).ToString(), _
                        strHorasHonorariosestimacionlocal As String = o(fcAux.Estimacion & fcAux.Internacional).ToString(), _
                        strHorasHonorariosestimacionInternacional As String = o(fcAux.Estimacion & fcAux.Local).ToString()

                        ' A local block is written only when the local fees value differs from the
                        ' decoded string; the other two blocks follow the same rule with their own
                        ' columns.
                        If Not strHonorariosLocal = StringDecoder.DecodeString("1") Then
                            iCorrelativo += 1
                            aCells(iCorrelativo, _intFactEntidadAuditadaNIF) = strNIF
                            aCells(iCorrelativo, _intFactEntidadAuditadaRazonSocial) = strNC
                            Dim strNCMotivoSustitucion As String = o(fcAux.itemMotivoSustitucion).ToString()
                            If strNCMotivoSustitucion >= 100 And strNCMotivoSustitucion <= 199 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 99 & StringDecoder.DecodeString("(")
                            End If
                            If strNCMotivoSustitucion >= 200 And strNCMotivoSustitucion <= 299 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 199 & StringDecoder.DecodeString("(")
                            End If
                            iCorrelativo += 1
                            ' The block's second row holds the work-type label together with that
                            ' type's fees and hours.
                            aCells(iCorrelativo, _intFactEntidadAuditadaTipoTrabajo) = fcAux.Local
                            aCells(iCorrelativo, _intFactEntidadAuditadaHonorarios) = strHonorariosLocal
                            aCells(iCorrelativo, _intFactEntidadAuditadaHoras) = strHorasTrabajoLocal
                            iCorrelativo += 1
                        End If

                        If Not strHonorariosInternacional = StringDecoder.DecodeString("1") Then
                            iCorrelativo += 1
                            aCells(iCorrelativo, _intFactEntidadAuditadaNIF) = strNIF
                            aCells(iCorrelativo, _intFactEntidadAuditadaRazonSocial) = strNC
                            Dim strNCMotivoSustitucion As String = o(fcAux.itemMotivoSustitucion).ToString()
                            If strNCMotivoSustitucion >= 100 And strNCMotivoSustitucion <= 199 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 99 & StringDecoder.DecodeString("(")
                            End If
                            If strNCMotivoSustitucion >= 200 And strNCMotivoSustitucion <= 299 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 199 & StringDecoder.DecodeString("(")
                            End If
                            iCorrelativo += 1
                            aCells(iCorrelativo, _intFactEntidadAuditadaTipoTrabajo) = fcAux.Internacional
                            aCells(iCorrelativo, _intFactEntidadAuditadaHonorarios) = strHonorariosInternacional
                            aCells(iCorrelativo, _intFactEntidadAuditadaHoras) = strHorasTrabajoInternacional
                            iCorrelativo += 1
                        End If

                        ' The estimate block tests and writes the value read from the Estimacion &
                        ' Internacional column as fees, and the one from Estimacion & Local as
                        ' hours.
                        If Not strHorasHonorariosestimacionlocal = StringDecoder.DecodeString("1") Then
                            iCorrelativo += 1
                            aCells(iCorrelativo, _intFactEntidadAuditadaNIF) = strNIF
                            aCells(iCorrelativo, _intFactEntidadAuditadaRazonSocial) = strNC
                            Dim strNCMotivoSustitucion As String = o(fcAux.itemMotivoSustitucion).ToString()
                            If strNCMotivoSustitucion >= 100 And strNCMotivoSustitucion <= 199 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 99 & StringDecoder.DecodeString("(")
                            End If
                            If strNCMotivoSustitucion >= 200 And strNCMotivoSustitucion <= 299 Then
                                aCells(iCorrelativo, _intFactEntidadAuditadaInformeCuentas) = fcAux.AbreParentesis & strNCMotivoSustitucion - 199 & StringDecoder.DecodeString("(")
                            End If
                            iCorrelativo += 1
                            aCells(iCorrelativo, _intFactEntidadAuditadaTipoTrabajo) = StringDecoder.DecodeString("JŰɱͭѲ")
                            aCells(iCorrelativo, _intFactEntidadAuditadaHonorarios) = strHorasHonorariosestimacionlocal
                            aCells(iCorrelativo, _intFactEntidadAuditadaHoras) = strHorasHonorariosestimacionInternacional
                            iCorrelativo += 1
                        End If
                    End With
                Next

                .Range(_cFactEntidadAuditadaRangoPlantillaX & CStr(19), _cFactEntidadAuditadaRangoPlantillaY & CStr(_intFactEntidadAuditadaRangoPlantillaY)).Copy()
                ' CStr(iCorrelativo - 2) is added to an Integer, so VB converts it back and adds
                ' numerically. With two blocks written, iCorrelativo ends at 5 and the paste ends
                ' at _intFactEntidadAuditadaRangoPlantillaY + 3, giving one extra three-row block.
                .Range(_cFactEntidadAuditadaRangoPlantillaX & CStr(22), _cFactEntidadAuditadaRangoPlantillaY & CStr(_intFactEntidadAuditadaRangoPlantillaY + CStr(iCorrelativo - 2))).PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll, Microsoft.Office.Interop.Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                ' Resize uses Count*9 rows whatever number of blocks was filled; unused rows hold
                ' Nothing and write empty cells.
                .Range(StringDecoder.DecodeString("Bĳȸ")).Resize(DT.Count * 9, 8).Value = aCells
                .Range(StringDecoder.DecodeString("Cİ")).Activate()
                .Protect(_Pass, True, True, True)
                ' -1 means every block was skipped, so the sheet is deleted even though it was
                ' just filled and protected.
                Select Case iCorrelativo
                    Case -1
                        .Delete()
                End Select
            End With
        End If
        DT.Dispose()
    End Sub
End Class
