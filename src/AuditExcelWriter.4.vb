Imports Microsoft.Office.Interop

Partial Public Class AuditExcelWriter
#Region "Parte Personal"
    'Hoja Personal Auditor
#Region "Variables Globales Personal Auditor"
#End Region
    ''' <summary>
    ''' Writes one three-row block per auditor. The first row holds ROAC, NIF, name and contract
    ''' type, the second holds the service dates and company NIF, and the third is left blank, so 3
    ''' auditors fill 9 rows.
    ''' </summary>
    Private Sub WriteAuditorPersonnel(ByRef aHojaNew As Excel.Worksheet)
        Dim P_Personal_Auditor As DataView = AppGlobals.Declaracion.CreateCopiedView()
        ' On an empty view the sheet is deleted and the method returns before protection, so
        ' aHojaNew then refers to a deleted sheet and must not be used again.
        If Not P_Personal_Auditor.Count _
               > 0 Then
            aHojaNew.Delete()
            Exit Sub
        End If
        Dim iRowPA As Integer = -1
        ' VB array bounds are inclusive, so this has one spare row and column beyond Count*3 by 8.
        ' The size comes from the table's row count, not the view's, so a filtered view gives a
        ' larger array. Excel takes only the top-left part that fits the resized target.
        Dim Matriz_Personal_Auditor(P_Personal_Auditor.Table.Rows.Count * 3, 8) As Object
        ' The copied template stays on the clipboard for the PasteSpecial below, so nothing may
        ' use the clipboard between these two calls.
        aHojaNew.Range(CStr(_cPersonalAuditorRangoPlantillaX) & _
                       CStr(_intPersonalAuditorRangoPlantillaX), _
                       CStr(_cPersonalAuditorRangoPlantillaY) & _
                       CStr(_intPersonalAuditorRangoPlantillaY)).Copy()
        ' With one record the template already on the sheet is enough. Otherwise the paste covers
        ' the rows just below it, up to Y+(Count-1)*3, and Excel repeats the copied block to fill
        ' that area. With 4 records that is rows Y+1 to Y+9, three more copies of a three-row
        ' template.
        If P_Personal_Auditor.Count > 1 Then aHojaNew.Range(CStr(_cPersonalAuditorRangoPlantillaX) & _
                       CStr(_intPersonalAuditorRangoPlantillaY + 1), _
                       CStr(_cPersonalAuditorRangoPlantillaY) & _
                       CStr(_intPersonalAuditorRangoPlantillaY + (P_Personal_Auditor.Count - 1) * 3)). _
            PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        For Each dreP_Personal_Auditor As DataRowView In P_Personal_Auditor
            ' The counter starts at -1 so that this first increment yields row 0 of the zero-based
            ' array.
            iRowPA = iRowPA + 1
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorROAC) = dreP_Personal_Auditor(Constantes.Xml.Personal.RoacAuditor).ToString
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorNIF) = dreP_Personal_Auditor(Constantes.Xml.Personal.NifAuditor).ToString
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorNombreyApellidos) = dreP_Personal_Auditor(Constantes.Xml.Personal.NombreApellidosPersona).ToString
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorTipoVinculoContractual) = dreP_Personal_Auditor(Constantes.Xml.Personal.TipoVinculoContractual).ToString
            iRowPA = iRowPA + 1
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorPrestacionServiciosDesde) = dreP_Personal_Auditor(Constantes.Xml.Personal.PrestacionServiciosDesde).ToString
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorPrestacionServiciosHasta) = dreP_Personal_Auditor(Constantes.Xml.Personal.PrestacionServiciosHasta).ToString
            Matriz_Personal_Auditor(iRowPA, _intPersonalAuditorNIFSociedad) = dreP_Personal_Auditor(Constantes.Xml.PersonalGrupo.NIFSociedad).ToString
            ' This third increment skips the blank spacer row, so the next record starts three
            ' rows lower.
            iRowPA = iRowPA + 1
        Next
        ' One bulk assignment avoids a COM call per cell. The column index constants must lie in 0
        ' to 7 to fall inside the 8-column target.
        aHojaNew.Range(CStr(_cPersonalAuditorRangoPlantillaX) & _
                       CStr(_intPersonalAuditorRangoPlantillaX)). _
            Resize(P_Personal_Auditor.Count * 3, 8).Value = Matriz_Personal_Auditor
        aHojaNew.Range(Constantes.ConstantesExcel.RangoDeActvacion).Activate()
        ' The three True flags protect drawing objects, contents and scenarios along with the
        ' password.
        aHojaNew.Protect(_Pass, True, True, True)
    End Sub
#End Region
#Region "Variables Globales Personal No Auditor"
#End Region
    ''' <summary>
    ''' Same three-row layout as the auditor sheet, but it reads a sorted view and sizes the array
    ''' by the view's count. The second row also carries the estimated hours.
    ''' </summary>
    Private Sub WriteNonAuditorPersonnel(ByRef aHojaNew As Excel.Worksheet)
        Dim dvPersonalNoAuditor As DataView = AppGlobals.Declaracion.CreateCopiedSortedView()
        If Not dvPersonalNoAuditor.Count > 0 Then
            aHojaNew.Delete()
            Exit Sub
        End If
        Dim iRowPENA As Integer = -1
        Dim Matriz_Personal_No_Auditor(dvPersonalNoAuditor.Count * 3, 8) As Object
        aHojaNew.Range(CStr(_cPersonalNoAuditorRangoPlantillaX) & _
                       CStr(_intPersonalNoAuditorRangoPlantillaX), _
                       CStr(_cPersonalNoAuditorRangoPlantillaY) & _
                       CStr(_intPersonalNoAuditorRangoPlantillaY)).Copy()
        ' The paste area is only reached with two or more records, which makes room for Count-1
        ' extra copies of the template.
        If dvPersonalNoAuditor.Count > 1 Then aHojaNew.Range(CStr(_cPersonalNoAuditorRangoPlantillaX) & _
                       CStr(_intPersonalNoAuditorRangoPlantillaY + 1), _
                       CStr(_cPersonalNoAuditorRangoPlantillaY) & _
                       CStr(_intPersonalNoAuditorRangoPlantillaY + (dvPersonalNoAuditor.Count - 1) * 3)). _
            PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        For Each dreP_Personal_No_Auditor As DataRowView In dvPersonalNoAuditor
            iRowPENA = iRowPENA + 1
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorNIF) = dreP_Personal_No_Auditor(Constantes.Xml.Personal.NifOtroPersonal).ToString
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorNombreyApellidos) = dreP_Personal_No_Auditor(Constantes.Xml.Personal.NombreApellidosPersona).ToString
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorTipoVinculoContractual) = dreP_Personal_No_Auditor(Constantes.Xml.Personal.TipoVinculoContractual).ToString
            iRowPENA = iRowPENA + 1
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorPrestacionServiciosDesde) = dreP_Personal_No_Auditor(Constantes.Xml.Personal.PrestacionServiciosDesde).ToString
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorSPrestacionerviciosHasta) = dreP_Personal_No_Auditor(Constantes.Xml.Personal.PrestacionServiciosHasta).ToString
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorNIFSociedad) = dreP_Personal_No_Auditor(Constantes.Xml.PersonalGrupo.NIFSociedad).ToString
            ' The hours and their type are joined with a space into one cell; when both are empty
            ' the cell holds a single space.
            Matriz_Personal_No_Auditor(iRowPENA, _intPersonalNoAuditorHoras) = dreP_Personal_No_Auditor(Constantes.Xml.Personal_NoAuditor.HorasEstimadasActuacion).ToString & " " & _
                                                                               dreP_Personal_No_Auditor(Constantes.Xml.Personal_NoAuditor.TipoHorasEstimadasActuacion).ToString
            iRowPENA = iRowPENA + 1
        Next
        aHojaNew.Range(CStr(_cPersonalNoAuditorRangoPlantillaX) & _
                       CStr(_intPersonalNoAuditorRangoPlantillaX)). _
            Resize(dvPersonalNoAuditor.Count * 3, 8).Value = Matriz_Personal_No_Auditor
        aHojaNew.Range(Constantes.ConstantesExcel.RangoDeActvacion).Activate()
        aHojaNew.Protect(_Pass, True, True, True)
    End Sub
#Region "Variables Globales Red Sociedad"
#End Region
    ''' <summary>
    ''' Writes a heading cell chosen by the first model row's network flag, then optionally a
    ''' breakdown of companies. A value of 0 writes the explanation text and no breakdown. A value
    ''' of 1 writes the name, Parentesis1, the send date, a semicolon and the long-form
    ''' determination date. A value of 2 writes the name only. Any other value writes nothing and
    ''' skips the breakdown, yet the sheet is still protected.
    ''' </summary>
    Private Sub WriteNetworkCompanies(ByRef aHojaNew As Excel.Worksheet)
        Dim escribirDesglose As Boolean = False
        ' Needs datosModelo to have at least one row; the item is compared against integer cases.
        Select Case datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.TieneUnaRedPool)
            Case 0
                aHojaNew.Range(Constantes.ConstantesExcel.SociedadRedPunto).Value = datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.ExplicacionNoTieneUnaRedPool).ToString
            Case 1
                Dim dd As String = datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.FechaEnvio).ToString
                Dim ff As String = datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.FechaDeterminacionSociedadRedPool).ToString
                ' CDate raises an error if the stored text is not a valid date. The format gives
                ' full weekday, day, full month name and four-digit year in the current culture.
                ff = Format(CDate(ff), "dddd d MMMM yyyy")
                aHojaNew.Range(Constantes.ConstantesExcel.SociedadRedPunto).Value = datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.DenominacionlaRedPool).ToString _
                                                                                    & Constantes.TextoFijas.Parentesis1 & dd & ";" & ff
                escribirDesglose = True
            Case 2
                aHojaNew.Range(Constantes.ConstantesExcel.SociedadRedPunto).Value = datosModelo.Table.Rows(0).Item(Constantes.Xml.SociedadRed.DenominacionlaRedPool).ToString
                escribirDesglose = True
        End Select
        If escribirDesglose Then
            Dim DV_Red_Sociedad As DataView = AppGlobals.Declaracion.CreateFilteredView()
            ' An empty breakdown leaves the template rows as they are; the sheet is not deleted
            ' here.
            If DV_Red_Sociedad.Count > 0 Then
                Dim iRowRS As Integer = -1
                Dim Matriz_Red_Sociedad(DV_Red_Sociedad.Count * 3, 8) As Object
                aHojaNew.Range(CStr(_cRedSociedadRangoPlantillaX) & _
                               CStr(_intRedSociedadRangoPlantillaX), _
                               CStr(_cRedSociedadRangoPlantillaY) & _
                               CStr(_intRedSociedadRangoPlantillaY)).Copy()
                If DV_Red_Sociedad.Count > 1 Then aHojaNew.Range(CStr(_cRedSociedadRangoPlantillaX) & _
                               CStr(_intRedSociedadRangoPlantillaY + 1), _
                               CStr(_cRedSociedadRangoPlantillaY) & _
                               CStr(_intRedSociedadRangoPlantillaY + (DV_Red_Sociedad.Count - 1) * 3)). _
                    PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                For Each dreRed_Sociedad As DataRowView In DV_Red_Sociedad
                    iRowRS = iRowRS + 1
                    Matriz_Red_Sociedad(iRowRS, _intRedSociedadNIF) = dreRed_Sociedad(Constantes.Xml.SociedadRed.Desglose_NifSociedades).ToString
                    Matriz_Red_Sociedad(iRowRS, _intRedSociedadNombreyApellidos) = dreRed_Sociedad(Constantes.Xml.SociedadRed.Desglose_NombreSociedades).ToString
                    Matriz_Red_Sociedad(iRowRS, _intRedSociedadVinculoContractual) = dreRed_Sociedad(Constantes.Xml.SociedadRed.Desglose_VinculoSociedades).ToString
                    ' The second row of each company holds only the address, and the next
                    ' increment leaves the third row blank.
                    iRowRS = iRowRS + 1
                    Matriz_Red_Sociedad(iRowRS, _intRedSociedadDomicilio) = dreRed_Sociedad(Constantes.Xml.SociedadRed.Desglose_DomicilioSociedades).ToString
                    iRowRS = iRowRS + 1
                Next
                aHojaNew.Range(CStr(_cRedSociedadRangoPlantillaX) & _
                               CStr(_intRedSociedadRangoPlantillaX)).Resize(DV_Red_Sociedad.Count * 3, 8).Value = Matriz_Red_Sociedad
            End If
        End If
        aHojaNew.Range(Constantes.ConstantesExcel.RangoDeActvacion).Activate()
        aHojaNew.Protect(_Pass, True, True, True)
    End Sub
