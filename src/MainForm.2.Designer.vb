Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.GuardarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GuardarComoOtroModeloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.EstadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.XMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PresentacionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.BarraDeHerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.IrAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnteriorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SiguienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualDeLaAplicaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualDeImportaciónDesdeEXCELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResoluciónModelos02Y03ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.webToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.sedeToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ResolucionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConsultaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.AcercaDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.btnSiguiente = New System.Windows.Forms.Button
        Me.pnlDeclaracion = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblNombre = New System.Windows.Forms.Label
        Me.lblRoac = New System.Windows.Forms.Label
        Me.lblDeclaracion = New System.Windows.Forms.Label
        Me.lnkDirectorio = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.imglDirectorio = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.UsrInformesFacturacion1 = New DocumentListControl
        Me.UsrInformes1 = New DeclarationsControl
        Me.UsrFacturacionRed1 = New WorkEntryListControl
        Me.UsrPersonalNoAuditor1 = New TaskListControl
        Me.UsrPersonalAuditor1 = New DeclarationListControl
        Me.UsrTransparencia1 = New SummaryPanel
        Me.UsrRed1 = New RecordPanel
        Me.UsrInscripcion1 = New RecordsPanel
        Me.UsrCorporaciones1 = New CorporationPanel
        Me.UsrOficinasE1 = New AddressBookControl
        Me.UsrOficinas1 = New AddressListControl
        Me.UsrDatos1 = New DataPanel
        Me.pnlCarga = New System.Windows.Forms.Panel
        Me.lblituloSubPanelCarga = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblituloPanelCarga = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.UsrPrincipal1 = New IndexForm
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.pnlDeclaracion.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlCarga.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font(global.App.Controls.My.Resources.MOD02.fuente, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.AyudaToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = global.App.Controls.My.Resources.MOD02.MenuStrip
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip.Size = New System.Drawing.Size(1030, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = global.App.Controls.My.Resources.MOD02.MenuStrip1
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.GuardarToolStripMenuItem, Me.GuardarComoOtroModeloToolStripMenuItem, Me.CerrarToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem1, Me.ToolStripSeparator5, Me.EstadoToolStripMenuItem, Me.ToolStripSeparator9, Me.XMLToolStripMenuItem, Me.PresentacionToolStripMenuItem2, Me.ToolStripSeparator8, Me.SalirToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = global.App.Controls.My.Resources.MOD02.FileMenu
        Me.FileMenu.Size = New System.Drawing.Size(58, 20)
        Me.FileMenu.Text = global.App.Controls.My.Resources.MOD02.menuArchivo
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator3
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(260, 6)
        '
        'GuardarToolStripMenuItem
        '
        Me.GuardarToolStripMenuItem.Image = CType(resources.GetObject("GuardarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GuardarToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.GuardarToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.GuardarToolStripMenuItem
        Me.GuardarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GuardarToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.GuardarToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuGuardar
        '
        'GuardarComoOtroModeloToolStripMenuItem
        '
        Me.GuardarComoOtroModeloToolStripMenuItem.Image = Global.App.Properties.AppResources.FICHA
        Me.GuardarComoOtroModeloToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.GuardarComoOtroModeloToolStripMenuItem
        Me.GuardarComoOtroModeloToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.GuardarComoOtroModeloToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.GuardarComoOtraPlantilla
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.CerrarToolStripMenuItem
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.CerrarToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuCerrar
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator4
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(260, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = Global.App.Properties.AppResources.excel
        Me.ToolStripMenuItem1.Name = global.App.Controls.My.Resources.MOD02.ToolStripMenuItem1
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem1.Text = global.App.Controls.My.Resources.MOD02.menuImportarExcel
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator5
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(260, 6)
        '
        'EstadoToolStripMenuItem
        '
        Me.EstadoToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.EstadoToolStripMenuItem
        Me.EstadoToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EstadoToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuEstado
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator9
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(260, 6)
        '
        'XMLToolStripMenuItem
        '
        Me.XMLToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.XMLToolStripMenuItem
        Me.XMLToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.XMLToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuExportaXml
        '
        'PresentacionToolStripMenuItem2
        '
        Me.PresentacionToolStripMenuItem2.Name = global.App.Controls.My.Resources.MOD02.PresentacionToolStripMenuItem2
        Me.PresentacionToolStripMenuItem2.Size = New System.Drawing.Size(263, 22)
        Me.PresentacionToolStripMenuItem2.Text = global.App.Controls.My.Resources.MOD02.menuPresentacion
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator8
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(260, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.SalirToolStripMenuItem
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.SalirToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuSalir
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarraDeHerramientasToolStripMenuItem, Me.ToolBarToolStripMenuItem, Me.ToolStripSeparator6, Me.IrAToolStripMenuItem})
        Me.ViewMenu.Name = global.App.Controls.My.Resources.MOD02.ViewMenu
        Me.ViewMenu.Size = New System.Drawing.Size(38, 20)
        Me.ViewMenu.Text = global.App.Controls.My.Resources.MOD02.menuVer
        '
        'BarraDeHerramientasToolStripMenuItem
        '
        Me.BarraDeHerramientasToolStripMenuItem.Checked = True
        Me.BarraDeHerramientasToolStripMenuItem.CheckOnClick = True
        Me.BarraDeHerramientasToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BarraDeHerramientasToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.BarraDeHerramientasToolStripMenuItem
        Me.BarraDeHerramientasToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.BarraDeHerramientasToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuBarraDeHerramientas
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ToolBarToolStripMenuItem
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ToolBarToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.menuBarraDeEstado
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator6
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(202, 6)
        '
        'IrAToolStripMenuItem
        '
        Me.IrAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnteriorToolStripMenuItem, Me.SiguienteToolStripMenuItem})
        Me.IrAToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.IrAToolStripMenuItem
        Me.IrAToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.IrAToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.mnuIrA
        '
        'AnteriorToolStripMenuItem
        '
        Me.AnteriorToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.AnteriorToolStripMenuItem
        Me.AnteriorToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.AnteriorToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.strAnterior
        '
        'SiguienteToolStripMenuItem
        '
        Me.SiguienteToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.SiguienteToolStripMenuItem
        Me.SiguienteToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SiguienteToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.strSiguiente
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualDeLaAplicaciónToolStripMenuItem, Me.ManualDeImportaciónDesdeEXCELToolStripMenuItem, Me.ResoluciónModelos02Y03ToolStripMenuItem, Me.ToolStripSeparator10, Me.webToolStripMenuItem2, Me.sedeToolStripMenuItem3, Me.ToolStripSeparator11, Me.ResolucionToolStripMenuItem, Me.ConsultaToolStripMenuItem, Me.ToolStripSeparator12, Me.AcercaDeToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.AyudaToolStripMenuItem
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.mnuAyuda
        '
        'ManualDeLaAplicaciónToolStripMenuItem
        '
        Me.ManualDeLaAplicaciónToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ManualDeLaAplicaciónToolStripMenuItem
        Me.ManualDeLaAplicaciónToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ManualDeLaAplicaciónToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.ManualDeLaAplicación
        '
        'ManualDeImportaciónDesdeEXCELToolStripMenuItem
        '
        Me.ManualDeImportaciónDesdeEXCELToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ManualDeImportaciónDesdeEXCELToolStripMenuItem
        Me.ManualDeImportaciónDesdeEXCELToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ManualDeImportaciónDesdeEXCELToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.ManualDeImportaciónDesdeEXCEL
        '
        'ResoluciónModelos02Y03ToolStripMenuItem
        '
        Me.ResoluciónModelos02Y03ToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ResoluciónModelos02Y03ToolStripMenuItem
        Me.ResoluciónModelos02Y03ToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ResoluciónModelos02Y03ToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.ResolucionModelos
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator10
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(280, 6)
        '
        'webToolStripMenuItem2
        '
        Me.webToolStripMenuItem2.Name = global.App.Controls.My.Resources.MOD02.webToolStripMenuItem2
        Me.webToolStripMenuItem2.Size = New System.Drawing.Size(283, 22)
        Me.webToolStripMenuItem2.Text = global.App.Controls.My.Resources.MOD02.webToolStripMenuItem2
        '
        'sedeToolStripMenuItem3
        '
        Me.sedeToolStripMenuItem3.Name = global.App.Controls.My.Resources.MOD02.sedeToolStripMenuItem3
        Me.sedeToolStripMenuItem3.Size = New System.Drawing.Size(283, 22)
        Me.sedeToolStripMenuItem3.Text = global.App.Controls.My.Resources.MOD02.sedeToolStripMenuItem3
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator11
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(280, 6)
        '
        'ResolucionToolStripMenuItem
        '
        Me.ResolucionToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ResolucionToolStripMenuItem
        Me.ResolucionToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ResolucionToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.ResolucionToolStripMenuItem
        '
        'ConsultaToolStripMenuItem
        '
        Me.ConsultaToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.ConsultaToolStripMenuItem
        Me.ConsultaToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ConsultaToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.ConsultaToolStripMenuItem
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator12
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(280, 6)
        '
        'AcercaDeToolStripMenuItem
        '
        Me.AcercaDeToolStripMenuItem.Name = global.App.Controls.My.Resources.MOD02.AcercaDeToolStripMenuItem
        Me.AcercaDeToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.AcercaDeToolStripMenuItem.Text = global.App.Controls.My.Resources.MOD02.mnuAcercaDe
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.ToolStripSeparator7, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton, Me.ToolStripButton1})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = global.App.Controls.My.Resources.MOD02.ToolStrip
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(1030, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = global.App.Controls.My.Resources.MOD02.ToolStrip1
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = global.App.Controls.My.Resources.MOD02.SaveToolStripButton
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = global.App.Controls.My.Resources.MOD02.menuGuardar
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator1
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = global.App.Controls.My.Resources.MOD02.PrintToolStripButton
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = global.App.Controls.My.Resources.MOD02.Imprimir
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator7
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = global.App.Controls.My.Resources.MOD02.PrintPreviewToolStripButton
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = global.App.Controls.My.Resources.MOD02.PreviewImprimir
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = global.App.Controls.My.Resources.MOD02.ToolStripSeparator2
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = global.App.Controls.My.Resources.MOD02.HelpToolStripButton
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = global.App.Controls.My.Resources.MOD02.DocumentacionAyuda
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = global.App.Controls.My.Resources.MOD02.ToolStripButton1
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = global.App.Controls.My.Resources.MOD02.ToolStripButton1_
        '
        'btnAnterior
        '
        Me.btnAnterior.Location = New System.Drawing.Point(493, 12)
        Me.btnAnterior.Name = global.App.Controls.My.Resources.MOD02.btnAnterior
        Me.btnAnterior.Size = New System.Drawing.Size(67, 31)
        Me.btnAnterior.TabIndex = 2
        Me.btnAnterior.Text = global.App.Controls.My.Resources.MOD02.strAnterior
        Me.ToolTip.SetToolTip(Me.btnAnterior, global.App.Controls.My.Resources.MOD02.btnAnterior_Header1)
        Me.btnAnterior.UseVisualStyleBackColor = True
        '
        'btnSiguiente
        '
        Me.btnSiguiente.Location = New System.Drawing.Point(566, 12)
        Me.btnSiguiente.Name = global.App.Controls.My.Resources.MOD02.btnSiguiente
        Me.btnSiguiente.Size = New System.Drawing.Size(67, 31)
        Me.btnSiguiente.TabIndex = 1
        Me.btnSiguiente.Text = global.App.Controls.My.Resources.MOD02.strSiguiente
        Me.ToolTip.SetToolTip(Me.btnSiguiente, global.App.Controls.My.Resources.MOD02.btnSiguiente_Header2)
        Me.btnSiguiente.UseVisualStyleBackColor = True
        '
        'pnlDeclaracion
        '
        Me.pnlDeclaracion.BackColor = System.Drawing.SystemColors.Control
        Me.pnlDeclaracion.Controls.Add(Me.Panel1)
        Me.pnlDeclaracion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDeclaracion.Location = New System.Drawing.Point(0, 554)
        Me.pnlDeclaracion.Name = global.App.Controls.My.Resources.MOD02.pnlDeclaracion
        Me.pnlDeclaracion.Size = New System.Drawing.Size(1030, 66)
        Me.pnlDeclaracion.TabIndex = 9
        Me.pnlDeclaracion.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.lblNombre)
        Me.Panel1.Controls.Add(Me.lblRoac)
        Me.Panel1.Controls.Add(Me.lblDeclaracion)
        Me.Panel1.Controls.Add(Me.btnAnterior)
        Me.Panel1.Controls.Add(Me.lnkDirectorio)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnSiguiente)
        Me.Panel1.Location = New System.Drawing.Point(12, 3)
        Me.Panel1.Name = global.App.Controls.My.Resources.MOD02.Panel1
        Me.Panel1.Size = New System.Drawing.Size(1006, 60)
        Me.Panel1.TabIndex = 4
        '
        'lblNombre
        '
        Me.lblNombre.AutoEllipsis = True
        Me.lblNombre.BackColor = System.Drawing.SystemColors.Control
        Me.lblNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.Location = New System.Drawing.Point(3, 44)
        Me.lblNombre.Name = global.App.Controls.My.Resources.MOD02.lblNombre
        Me.lblNombre.Size = New System.Drawing.Size(460, 16)
        Me.lblNombre.TabIndex = 6
        Me.lblNombre.Text = global.App.Controls.My.Resources.MOD02.NOMBRE_CAJA_DE_AHORROS
        Me.lblNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRoac
        '
        Me.lblRoac.BackColor = System.Drawing.SystemColors.Control
        Me.lblRoac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoac.Location = New System.Drawing.Point(3, 25)
        Me.lblRoac.Name = global.App.Controls.My.Resources.MOD02.lblRoac
        Me.lblRoac.Size = New System.Drawing.Size(408, 18)
        Me.lblRoac.TabIndex = 5
        Me.lblRoac.Text = global.App.Controls.My.Resources.MOD02.C_digo_ROAC_00000_INFORME_ANUAL
        Me.lblRoac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeclaracion
        '
        Me.lblDeclaracion.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeclaracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeclaracion.Location = New System.Drawing.Point(3, 6)
        Me.lblDeclaracion.Name = global.App.Controls.My.Resources.MOD02.lblDeclaracion
        Me.lblDeclaracion.Size = New System.Drawing.Size(443, 19)
        Me.lblDeclaracion.TabIndex = 4
        Me.lblDeclaracion.Text = global.App.Controls.My.Resources.MOD02.Declaraci_n_DECLARACION_PUBLICA
        Me.lblDeclaracion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkDirectorio
        '
        Me.lnkDirectorio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkDirectorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDirectorio.Image = CType(resources.GetObject("lnkDirectorio.Image"), System.Drawing.Image)
        Me.lnkDirectorio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkDirectorio.Location = New System.Drawing.Point(780, 27)
        Me.lnkDirectorio.Name = global.App.Controls.My.Resources.MOD02.lnkDirectorio
        Me.lnkDirectorio.Size = New System.Drawing.Size(213, 16)
        Me.lnkDirectorio.TabIndex = 0
        Me.lnkDirectorio.TabStop = True
        Me.lnkDirectorio.Text = global.App.Controls.My.Resources.MOD02.Ediciones_Manual
        Me.lnkDirectorio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(639, 19)
        Me.Label1.Name = global.App.Controls.My.Resources.MOD02.Label1
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = global.App.Controls.My.Resources.MOD02.Apartado_123456
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.imglDirectorio
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = global.App.Controls.My.Resources.MOD02.TreeView1
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(515, 11)
        Me.TreeView1.TabIndex = 13
        '
        'imglDirectorio
        '
        Me.imglDirectorio.ImageStream = CType(resources.GetObject("imglDirectorio.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglDirectorio.TransparentColor = System.Drawing.Color.Transparent
        Me.imglDirectorio.Images.SetKeyName(0, global.App.Controls.My.Resources.MOD02.folder)
        Me.imglDirectorio.Images.SetKeyName(1, global.App.Controls.My.Resources.MOD02.application_form)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(291, 52)
        Me.SplitContainer1.Name = global.App.Controls.My.Resources.MOD02.SplitContainer1
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrInformesFacturacion1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrInformes1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrFacturacionRed1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrPersonalNoAuditor1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrPersonalAuditor1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrTransparencia1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrRed1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrInscripcion1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrCorporaciones1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrOficinasE1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrOficinas1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.UsrDatos1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel2MinSize = 0
        Me.SplitContainer1.Size = New System.Drawing.Size(515, 108)
        Me.SplitContainer1.SplitterDistance = 93
        Me.SplitContainer1.TabIndex = 16
        Me.SplitContainer1.Visible = False
        '
        'UsrInformesFacturacion1
        '
        Me.UsrInformesFacturacion1.AllowDrop = True
        Me.UsrInformesFacturacion1.AutoScroll = True
        Me.UsrInformesFacturacion1.BackColor = System.Drawing.Color.Beige
        Me.UsrInformesFacturacion1.Location = New System.Drawing.Point(98, 219)
        Me.UsrInformesFacturacion1.Name = global.App.Controls.My.Resources.MOD02.UsrInformesFacturacion1
        Me.UsrInformesFacturacion1.Size = New System.Drawing.Size(52, 31)
        Me.UsrInformesFacturacion1.TabIndex = 32
        Me.UsrInformesFacturacion1.Titulo = global.App.Controls.My.Resources.MOD02.Informe_sobre_Facturacion_en_Red
        '
        'UsrInformes1
        '
        Me.UsrInformes1.AllowDrop = True
        Me.UsrInformes1.AutoScroll = True
        Me.UsrInformes1.BackColor = System.Drawing.Color.Beige
        Me.UsrInformes1.Location = New System.Drawing.Point(21, 217)
        Me.UsrInformes1.Name = global.App.Controls.My.Resources.MOD02.UsrInformes1
        Me.UsrInformes1.Size = New System.Drawing.Size(46, 34)
        Me.UsrInformes1.TabIndex = 31
        Me.UsrInformes1.Titulo = global.App.Controls.My.Resources.MOD02.Informes_sobre_actividades
        '
        'UsrFacturacionRed1
        '
        Me.UsrFacturacionRed1.AllowDrop = True
        Me.UsrFacturacionRed1.AutoScroll = True
        Me.UsrFacturacionRed1.BackColor = System.Drawing.Color.Beige
        Me.UsrFacturacionRed1.Location = New System.Drawing.Point(78, 277)
        Me.UsrFacturacionRed1.Name = global.App.Controls.My.Resources.MOD02.UsrFacturacionRed1
        Me.UsrFacturacionRed1.Size = New System.Drawing.Size(54, 32)
        Me.UsrFacturacionRed1.TabIndex = 30
        Me.UsrFacturacionRed1.Titulo = global.App.Controls.My.Resources.MOD02.Personal_no_Auditor
        '
        'UsrPersonalNoAuditor1
        '
        Me.UsrPersonalNoAuditor1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.UsrPersonalNoAuditor1.AutoScroll = True
        Me.UsrPersonalNoAuditor1.BackColor = System.Drawing.Color.Beige
        Me.UsrPersonalNoAuditor1.Location = New System.Drawing.Point(77, 163)
        Me.UsrPersonalNoAuditor1.Name = global.App.Controls.My.Resources.MOD02.UsrPersonalNoAuditor1
        Me.UsrPersonalNoAuditor1.Size = New System.Drawing.Size(41, 31)
        Me.UsrPersonalNoAuditor1.TabIndex = 29
        Me.UsrPersonalNoAuditor1.Titulo = global.App.Controls.My.Resources.MOD02.Personal_no_Auditor
        '
        'UsrPersonalAuditor1
        '
        Me.UsrPersonalAuditor1.AutoScroll = True
        Me.UsrPersonalAuditor1.BackColor = System.Drawing.Color.Beige
        Me.UsrPersonalAuditor1.Location = New System.Drawing.Point(14, 163)
        Me.UsrPersonalAuditor1.Name = global.App.Controls.My.Resources.MOD02.UsrPersonalAuditor1
        Me.UsrPersonalAuditor1.Size = New System.Drawing.Size(53, 31)
        Me.UsrPersonalAuditor1.TabIndex = 28
        Me.UsrPersonalAuditor1.Titulo = global.App.Controls.My.Resources.MOD02.Personal_Auditor
        '
        'UsrTransparencia1
        '
        Me.UsrTransparencia1.AutoScroll = True
        Me.UsrTransparencia1.BackColor = System.Drawing.Color.Beige
        Me.UsrTransparencia1.Location = New System.Drawing.Point(150, 277)
        Me.UsrTransparencia1.Name = global.App.Controls.My.Resources.MOD02.UsrTransparencia1
        Me.UsrTransparencia1.Size = New System.Drawing.Size(52, 32)
        Me.UsrTransparencia1.TabIndex = 27
        Me.UsrTransparencia1.Titulo = global.App.Controls.My.Resources.MOD02.Transparencia
        '
        'UsrRed1
        '
        Me.UsrRed1.AutoScroll = True
        Me.UsrRed1.BackColor = System.Drawing.Color.Beige
        Me.UsrRed1.Location = New System.Drawing.Point(22, 277)
        Me.UsrRed1.Name = global.App.Controls.My.Resources.MOD02.UsrRed1
        Me.UsrRed1.Size = New System.Drawing.Size(41, 32)
        Me.UsrRed1.TabIndex = 26
        Me.UsrRed1.Titulo = global.App.Controls.My.Resources.MOD02.Red
        '
        'UsrInscripcion1
        '
        Me.UsrInscripcion1.AutoScroll = True
        Me.UsrInscripcion1.BackColor = System.Drawing.Color.Beige
        Me.UsrInscripcion1.Location = New System.Drawing.Point(241, 24)
        Me.UsrInscripcion1.Name = global.App.Controls.My.Resources.MOD02.UsrInscripcion1
        Me.UsrInscripcion1.Size = New System.Drawing.Size(50, 47)
        Me.UsrInscripcion1.TabIndex = 23
        Me.UsrInscripcion1.Titulo = global.App.Controls.My.Resources.MOD02.Inscripci_n_que_implica
        '
        'UsrCorporaciones1
        '
        Me.UsrCorporaciones1.AutoScroll = True
        Me.UsrCorporaciones1.BackColor = System.Drawing.Color.Beige
        Me.UsrCorporaciones1.Location = New System.Drawing.Point(190, 24)
        Me.UsrCorporaciones1.Name = global.App.Controls.My.Resources.MOD02.UsrCorporaciones1
        Me.UsrCorporaciones1.Size = New System.Drawing.Size(45, 49)
        Me.UsrCorporaciones1.TabIndex = 22
        Me.UsrCorporaciones1.Titulo = global.App.Controls.My.Resources.MOD02.Participaci_n_en_corporaciones
        '
        'UsrOficinasE1
        '
        Me.UsrOficinasE1.AutoScroll = True
        Me.UsrOficinasE1.BackColor = System.Drawing.Color.Beige
        Me.UsrOficinasE1.Location = New System.Drawing.Point(124, 24)
        Me.UsrOficinasE1.Name = global.App.Controls.My.Resources.MOD02.UsrOficinasE1
        Me.UsrOficinasE1.Size = New System.Drawing.Size(60, 49)
        Me.UsrOficinasE1.TabIndex = 21
        Me.UsrOficinasE1.Titulo = global.App.Controls.My.Resources.MOD02.Oficinas_en_Internet
        '
        'UsrOficinas1
        '
        Me.UsrOficinas1.AutoScroll = True
        Me.UsrOficinas1.BackColor = System.Drawing.Color.Beige
        Me.UsrOficinas1.Location = New System.Drawing.Point(69, 24)
        Me.UsrOficinas1.Name = global.App.Controls.My.Resources.MOD02.UsrOficinas1
        Me.UsrOficinas1.Size = New System.Drawing.Size(49, 49)
        Me.UsrOficinas1.TabIndex = 20
        Me.UsrOficinas1.Titulo = global.App.Controls.My.Resources.MOD02.Oficinas
        '
        'UsrDatos1
        '
        Me.UsrDatos1.AutoScroll = True
        Me.UsrDatos1.BackColor = System.Drawing.Color.Beige
        Me.UsrDatos1.Location = New System.Drawing.Point(14, 24)
        Me.UsrDatos1.Name = global.App.Controls.My.Resources.MOD02.UsrDatos1
        Me.UsrDatos1.Size = New System.Drawing.Size(49, 49)
        Me.UsrDatos1.TabIndex = 18
        Me.UsrDatos1.Titulo = global.App.Controls.My.Resources.MOD02.Datos_Identificaci_n
        Me.UsrDatos1.Visible = False
        '
        'pnlCarga
        '
        Me.pnlCarga.BackColor = System.Drawing.Color.White
        Me.pnlCarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCarga.Controls.Add(Me.lblituloSubPanelCarga)
        Me.pnlCarga.Controls.Add(Me.PictureBox1)
        Me.pnlCarga.Controls.Add(Me.lblituloPanelCarga)
        Me.pnlCarga.Controls.Add(Me.ProgressBar1)
        Me.pnlCarga.Location = New System.Drawing.Point(313, 265)
        Me.pnlCarga.Name = global.App.Controls.My.Resources.MOD02.pnlCarga
        Me.pnlCarga.Size = New System.Drawing.Size(539, 107)
        Me.pnlCarga.TabIndex = 20
        Me.pnlCarga.Visible = False
        '
        'lblituloSubPanelCarga
        '
        Me.lblituloSubPanelCarga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblituloSubPanelCarga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblituloSubPanelCarga.Location = New System.Drawing.Point(81, 40)
        Me.lblituloSubPanelCarga.Name = global.App.Controls.My.Resources.MOD02.lblituloSubPanelCarga
        Me.lblituloSubPanelCarga.Size = New System.Drawing.Size(396, 16)
        Me.lblituloSubPanelCarga.TabIndex = 23
        Me.lblituloSubPanelCarga.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(22, 17)
        Me.PictureBox1.Name = global.App.Controls.My.Resources.MOD02.PictureBox1
        Me.PictureBox1.Size = New System.Drawing.Size(31, 31)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'lblituloPanelCarga
        '
        Me.lblituloPanelCarga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblituloPanelCarga.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblituloPanelCarga.Location = New System.Drawing.Point(74, 17)
        Me.lblituloPanelCarga.Name = global.App.Controls.My.Resources.MOD02.lblituloPanelCarga
        Me.lblituloPanelCarga.Size = New System.Drawing.Size(396, 23)
        Me.lblituloPanelCarga.TabIndex = 19
        Me.lblituloPanelCarga.Text = global.App.Controls.My.Resources.MOD02.Cargando_Modelo
        Me.lblituloPanelCarga.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(75, 63)
        Me.ProgressBar1.Maximum = 14
        Me.ProgressBar1.Name = global.App.Controls.My.Resources.MOD02.ProgressBar1
        Me.ProgressBar1.Size = New System.Drawing.Size(395, 20)
        Me.ProgressBar1.TabIndex = 18
        '
        'UsrPrincipal1
        '
        Me.UsrPrincipal1.AutoScroll = True
        Me.UsrPrincipal1.Location = New System.Drawing.Point(0, 59)
        Me.UsrPrincipal1.Name = global.App.Controls.My.Resources.MOD02.UsrPrincipal1
        Me.UsrPrincipal1.Size = New System.Drawing.Size(274, 447)
        Me.UsrPrincipal1.TabIndex = 18
        Me.UsrPrincipal1.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030, 620)
        Me.Controls.Add(Me.pnlCarga)
        Me.Controls.Add(Me.UsrPrincipal1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlDeclaracion)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = global.App.Controls.My.Resources.MOD02.FormularioPrincipalAnterior
        Me.Text = global.App.Controls.My.Resources.MOD02.CuentasAnuales
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.pnlDeclaracion.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlCarga.ResumeLayout(False)
        Me.pnlCarga.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
