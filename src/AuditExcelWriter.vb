' Fills an Excel workbook template through Office interop. ExportWorkbook hides a new Excel
' instance, opens a workbook from the application's startup folder and loads the shared data view
' datosModelo once from AppGlobals.Declaracion.BuildFilteredView. It then walks the sheets in
' workbook order, writing header cells on each and passing each sheet whose name matches a case to
' its own fill routine. Progress goes out through EvtProgreso as each sheet starts. On success
' Excel is shown and handed to the user, and the Finally block always restores the thread culture
' and drops every interop reference.
Imports clibreriaexcel = Microsoft.Office.Interop.Excel
Imports System.Threading
Imports System.Globalization
Imports System.IO

Partial Public Class AuditExcelWriter

#Region "Declaraciones e implementacion de eventos para el comunicado del progreso al formulario que lo implemente"

    ''' <summary>
    ''' Raised once before the sheet loop with step 0, then once per sheet with that sheet's 1-based
    ''' position. The third argument is always 14, whatever the workbook's sheet count, so a handler
    ''' that divides step by total gets values above 1 if the workbook has more than 14 sheets.
    ''' </summary>
    Public Event EvtProgreso As ProgressHandler

#End Region

#Region "Declaraciones"

    ''' <summary>
    ''' Created with New at field initialisation, so Excel starts when this class is constructed,
    ''' not when ExportWorkbook runs. ExportWorkbook sets it to Nothing in its Finally block, so a
    ''' second call on the same instance fails at its first use of _appExcel. Build a new writer for
    ''' each export.
    ''' </summary>
    Private _appExcel As New clibreriaexcel.Application
    ''' <summary>
    ''' Set by ExportWorkbook and cleared in its Finally, together with _hojaExcel, which points at
    ''' one named sheet chosen before the loop. The loop itself passes each sheet to the fill
    ''' routines as an argument instead.
    ''' </summary>
    Private _libroExcel As clibreriaexcel.Workbook
    Private _hojaExcel As clibreriaexcel.Worksheet
    Private _Pass As String = StringDecoder.DecodeString("81968")
    ''' <summary>
    ''' Captured from the thread that constructs the instance and written back to whichever thread
    ''' runs ExportWorkbook's Finally. If the export runs on another thread, that thread ends up
    ''' with the constructing thread's culture.
    ''' </summary>
    Private CurrentCI As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Filled before the sheet loop and set to Nothing in the Finally, so the fill routines can
    ''' read it only while an export is running.
    ''' </summary>
    Private datosModelo As DataView
    Private dtResultados As DataTable
    Private nFila As Integer = 0
    Private contador As Integer = 0
    ''' <summary>
    ''' The bound is taken from contador when this initialiser runs, which is 0, so the array has
    ''' exactly one slot, index 0, holding Nothing. Later changes to contador do not resize it.
    ''' </summary>
    Private ListaPeriodos(contador) As Collection
    Private writer As StreamWriter = Nothing
    Private Const BLANCO As String = "---------------------------------------------------------------------------------------------------------------------------"
    Private Const MAX_NumeroErrores As Integer = 200
    Private numeroErrores As Integer = 0

    'F.E.
    Private _cOficinaespRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Each Char field holds a column letter and its Integer partner a number. In this section the
    ''' range corners are A15 and H24, and the other pairs fall on rows 16, 18, 20, 22 and 24, with
    ''' several fields sharing a row across columns A to H.
    ''' </summary>
    Private _intOficinaespRangoPlantillaX As Integer = 15
    Private _cOficinaespRangoPlantillaY As Char = "H"
    Private _intOficinaespRangoPlantillaY As Integer = 24
    Private _cOficinaespTipoVia As Char = "A"
    Private _intOficinaespTipoVia As Integer = 16
    Private _cOficinaespNombreVia As Char = "B"
    Private _intOficinaespNombreVia As Integer = 16
    Private _cOficinaespNumeracion As Char = "G"
    Private _intOficinaespNumeracion As Integer = 16
    Private _cOficinaespNumCasa As Char = "H"
    Private _intOficinaespNumCasa As Integer = 16
    Private _cOficinaespCalificador As Char = "A"
    Private _intOficinaespCalificador As Integer = 18
    Private _cOficinaespBloque As Char = "B"
    Private _intOficinaespBloque As Integer = 18
    Private _cOficinaespPortal As Char = "C"
    Private _intOficinaespPortal As Integer = 18
    Private _cOficinaespEscalera As Char = "D"
    Private _intOficinaespEscalera As Integer = 18
    Private _cOficinaespPlanta As Char = "E"
    Private _intOficinaespPlanta As Integer = 18
    Private _cOficinaespPuerta As Char = "F"
    Private _intOficinaespPuerta As Integer = 18
    Private _cOficinaespDatosComplementarios As Char = "A"
    Private _intOficinaespDatosComplementarios As Integer = 20
    Private _cOficinaespLocalidad As Char = "F"
    Private _intOficinaespLocalidad As Integer = 20
    Private _cOficinaespProvincia As Char = "A"
    Private _intOficinaespProvincia As Integer = 22
    Private _cOficinaespMunicipio As Char = "D"
    Private _intOficinaespMunicipio As Integer = 22
    Private _cOficinaespCP As Char = "H"
    Private _intOficinaespCP As Integer = 22
    Private _cOficinaespTelefonoFijo As Char = "A"
    Private _intOficinaespTelefonoFijo As Integer = 24
    Private _cOficinaespMovil As Char = "C"
    Private _intOficinaespMovil As Integer = 24


    'F.E.
    Private _cOficinaextRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A15 and H20. The fields sit on rows 16, 18 and 20, and column A is reused on each of
    ''' those rows.
    ''' </summary>
    Private _intOficinaextRangoPlantillaX As Integer = 15
    Private _cOficinaextRangoPlantillaY As Char = "H"
    Private _intOficinaextRangoPlantillaY As Integer = 20
    Private _cOficinaextDomicilio As Char = "A"
    Private _intOficinaextDomicilio As Integer = 16
    Private _cOficinaextDomicilio2 As Char = "E"
    Private _intOficinaextDomicilio2 As Integer = 16
    Private _cOficinaextPoblacion As Char = "A"
    Private _intOficinaextPoblacion As Integer = 18
    Private _cOficinaextProvincia As Char = "D"
    Private _intOficinaextProvincia As Integer = 18
    Private _cOficinaextCP As Char = "H"
    Private _intOficinaextCP As Integer = 18
    Private _cOficinaextTelefonoFijo As Char = "A"
    Private _intOficinaextTelefonoFijo As Integer = 20
    Private _cOficinaextTelefonoMovil As Char = "C"
    Private _intOficinaextTelefonoMovil As Integer = 20
    Private _cOficinaextPais As Char = "E"
    Private _intOficinaextPais As Integer = 20
    Private _cOficinaextTipoDomicilio As Char = "G"
    Private _intOficinaextTipoDomicilio As Integer = 20

    'F.E.P.
    Private _cInscripcionesOtrosPaisesRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A17 and H18. From this section on, each field's integer equals its letter's
    ''' zero-based position, for example A=0, B=1 and E=4, rather than a row number.
    ''' </summary>
    Private _intInscripcionesOtrosPaisesRangoPlantillaX As Integer = 17
    Private _cInscripcionesOtrosPaisesRangoPlantillaY As Char = "H"
    Private _intInscripcionesOtrosPaisesRangoPlantillaY As Integer = 18
    Private _cInscripcionesOtrosPaisesNumeroRegistro As Char = "A"
    Private _intInscripcionesOtrosPaisesNumeroRegistro As Integer = 0
    Private _cInscripcionesOtrosPaisInscipcion As Char = "B"
    Private _intInscripcionesOtrosPaisInscripcion As Integer = 1
    Private _cInscripcionesOtrosPaisesAutoridadComp As Char = "E"
    Private _intInscripcionesOtrosPaisesAutoridadComp As Integer = 4

    'F.E.P.
    Private _cPersonalAuditorRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A18 and H20. Some columns are shared by two fields with the same integer, for
    ''' example C=2 for the name and the service start, and G=6 for the contract type and the link
    ''' start.
    ''' </summary>
    Private _intPersonalAuditorRangoPlantillaX As Integer = 18
    Private _cPersonalAuditorRangoPlantillaY As Char = "H"
    Private _intPersonalAuditorRangoPlantillaY As Integer = 20
    Private _cPersonalAuditorROAC As Char = "A"
    Private _intPersonalAuditorROAC As Integer = 0
    Private _cPersonalAuditorNIF As Char = "B"
    Private _intPersonalAuditorNIF As Integer = 1
    Private _cPersonalAuditorNombreyApellidos As Char = "C"
    Private _intPersonalAuditorNombreyApellidos As Integer = 2
    Private _cPersonalAuditorTipoVinculoContractual As Char = "G"
    Private _intPersonalAuditorTipoVinculoContractual As Integer = 6
    Private _cPersonalAuditorPrestacionServiciosDesde As Char = "C"
    Private _intPersonalAuditorPrestacionServiciosDesde As Integer = 2
    Private _cPersonalAuditorPrestacionServiciosHasta As Char = "D"
    Private _intPersonalAuditorPrestacionServiciosHasta As Integer = 3
    Private _cPersonalAuditorNIFSociedad As Char = "E"
    Private _intPersonalAuditorNIFSociedad As Integer = 4
    Private _cPersonalAuditorVinculoDesde As Char = "G"
    Private _intPersonalAuditorVinculoDesde As Integer = 6
    Private _cPersonalAuditorVinculoHasta As Char = "H"
    Private _intPersonalAuditorVinculoHasta As Integer = 7

    'F.E.P.
    Private _cPersonalNoAuditorRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Same corners as the previous section, A18 and H20, with the same letter-to-position rule,
    ''' for example G=6 for both contract type and hours.
    ''' </summary>
    Private _intPersonalNoAuditorRangoPlantillaX As Integer = 18
    Private _cPersonalNoAuditorRangoPlantillaY As Char = "H"
    Private _intPersonalNoAuditorRangoPlantillaY As Integer = 20
    Private _cPersonalNoAuditorNIF As Char = "A"
    Private _intPersonalNoAuditorNIF As Integer = 0
    Private _cPersonalNoAuditorNombreyApellidos As Char = "C"
    Private _intPersonalNoAuditorNombreyApellidos As Integer = 2
    Private _cPersonalNoAuditorTipoVinculoContractual As Char = "G"
    Private _intPersonalNoAuditorTipoVinculoContractual As Integer = 6
    Private _cPersonalNoAuditorPrestacionServiciosDesde As Char = "C"
    Private _intPersonalNoAuditorPrestacionServiciosDesde As Integer = 2
    Private _cPersonalNoAuditorPrestacionServiciosHasta As Char = "D"
    Private _intPersonalNoAuditorSPrestacionerviciosHasta As Integer = 3
    Private _cPersonalNoAuditorNIFSociedad As Char = "E"
    Private _intPersonalNoAuditorNIFSociedad As Integer = 4
    Private _cPersonalNoAuditorHoras As Char = "G"
    Private _intPersonalNoAuditorHoras As Integer = 6

    'F.E.P.
    Private _cRedSociedadRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A22 and H24. Column A with 0 is assigned both to the NIF and to the address field.
    ''' </summary>
    Private _intRedSociedadRangoPlantillaX As Integer = 22
    Private _cRedSociedadRangoPlantillaY As Char = "H"
    Private _intRedSociedadRangoPlantillaY As Integer = 24
    Private _cRedSociedadNIF As Char = "A"
    Private _intRedSociedadNIF As Integer = 0
    Private _cRedSociedadNombreyApellidos As Char = "B"
    Private _intRedSociedadNombreyApellidos As Integer = 1
    Private _cRedSociedadVinculoContractual As Char = "G"
    Private _intRedSociedadVinculoContractual As Integer = 6
    Private _cRedSociedadDomicilio As Char = "A"
    Private _intRedSociedadDomicilio As Integer = 0

    'F.E.P.
    Private _cCoauditoriasRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A19 and H21. A=0 and B=1 serve a second group of fields as well as the NIF and the
    ''' company name.
    ''' </summary>
    Private _intCoauditoriasRangoPlantillaX As Integer = 19
    Private _cCoauditoriasRangoPlantillaY As Char = "H"
    Private _intCoauditoriasRangoPlantillaY As Integer = 21
    Private _cCoauditoriasNIF As Char = "A"
    Private _intCoauditoriasNIF As Integer = 0
    Private _cCoauditoriasRazonSocial As Char = "C"
    Private _intCoauditoriasRazonSocial As Integer = 2
    Private _cCoauditoriasInformeCuentas As Char = "G"
    Private _intCoauditoriasInformeCuentas As Integer = 6
    Private _cCoauditoriasROAC As Char = "A"
    Private _intCoauditoriasROAC As Integer = 0
    Private _cCoauditoriasNombreyApellidos As Char = "B"
    Private _intCoauditoriasNombreyApellidos As Integer = 1

    'F.E.P
    Private _cFactEntidadAuditadaRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A19 and H21, like the coauditing section. Honorarios, Horas and TipoTrabajo reuse
    ''' positions 0, 1 and 2.
    ''' </summary>
    Private _intFactEntidadAuditadaRangoPlantillaX As Integer = 19
    Private _cFactEntidadAuditadaRangoPlantillaY As Char = "H"
    Private _intFactEntidadAuditadaRangoPlantillaY As Integer = 21
    Private _cFactEntidadAuditadaNIF As Char = "A"
    Private _intFactEntidadAuditadaNIF As Integer = 0
    Private _cFactEntidadAuditadaRazonSocial As Char = "C"
    Private _intFactEntidadAuditadaRazonSocial As Integer = 2
    Private _cFactEntidadAuditadaInformeCuentas As Char = "G"
    Private _intFactEntidadAuditadaInformeCuentas As Integer = 6
    Private _cFactEntidadAuditadaHonorarios As Char = "A"
    Private _intFactEntidadAuditadaHonorarios As Integer = 0
    Private _cFactEntidadAuditadaHoras As Char = "B"
    Private _intFactEntidadAuditadaHoras As Integer = 1
    Private _cFactEntidadAuditadaTipoTrabajo As Char = "C"
    Private _intFactEntidadAuditadaTipoTrabajo As Integer = 2

    'F.E.P.
    Private _cFactSociedadAuditoriaRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A19 and H21. The linked-company fields use E=4 and F=5, and the fee fields restart
    ''' at A=0.
    ''' </summary>
    Private _intFactSociedadAuditoriaRangoPlantillaX As Integer = 19
    Private _cFactSociedadAuditoriaRangoPlantillaY As Char = "H"
    Private _intFactSociedadAuditoriaRangoPlantillaY As Integer = 21
    Private _cFactSociedadAuditoriaNIF As Char = "A"
    Private _intFactSociedadAuditoriaNIF As Integer = 0
    Private _cFactSociedadAuditoriaRazonSocial As Char = "B"
    Private _intFactSociedadAuditoriaRazonSocial As Integer = 1
    Private _cFactSociedadAuditoriaNIFVinculada As Char = "E"
    Private _intFactSociedadAuditoriaNIFVinculada As Integer = 4
    Private _cFactSociedadAuditoriaRazonSocialVinculada As Char = "F"
    Private _intFactSociedadAuditoriaRazonSocialVinculada As Integer = 5
    Private _cFactSociedadAuditoriaHonorarios As Char = "A"
    Private _intFactSociedadAuditoriaHonorarios As Integer = 0
    Private _cFactSociedadAuditoriaHoras As Char = "B"
    Private _intFactSociedadAuditoriaHoras As Integer = 1
    Private _cFactSociedadAuditoriaTipoTrabajo As Char = "C"
    Private _intFactSociedadAuditoriaTipoTrabajo As Integer = 2

    'F.E.P.
    Private _cFactRedAuditadaRangoPlantillaX As Char = "A"
    ''' <summary>
    ''' Corners A18 and H19. The fee and hour fields use the last two columns, G=6 and H=7.
    ''' </summary>
    Private _intFactRedAuditadaRangoPlantillaX As Integer = 18
    Private _cFactRedAuditadaRangoPlantillaY As Char = "H"
    Private _intFactRedAuditadaRangoPlantillaY As Integer = 19
    Private _cFactRedAuditadaNIF As Char = "A"
    Private _intFactRedAuditadaNIF As Integer = 0
    Private _cFactRedAuditadaRazonSocial As Char = "B"
    Private _intFactRedAuditadaRazonSocial As Integer = 1
    Private _cFactRedAuditadaHonorarios As Char = "G"
    Private _intFactRedAuditadaHonorarios As Integer = 6
    Private _cFactRedAuditadaHoras As Char = "H"
    Private _intFactRedAuditadaHoras As Integer = 7
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Takes five year and period pairs and passes them unchanged to WriteSummaryRows only. It sets
    ''' the thread culture, hides Excel and silences it, opens the workbook, loads datosModelo, and
    ''' fills the sheets in tab order. Making Excel visible again happens only after the loop
    ''' completes without an exception.
    ''' </summary>
    Public Sub ExportWorkbook(ByVal ano As Decimal _
                         , ByVal periodo As Long _
                         , ByVal ano_1 As Decimal _
                         , ByVal periodo_1 As Long _
                         , ByVal ano_2 As Decimal _
                         , ByVal periodo_2 As Long _
                         , ByVal ano_3 As Decimal _
                         , ByVal periodo_3 As Long _
                         , ByVal ano_4 As Decimal _
                         , ByVal periodo_4 As Long)


        Try


            ' Switches the current thread to the culture named by the decoded text for the whole
            ' export, so every fill routine formats under it. The Finally block puts back the
            ' culture captured in CurrentCI.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(StringDecoder.DecodeString(""))

            'Abre el libro de Excel
            _appExcel.Visible = False
            ' With ScreenUpdating off, Excel does not repaint after each cell write. With
            ' DisplayAlerts off, no dialog can wait for an answer in the hidden instance.
            _appExcel.ScreenUpdating = False
            _appExcel.DisplayAlerts = False

            ' The path is StartupPath joined to a decoded relative part. Workbooks.Open takes
            ' fifteen COM parameters, and Type.Missing leaves every optional one at Excel's
            ' default.
            _libroExcel = _appExcel.Workbooks.Open( _
                System.Windows.Forms.Application.StartupPath() + StringDecoder.DecodeString(""), _
                Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, _
                Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, _
                Type.Missing, Type.Missing)

            _libroExcel.Sheets(StringDecoder.DecodeString("")).Select()

            ' The CType requires the named sheet to be a worksheet; any other sheet type makes the
            ' cast throw.
            _hojaExcel = CType(_libroExcel.Sheets(StringDecoder.DecodeString("")), clibreriaexcel.Worksheet)

            'Obtiene los datos a procesar
            datosModelo = AppGlobals.Declaracion.BuildFilteredView()

            ' Step 0 announces the start before any sheet has been touched.
            RaiseEvent EvtProgreso(StringDecoder.DecodeString(""), 0, 14)

            Dim numHoja As Integer = 1
            ' The loop variable is typed Worksheet, so every sheet in the workbook must be a
            ' worksheet. A chart sheet would make the implicit conversion throw and end the export
            ' in the Catch.
            For Each hoja As clibreriaexcel.Worksheet In _libroExcel.Sheets
                'Direcionamento a la pestaña según sea aplicable
                hoja.Activate()
                ' The appended number is one less than the step. For the third sheet, for example,
                ' the text ends in 2 and the step is 3.
                RaiseEvent EvtProgreso(StringDecoder.DecodeString("") & (numHoja - 1), numHoja, 14)

                ' Runs for every sheet before the name check, so sheets matching no case still
                ' receive their header cells.
                WriteHeaderCells(hoja)

                'Cambio de pestaña cuando sea identificador de pestaña

                Select Case hoja.Name

                    ' Select Case runs only the first case whose decoded text equals the sheet
                    ' name. If two cases decode to the same text, the later routine never runs.
                    Case StringDecoder.DecodeString("")
                        ' This is the only routine that receives the year and period arguments.
                        ' The other routines work from fields such as datosModelo.
                        WriteSummaryRows(hoja, ano, periodo, ano_1, periodo_1, ano_2, periodo_2, ano_3, periodo_3, ano_4, periodo_4)

                    Case StringDecoder.DecodeString("")
                        FillSpanishOfficeSheet(hoja)

                    Case StringDecoder.DecodeString("")
                        FillExternalOfficeSheet(hoja)

                    Case StringDecoder.DecodeString("")
                        FillForeignRegistrationsSheet(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteAuditorPersonnel(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteNonAuditorPersonnel(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteNetworkCompanies(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteDetailRows(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteDeclarationSheet(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteFactEntitySheet(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteCompanyAuditSheet(hoja)

                    Case StringDecoder.DecodeString("")
                        WriteAuditedNetworkSheet(hoja)

                End Select

                numHoja += 1
            Next

            ' Reselects a named sheet so that it is the active tab when the user first sees the
            ' workbook.
            _libroExcel.Sheets(StringDecoder.DecodeString("")).Select()


            ' Reached only when every sheet was filled without an exception. Setting UserControl
            ' to True hands Excel's lifetime to the user, so the instance stays open after the
            ' references are dropped in the Finally.
            _appExcel.DisplayAlerts = True
            _appExcel.Visible = True
            _appExcel.ScreenUpdating = True
            _appExcel.UserControl = True

        Catch ex As Exception
            ' Only the message is carried over, so callers receive a plain Exception without the
            ' original type or stack trace.
            Throw New Exception(ex.Message)

        Finally
            ' Runs on both success and failure, so the culture switch never outlives the call.
            Thread.CurrentThread.CurrentCulture = CurrentCI

            ' These lines only drop references and do not call Close or Quit, so on success the
            ' workbook stays open in the visible Excel that the user now controls.
            datosModelo = Nothing
            _hojaExcel = Nothing
            _libroExcel = Nothing
            _appExcel = Nothing


        End Try


    End Sub

#End Region

End Class
