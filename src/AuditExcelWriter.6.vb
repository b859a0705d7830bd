' Fills two Excel worksheets from DataViews supplied by AppGlobals.Declaracion. One sheet lists
' fees and hours per work type (SIC, SCQ, SCS) for each audit-firm record. The other gives one
' line per record with its fees and hours totalled. Both methods fetch the view, delete the sheet
' when it is empty, build an Object matrix in memory, replicate a template block of rows with Copy
' and PasteSpecial, write the matrix in one Value assignment and protect the sheet with _Pass.
' Column positions and template bounds come from members defined outside these methods.
Imports System.xml
Imports Microsoft.Office.Interop

Partial Public Class AuditExcelWriter

    ' Punteros de destino del Libro[Gernerales] - Proveedor

    ' Punteros de destino del Libro [Red Auditora] - Proveedor
#Region "Hojas Rellenables "

    ''' <summary>
    ''' Rellenan la hoja de trabajo Proveedor (Auditor) de [Facturacion]
    ''' </summary>
    ''' <param name="hojaTrabajoFact"></param>
    ''' <remarks></remarks>
    Private Sub WriteCompanyAuditSheet(ByRef hojaTrabajoFact As Microsoft.Office.Interop.Excel.Worksheet)

        ' An empty view deletes the worksheet from the workbook instead of leaving a blank
        ' template, so hojaTrabajoFact must not be used after this early return.
        Dim dvTrabajosRedesAuditoras As DataView = AppGlobals.Declaracion.CreateRowCopyView()
        If dvTrabajosRedesAuditoras.Count <= 0 Then
            hojaTrabajoFact.Delete()
            Return
        End If
        Dim columnas As Integer = 8
        ' Each record takes at most 9 rows: 3 work types, each with a header, a detail and a blank
        ' row. Count * 9 therefore bounds the matrix, and because VB array upper bounds are
        ' inclusive it has one spare row and column that the later Resize never reaches.
        Dim aMatrizHermesSocAudi(dvTrabajosRedesAuditoras.Count * 9, columnas) As Object 'Matriz bidimensional con igual rango que del libro y tipo object
        ' cont holds the last row used; starting at -1 makes the first increment land on row 0.
        Dim cont As Integer = -1
        For Each rowView As DataRowView In dvTrabajosRedesAuditoras
            ' With no declarant name the record is listed under its own audit firm. Otherwise the
            ' linked firm fills the NIF and name columns and the audit firm moves to the
            ' linked-party columns.
            If rowView("RazonSocialDelDeclarante").ToString = "" Then
                ' For each type i the block is a header row with both parties, a detail row with
                ' type, fees and hours, then a blank row left by the trailing increment. Example:
                ' the first record puts headers at rows 0, 3 and 6, details at 1, 4 and 7, and
                ' leaves cont at 8, so the next record starts at 9.
                For i As Integer = 0 To 2
                    cont = cont + 1
                    aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIF) = rowView("NIFSociedadAuditoria").ToString ' NIF Auditora
                    aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocial) = rowView("RazonSocialDelDeclarante").ToString 'Razon Social Auditora
                    aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIFVinculada) = rowView("NIFVinculada").ToString 'NIF Vinculada
                    aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocialVinculada) = rowView("RazonSocialVinculada").ToString 'Razon Social vinculada
                    cont = cont + 1
                    Select Case i
                        Case 0
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SIC" ' tipo trabajo
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSIC").ToString ' Honorarios
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSIC").ToString ' Horas
                            cont = cont + 1
                        Case 1
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SCQ" ' tipo trabajo
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSCQ").ToString ' Honorarios
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSCQ").ToString ' Horas
                            cont = cont + 1
                        Case 2
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SCS" ' tipo trabajo
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSCS").ToString ' Honorarios
                            aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSCS").ToString ' Horas
                            cont = cont + 1
                    End Select

                Next
            Else
                For i As Integer = 0 To 2
                    ' A record with a declarant name but an empty RazonSocialVinculada writes
                    ' nothing and uses no rows, so the filled area can be shorter than Count * 9.
                    If i = 0 And Not rowView("RazonSocialVinculada").ToString = "" Then
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIF) = rowView("NIFVinculada").ToString ' NIF Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocial) = rowView("RazonSocialVinculada").ToString 'Razon Social Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIFVinculada) = rowView("NIFSociedadAuditoria").ToString 'NIF Vinculada
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocialVinculada) = rowView("RazonSocialDelDeclarante").ToString 'Razon Social vinculada
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SIC" ' tipo trabajo
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSIC").ToString ' Honorarios
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSIC").ToString ' Horas
                        cont = cont + 1
                    ElseIf i = 1 And Not rowView("RazonSocialVinculada").ToString = "" Then
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIF) = rowView("NIFVinculada").ToString ' NIF Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocial) = rowView("RazonSocialVinculada").ToString 'Razon Social Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIFVinculada) = rowView("NIFSociedadAuditoria").ToString 'NIF Vinculada
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocialVinculada) = rowView("RazonSocialDelDeclarante").ToString 'Razon Social vinculada
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SCQ" ' tipo trabajo
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSCQ").ToString ' Honorarios
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSCQ").ToString ' Horas
                        cont = cont + 1
                    ElseIf i = 2 And Not rowView("RazonSocialVinculada").ToString = "" Then
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIF) = rowView("NIFVinculada").ToString ' NIF Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocial) = rowView("RazonSocialVinculada").ToString 'Razon Social Auditora
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaNIFVinculada) = rowView("NIFSociedadAuditoria").ToString 'NIF Vinculada
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaRazonSocialVinculada) = rowView("RazonSocialDelDeclarante").ToString 'Razon Social vinculada
                        cont = cont + 1
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaTipoTrabajo) = "SCS" ' tipo trabajo
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHonorarios) = rowView("ImporteHonorariosSCS").ToString ' Honorarios
                        aMatrizHermesSocAudi(cont, _intFactSociedadAuditoriaHoras) = rowView("NumeroHorasSCS").ToString ' Horas
                        cont = cont + 1
                    End If
                Next
            End If
        Next
        ' Control de copiado de hoja del libro plantilla
        hojaTrabajoFact.Range(_cFactSociedadAuditoriaRangoPlantillaX & 19, _cFactSociedadAuditoriaRangoPlantillaY & _intFactSociedadAuditoriaRangoPlantillaY).Copy()
        ' The paste target grows with cont. One full record ends at cont = 8, so rows 22 to
        ' _intFactSociedadAuditoriaRangoPlantillaY + 6 receive the template. The paste must come
        ' before the Value assignment, because xlPasteAll would otherwise overwrite the written
        ' values.
        hojaTrabajoFact.Range(_cFactSociedadAuditoriaRangoPlantillaX & 22, _cFactSociedadAuditoriaRangoPlantillaY & _intFactSociedadAuditoriaRangoPlantillaY + cont - 2).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        ' Volcamos al libro la matriz bidemensional anterior
        hojaTrabajoFact.Range("" & "").Resize(dvTrabajosRedesAuditoras.Count * 9, 8).Value = aMatrizHermesSocAudi 'Range(celda) inicial + resize (N.filas, N.Columnas) + value (matrizbidemensional) 
        ' The view is disposed only after the loop and the Resize, which both read it.
        dvTrabajosRedesAuditoras.Dispose()
        hojaTrabajoFact.Range("").Activate()
        ' Protection is applied last, since pasting or writing values into locked cells fails once
        ' Contents:=True is set.
        hojaTrabajoFact.Protect(_Pass, DrawingObjects:=True, Contents:=True, Scenarios:=True)
    End Sub
    ''' <summary>
    ''' Rellena la hoja de Declaracion[Facturacion]  de la Sociedades de Auditoria [Generales] - Redes Auditora
    ''' </summary>
    ''' <param name="hojaTrabajoFact"></param>
    ''' <remarks></remarks>
    Private Sub WriteAuditedNetworkSheet(ByRef hojaTrabajoFact As Microsoft.Office.Interop.Excel.Worksheet)

        ' The same empty-view rule as the company sheet applies here: no records means the sheet
        ' is deleted.
        Dim dvFacturacionRedesAuditoras As DataView = AppGlobals.Declaracion.GetDataView2()

        If dvFacturacionRedesAuditoras.Count <= 0 Then
            hojaTrabajoFact.Delete()
            Return
        End If

        ' Definimos Variables
        Dim np_interAntes As Decimal = 0
        ' The hours total is held as an Integer while the fees total is a Decimal, so a fractional
        ' hours sum is rounded when assigned.
        Dim np_intDespues As Integer = 0
        Dim columnas As Integer = 8
        ' The matrix is sized from Table.Rows.Count rather than the view's Count, at two rows per
        ' record plus a spare; the Resize below writes only Count * 2 rows of it.
        Dim aMatrizHermesRedAudi(dvFacturacionRedesAuditoras.Table.Rows.Count * 2 + 1, columnas) As Object 'Matriz bidimensional con igual rango que del libro y tipo object
        Dim cont As Integer = -1
        ' The template block starting at row 18 is copied before filling. It is replicated from
        ' row 20 only when there is more than one record, two rows per extra record: for Count = 3
        ' it pastes rows 20 to _intFactRedAuditadaRangoPlantillaY + 4.
        hojaTrabajoFact.Range(_cFactRedAuditadaRangoPlantillaX & 18, _cFactRedAuditadaRangoPlantillaY & _intFactRedAuditadaRangoPlantillaY).Copy() 'Copiamos la plantilla
        If dvFacturacionRedesAuditoras.Count > 1 Then hojaTrabajoFact.Range(_cFactRedAuditadaRangoPlantillaX & 20, _cFactRedAuditadaRangoPlantillaY & _intFactRedAuditadaRangoPlantillaY + ((dvFacturacionRedesAuditoras.Count - 1) * 2)).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        ' Utilizamos bucle para rellenar la matriz 
        For Each rowView As DataRowView In dvFacturacionRedesAuditoras

            ' Fees and hours are summed across SIC, SCQ and SCS by late-bound addition of Object
            ' values, so those columns must hold numbers for the totals to be arithmetic.
            np_interAntes = rowView("ImporteHonorariosSIC") + rowView("ImporteHonorariosSCQ") + rowView("ImporteHonorariosSCS")
            np_intDespues = rowView("NumeroHorasSIC") + rowView("NumeroHorasSCQ") + rowView("NumeroHorasSCS")

            ' Each record writes one data row, and the second increment leaves a blank row after
            ' it: for Count = 3 the data lands at rows 0, 2 and 4.
            cont = cont + 1
            aMatrizHermesRedAudi(cont, _intFactRedAuditadaNIF) = rowView("NIFSociedadAuditoria").ToString ' NIF Vinculada
            aMatrizHermesRedAudi(cont, _intFactRedAuditadaRazonSocial) = rowView("RazonSocialDelDeclarante").ToString ' Razion Social Vinculada
            aMatrizHermesRedAudi(cont, _intFactRedAuditadaHonorarios) = np_interAntes ' Honorarios Vinc.

            aMatrizHermesRedAudi(cont, _intFactRedAuditadaHoras) = np_intDespues ' Horas
            cont = cont + 1

        Next

        ' Volcamos al libro la matriz bidemensional anterior
        hojaTrabajoFact.Range("" & "").Resize(dvFacturacionRedesAuditoras.Count * 2, 8).Value = aMatrizHermesRedAudi 'Range(celda) inicial + resize (N.filas, N.Columnas) + value (matrizbidemensional) 

        ' The view is disposed only once Count has been read for the Resize.
        dvFacturacionRedesAuditoras.Dispose()
        hojaTrabajoFact.Range("").Activate()

        ' Protegemos la hoja
        hojaTrabajoFact.Protect(_Pass, DrawingObjects:=True, Contents:=True, Scenarios:=True)
    End Sub
#End Region

End Class