#Region "Red Internacional"
    ''' <summary>
    ''' Writes one four-row block per record across 14 columns. Each of the first three rows repeats
    ''' the client number and name, followed by its own fields; the fourth row is blank. 2 records
    ''' therefore fill 8 rows.
    ''' </summary>
    Private Sub WriteDetailRows(ByRef aHojaNew As Excel.Worksheet)
        Dim dvRedInt As DataView = AppGlobals.Declaracion.CreateGroupedView()
        If Not dvRedInt.Count > 0 Then
            aHojaNew.Delete()
            Exit Sub
        End If
        Dim Matriz_RI(dvRedInt.Count * 4, 14) As Object
        aHojaNew.Range(Constantes.ConstantesExcel.RedInternacionalNumeroNombre, Constantes.ConstantesExcel.RedInternacionalTipoPerdida).Copy()
        ' Unlike the other sheets, this paste runs even for a single record, with the destination
        ' ending at row 22. Each extra record adds 4 rows, so 3 records end at row 30.
        aHojaNew.Range(Constantes.ConstantesExcel.Letras.NumeroDelClienteRInternacional & CStr(Constantes.ExcelRangos.UnFilaMas), Constantes.ConstantesExcel.Letras.TipoPerdidaRInternacional & CStr(22 + (dvRedInt.Count - 1) * 4)).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        Dim iRowRI As Integer = -1
        For Each dreRI As DataRowView In dvRedInt
            iRowRI = iRowRI + 1
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Numero) = dreRI(Constantes.Xml.RedInternacional.NumeroDelCliente).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Nombre) = dreRI(Constantes.Xml.RedInternacional.Nombre).ToString
            Dim tipoPerdida As String = dreRI(Constantes.Xml.RedInternacional.TipoPerdida).ToString
            ' Codes 100 to 199 become the first prefix plus code minus 99, so 105 shows 6, then
            ' Parentesis2. Codes 200 to 299 use the second prefix and subtract 199, so 203 shows
            ' 4. Any other code leaves the cell empty. CDbl raises an error on empty or
            ' non-numeric text.
            If CDbl(tipoPerdida) >= 100 And CDbl(tipoPerdida) <= 199 Then
                Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.TipoPerdida) = Constantes.TextoFijas.RedInternacionalTipoPerdidaNumerosDe100a199 & CStr(CDbl(tipoPerdida) - 99) & Constantes.TextoFijas.Parentesis2
            End If
            If CDbl(tipoPerdida) >= 200 And CDbl(tipoPerdida) <= 299 Then
                Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.TipoPerdida) = Constantes.TextoFijas.RedInternacionalTipoPerdidaNumerosDe200a299 & CStr(CDbl(tipoPerdida) - 199) & Constantes.TextoFijas.Parentesis2
            End If
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Domicilio) = dreRI(Constantes.Xml.RedInternacional.DomicilioSocial).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Numero_RI) = dreRI(Constantes.Xml.RedInternacional.NumeroDelClienteRInternacional).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Nombre_RI) = dreRI(Constantes.Xml.RedInternacional.NombreRI).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Domicilio_RI) = dreRI(Constantes.Xml.RedInternacional.DomicilioSocialRI).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Vinculo) = dreRI(Constantes.Xml.RedInternacional.TipoDeVinculo).ToString
            iRowRI = iRowRI + 1
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Numero2) = dreRI(Constantes.Xml.RedInternacional.NumeroDelCliente).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Nombre2) = dreRI(Constantes.Xml.RedInternacional.Nombre).ToString
            ' IIf converts the field to Boolean before choosing the yes or no text, so a null
            ' field fails here.
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.SistemaControl) = IIf(dreRI(Constantes.Xml.RedInternacional.SistemaControlIdonea), Constantes.TextoFijas.DatosSi, Constantes.TextoFijas.DatosNo)
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Vinculo2) = dreRI(Constantes.Xml.RedInternacional.DescripcionVinculoProcedimientosAplicados).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Identificacion) = dreRI(Constantes.Xml.RedInternacional.DescripcionMedioUtilizadoIndentificacionRInternacional).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.RInternacional) = dreRI(Constantes.Xml.RedInternacional.DescripcionMedioUtilizadoPorRInternactional).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.SocializacionDeRespuestas) = IIf(dreRI(Constantes.Xml.RedInternacional.SocializacionRespuesta), Constantes.TextoFijas.DatosSi, Constantes.TextoFijas.DatosNo)
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Globablmente) = dreRI(Constantes.Xml.RedInternacional.ValoracionGlobal).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Resumen) = dreRI(Constantes.Xml.RedInternacional.Resumen).ToString
            iRowRI = iRowRI + 1
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Numero3) = dreRI(Constantes.Xml.RedInternacional.NumeroDelCliente).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Nombre3) = dreRI(Constantes.Xml.RedInternacional.Nombre).ToString
            ' This third row holds the proforma audit flag as yes or no text, the two engagement
            ' listings and their presentation date.
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.ListadoEncargos) = IIf(dreRI(Constantes.Xml.RedInternacional.GeneradoAuditoriaProforma), Constantes.TextoFijas.DatosSi, Constantes.TextoFijas.DatosNo)
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.CompXSoc) = dreRI(Constantes.Xml.RedInternacional.ListadoEncargosRI).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.CompXPers) = dreRI(Constantes.Xml.RedInternacional.ListadoComposicionEncargosIR).ToString
            Matriz_RI(iRowRI, Constantes.Xml.RedInternacional.IndiceXyL.Presentacion) = dreRI(Constantes.Xml.RedInternacional.FechaPresentacionListadoEncargos).ToString
            ' The fourth increment leaves the blank spacer row that completes the four-row block.
            iRowRI = iRowRI + 1
        Next
        ' The target starts at the client-number cell and spans Count*4 rows by 14 columns. The
        ' IndiceXyL constants must lie in 0 to 13.
        aHojaNew.Range(Constantes.ConstantesExcel.RedInternacionalNumeroDelCliente).Resize(dvRedInt.Count * 4, 14).Value = Matriz_RI
        aHojaNew.Range(Constantes.ConstantesExcel.RangoDeActvacion).Activate()
        aHojaNew.Protect(_Pass, True, True, True)
    End Sub
#End Region
End Class
