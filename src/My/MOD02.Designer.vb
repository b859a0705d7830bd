'------------------------------------------------------------------------------
' Código generado a partir de MOD02.resx: recursos de cadena fuertemente tipados.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MOD02

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("App.Controls.MOD02", GetType(MOD02).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AcercaDeToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("AcercaDeToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property AnteriorToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("AnteriorToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property Apartado_123456() As String
            Get
                Return ResourceManager.GetString("Apartado_123456")
            End Get
        End Property

        Friend ReadOnly Property AyudaToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("AyudaToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property BarraDeHerramientasToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("BarraDeHerramientasToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property C_digo_ROAC_00000_INFORME_ANUAL() As String
            Get
                Return ResourceManager.GetString("C_digo_ROAC_00000_INFORME_ANUAL")
            End Get
        End Property

        Friend ReadOnly Property Cargando_Modelo() As String
            Get
                Return ResourceManager.GetString("Cargando_Modelo")
            End Get
        End Property

        Friend ReadOnly Property CerrarToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("CerrarToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property ConsultaToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ConsultaToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property CuentasAnuales() As String
            Get
                Return ResourceManager.GetString("CuentasAnuales")
            End Get
        End Property

        Friend ReadOnly Property Datos_Identificaci_n() As String
            Get
                Return ResourceManager.GetString("Datos_Identificaci_n")
            End Get
        End Property

        Friend ReadOnly Property Declaraci_n_DECLARACION_PUBLICA() As String
            Get
                Return ResourceManager.GetString("Declaraci_n_DECLARACION_PUBLICA")
            End Get
        End Property

        Friend ReadOnly Property DocumentacionAyuda() As String
            Get
                Return ResourceManager.GetString("DocumentacionAyuda")
            End Get
        End Property

        Friend ReadOnly Property Ediciones_Manual() As String
            Get
                Return ResourceManager.GetString("Ediciones_Manual")
            End Get
        End Property

        Friend ReadOnly Property EstadoToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("EstadoToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property FileMenu() As String
            Get
                Return ResourceManager.GetString("FileMenu")
            End Get
        End Property

        Friend ReadOnly Property FormularioPrincipalAnterior() As String
            Get
                Return ResourceManager.GetString("FormularioPrincipalAnterior")
            End Get
        End Property

        Friend ReadOnly Property GuardarComoOtraPlantilla() As String
            Get
                Return ResourceManager.GetString("GuardarComoOtraPlantilla")
            End Get
        End Property

        Friend ReadOnly Property GuardarComoOtroModeloToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("GuardarComoOtroModeloToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property GuardarToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("GuardarToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property HelpToolStripButton() As String
            Get
                Return ResourceManager.GetString("HelpToolStripButton")
            End Get
        End Property

        Friend ReadOnly Property Imprimir() As String
            Get
                Return ResourceManager.GetString("Imprimir")
            End Get
        End Property

        Friend ReadOnly Property Informe_sobre_Facturacion_en_Red() As String
            Get
                Return ResourceManager.GetString("Informe_sobre_Facturacion_en_Red")
            End Get
        End Property

        Friend ReadOnly Property Informes_sobre_actividades() As String
            Get
                Return ResourceManager.GetString("Informes_sobre_actividades")
            End Get
        End Property

        Friend ReadOnly Property Inscripci_n_que_implica() As String
            Get
                Return ResourceManager.GetString("Inscripci_n_que_implica")
            End Get
        End Property

        Friend ReadOnly Property IrAToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("IrAToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property Label1() As String
            Get
                Return ResourceManager.GetString("Label1")
            End Get
        End Property

        Friend ReadOnly Property ManualDeImportaciónDesdeEXCEL() As String
            Get
                Return ResourceManager.GetString("ManualDeImportaciónDesdeEXCEL")
            End Get
        End Property

        Friend ReadOnly Property ManualDeImportaciónDesdeEXCELToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ManualDeImportaciónDesdeEXCELToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property ManualDeLaAplicación() As String
            Get
                Return ResourceManager.GetString("ManualDeLaAplicación")
            End Get
        End Property

        Friend ReadOnly Property ManualDeLaAplicaciónToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ManualDeLaAplicaciónToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property MenuStrip() As String
            Get
                Return ResourceManager.GetString("MenuStrip")
            End Get
        End Property

        Friend ReadOnly Property MenuStrip1() As String
            Get
                Return ResourceManager.GetString("MenuStrip1")
            End Get
        End Property

        Friend ReadOnly Property NOMBRE_CAJA_DE_AHORROS() As String
            Get
                Return ResourceManager.GetString("NOMBRE_CAJA_DE_AHORROS")
            End Get
        End Property

        Friend ReadOnly Property Oficinas() As String
            Get
                Return ResourceManager.GetString("Oficinas")
            End Get
        End Property

        Friend ReadOnly Property Oficinas_en_Internet() As String
            Get
                Return ResourceManager.GetString("Oficinas_en_Internet")
            End Get
        End Property

        Friend ReadOnly Property Panel1() As String
            Get
                Return ResourceManager.GetString("Panel1")
            End Get
        End Property

        Friend ReadOnly Property Participaci_n_en_corporaciones() As String
            Get
                Return ResourceManager.GetString("Participaci_n_en_corporaciones")
            End Get
        End Property

        Friend ReadOnly Property Personal_Auditor() As String
            Get
                Return ResourceManager.GetString("Personal_Auditor")
            End Get
        End Property

        Friend ReadOnly Property Personal_no_Auditor() As String
            Get
                Return ResourceManager.GetString("Personal_no_Auditor")
            End Get
        End Property

        Friend ReadOnly Property PictureBox1() As String
            Get
                Return ResourceManager.GetString("PictureBox1")
            End Get
        End Property

        Friend ReadOnly Property PresentacionToolStripMenuItem2() As String
            Get
                Return ResourceManager.GetString("PresentacionToolStripMenuItem2")
            End Get
        End Property

        Friend ReadOnly Property PreviewImprimir() As String
            Get
                Return ResourceManager.GetString("PreviewImprimir")
            End Get
        End Property

        Friend ReadOnly Property PrintPreviewToolStripButton() As String
            Get
                Return ResourceManager.GetString("PrintPreviewToolStripButton")
            End Get
        End Property

        Friend ReadOnly Property PrintToolStripButton() As String
            Get
                Return ResourceManager.GetString("PrintToolStripButton")
            End Get
        End Property

        Friend ReadOnly Property ProgressBar1() As String
            Get
                Return ResourceManager.GetString("ProgressBar1")
            End Get
        End Property

        Friend ReadOnly Property Red() As String
            Get
                Return ResourceManager.GetString("Red")
            End Get
        End Property

        Friend ReadOnly Property ResolucionModelos() As String
            Get
                Return ResourceManager.GetString("ResolucionModelos")
            End Get
        End Property

        Friend ReadOnly Property ResolucionToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ResolucionToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property ResoluciónModelos02Y03ToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ResoluciónModelos02Y03ToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property SalirToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("SalirToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property SaveToolStripButton() As String
            Get
                Return ResourceManager.GetString("SaveToolStripButton")
            End Get
        End Property

        Friend ReadOnly Property SiguienteToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("SiguienteToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property SplitContainer1() As String
            Get
                Return ResourceManager.GetString("SplitContainer1")
            End Get
        End Property

        Friend ReadOnly Property ToolBarToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("ToolBarToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property ToolStrip() As String
            Get
                Return ResourceManager.GetString("ToolStrip")
            End Get
        End Property

        Friend ReadOnly Property ToolStrip1() As String
            Get
                Return ResourceManager.GetString("ToolStrip1")
            End Get
        End Property

        Friend ReadOnly Property ToolStripButton1() As String
            Get
                Return ResourceManager.GetString("ToolStripButton1")
            End Get
        End Property

        Friend ReadOnly Property ToolStripButton1_() As String
            Get
                Return ResourceManager.GetString("ToolStripButton1_")
            End Get
        End Property

        Friend ReadOnly Property ToolStripMenuItem1() As String
            Get
                Return ResourceManager.GetString("ToolStripMenuItem1")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator1() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator1")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator10() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator10")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator11() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator11")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator12() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator12")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator2() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator2")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator3() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator3")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator4() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator4")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator5() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator5")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator6() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator6")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator7() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator7")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator8() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator8")
            End Get
        End Property

        Friend ReadOnly Property ToolStripSeparator9() As String
            Get
                Return ResourceManager.GetString("ToolStripSeparator9")
            End Get
        End Property

        Friend ReadOnly Property Transparencia() As String
            Get
                Return ResourceManager.GetString("Transparencia")
            End Get
        End Property

        Friend ReadOnly Property TreeView1() As String
            Get
                Return ResourceManager.GetString("TreeView1")
            End Get
        End Property

        Friend ReadOnly Property UsrCorporaciones1() As String
            Get
                Return ResourceManager.GetString("UsrCorporaciones1")
            End Get
        End Property

        Friend ReadOnly Property UsrDatos1() As String
            Get
                Return ResourceManager.GetString("UsrDatos1")
            End Get
        End Property

        Friend ReadOnly Property UsrFacturacionRed1() As String
            Get
                Return ResourceManager.GetString("UsrFacturacionRed1")
            End Get
        End Property

        Friend ReadOnly Property UsrInformes1() As String
            Get
                Return ResourceManager.GetString("UsrInformes1")
            End Get
        End Property

        Friend ReadOnly Property UsrInformesFacturacion1() As String
            Get
                Return ResourceManager.GetString("UsrInformesFacturacion1")
            End Get
        End Property

        Friend ReadOnly Property UsrInscripcion1() As String
            Get
                Return ResourceManager.GetString("UsrInscripcion1")
            End Get
        End Property

        Friend ReadOnly Property UsrOficinas1() As String
            Get
                Return ResourceManager.GetString("UsrOficinas1")
            End Get
        End Property

        Friend ReadOnly Property UsrOficinasE1() As String
            Get
                Return ResourceManager.GetString("UsrOficinasE1")
            End Get
        End Property

        Friend ReadOnly Property UsrPersonalAuditor1() As String
            Get
                Return ResourceManager.GetString("UsrPersonalAuditor1")
            End Get
        End Property

        Friend ReadOnly Property UsrPersonalNoAuditor1() As String
            Get
                Return ResourceManager.GetString("UsrPersonalNoAuditor1")
            End Get
        End Property

        Friend ReadOnly Property UsrPrincipal1() As String
            Get
                Return ResourceManager.GetString("UsrPrincipal1")
            End Get
        End Property

        Friend ReadOnly Property UsrRed1() As String
            Get
                Return ResourceManager.GetString("UsrRed1")
            End Get
        End Property

        Friend ReadOnly Property UsrTransparencia1() As String
            Get
                Return ResourceManager.GetString("UsrTransparencia1")
            End Get
        End Property

        Friend ReadOnly Property ViewMenu() As String
            Get
                Return ResourceManager.GetString("ViewMenu")
            End Get
        End Property

        Friend ReadOnly Property XMLToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("XMLToolStripMenuItem")
            End Get
        End Property

        Friend ReadOnly Property application_form() As String
            Get
                Return ResourceManager.GetString("application_form")
            End Get
        End Property

        Friend ReadOnly Property btnAnterior() As String
            Get
                Return ResourceManager.GetString("btnAnterior")
            End Get
        End Property

        Friend ReadOnly Property btnAnterior_Header1() As String
            Get
                Return ResourceManager.GetString("btnAnterior_Header1")
            End Get
        End Property

        Friend ReadOnly Property btnSiguiente() As String
            Get
                Return ResourceManager.GetString("btnSiguiente")
            End Get
        End Property

        Friend ReadOnly Property btnSiguiente_Header2() As String
            Get
                Return ResourceManager.GetString("btnSiguiente_Header2")
            End Get
        End Property

        Friend ReadOnly Property folder() As String
            Get
                Return ResourceManager.GetString("folder")
            End Get
        End Property

        Friend ReadOnly Property fuente() As String
            Get
                Return ResourceManager.GetString("fuente")
            End Get
        End Property

        Friend ReadOnly Property lblDeclaracion() As String
            Get
                Return ResourceManager.GetString("lblDeclaracion")
            End Get
        End Property

        Friend ReadOnly Property lblNombre() As String
            Get
                Return ResourceManager.GetString("lblNombre")
            End Get
        End Property

        Friend ReadOnly Property lblRoac() As String
            Get
                Return ResourceManager.GetString("lblRoac")
            End Get
        End Property

        Friend ReadOnly Property lblituloPanelCarga() As String
            Get
                Return ResourceManager.GetString("lblituloPanelCarga")
            End Get
        End Property

        Friend ReadOnly Property lblituloSubPanelCarga() As String
            Get
                Return ResourceManager.GetString("lblituloSubPanelCarga")
            End Get
        End Property

        Friend ReadOnly Property lnkDirectorio() As String
            Get
                Return ResourceManager.GetString("lnkDirectorio")
            End Get
        End Property

        Friend ReadOnly Property menuArchivo() As String
            Get
                Return ResourceManager.GetString("menuArchivo")
            End Get
        End Property

        Friend ReadOnly Property menuBarraDeEstado() As String
            Get
                Return ResourceManager.GetString("menuBarraDeEstado")
            End Get
        End Property

        Friend ReadOnly Property menuBarraDeHerramientas() As String
            Get
                Return ResourceManager.GetString("menuBarraDeHerramientas")
            End Get
        End Property

        Friend ReadOnly Property menuCerrar() As String
            Get
                Return ResourceManager.GetString("menuCerrar")
            End Get
        End Property

        Friend ReadOnly Property menuEstado() As String
            Get
                Return ResourceManager.GetString("menuEstado")
            End Get
        End Property

        Friend ReadOnly Property menuExportaXml() As String
            Get
                Return ResourceManager.GetString("menuExportaXml")
            End Get
        End Property

        Friend ReadOnly Property menuGuardar() As String
            Get
                Return ResourceManager.GetString("menuGuardar")
            End Get
        End Property

        Friend ReadOnly Property menuImportarExcel() As String
            Get
                Return ResourceManager.GetString("menuImportarExcel")
            End Get
        End Property

        Friend ReadOnly Property menuPresentacion() As String
            Get
                Return ResourceManager.GetString("menuPresentacion")
            End Get
        End Property

        Friend ReadOnly Property menuSalir() As String
            Get
                Return ResourceManager.GetString("menuSalir")
            End Get
        End Property

        Friend ReadOnly Property menuVer() As String
            Get
                Return ResourceManager.GetString("menuVer")
            End Get
        End Property

        Friend ReadOnly Property mnuAcercaDe() As String
            Get
                Return ResourceManager.GetString("mnuAcercaDe")
            End Get
        End Property

        Friend ReadOnly Property mnuAyuda() As String
            Get
                Return ResourceManager.GetString("mnuAyuda")
            End Get
        End Property

        Friend ReadOnly Property mnuIrA() As String
            Get
                Return ResourceManager.GetString("mnuIrA")
            End Get
        End Property

        Friend ReadOnly Property pnlCarga() As String
            Get
                Return ResourceManager.GetString("pnlCarga")
            End Get
        End Property

        Friend ReadOnly Property pnlDeclaracion() As String
            Get
                Return ResourceManager.GetString("pnlDeclaracion")
            End Get
        End Property

        Friend ReadOnly Property sedeToolStripMenuItem3() As String
            Get
                Return ResourceManager.GetString("sedeToolStripMenuItem3")
            End Get
        End Property

        Friend ReadOnly Property strAnterior() As String
            Get
                Return ResourceManager.GetString("strAnterior")
            End Get
        End Property

        Friend ReadOnly Property strSiguiente() As String
            Get
                Return ResourceManager.GetString("strSiguiente")
            End Get
        End Property

        Friend ReadOnly Property webToolStripMenuItem2() As String
            Get
                Return ResourceManager.GetString("webToolStripMenuItem2")
            End Get
        End Property

    End Module
End Namespace
