' Drives the main window's navigation between a home page and twelve section pages. Each page is
' its own user control, and AppGlobals.Pagina holds the current page number. Pagina is 0 at home
' and 1 to 12 on a section. Events from UsrPrincipal1 clear or load the pages, set Pagina to 1 and
' call ShowCurrentPage, which shows that page and updates the tree, caption and navigation buttons
' to match. Save, save-as and Excel export run behind the pnlCarga progress panel, with
' SetControlsEnabled disabling the form first and its Finally blocks restoring it. Closing a
' declaration resets the shared state and returns to the home page.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Constantes"
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Fills TreeView1 with the section tree. Each page node's Tag holds its page number, so
    ''' ShowCurrentPage can select the node by passing CStr(Pagina) to
    ''' SystemHelper.SelectTreeNodeByTag. Group nodes and both "Secciones" nodes get no Tag.
    ''' </summary>
    Private Sub BuildTreeNodes()
        With Me.TreeView1

            Dim Raiz As TreeNode
            .Font = New Font("Arial", 10)
            Raiz = .Nodes.Add("Secciones")
            Raiz.NodeFont = New Font("Arial", 9, FontStyle.Bold)

            Dim SeccionApartado As TreeNode
            ' A second "Secciones" node nested under the root. All page nodes and the three group
            ' nodes hang from it, not from Raiz.
            SeccionApartado = Raiz.Nodes.Add("Secciones")
            SeccionApartado.NodeFont = New Font("Arial", 9, FontStyle.Bold)

            Dim SeccionGenerales As TreeNode
            ' Page 1 is added with Nodes.Add(text), so it keeps the default image index. The other
            ' page nodes are built with image and selected-image index 1.
            SeccionGenerales = SeccionApartado.Nodes.Add(AppGlobals.Titulo(1))
            SeccionGenerales.Tag = 1

            'Secciones requeridas
            Dim SeccionRequeridos As TreeNode
            SeccionRequeridos = SeccionApartado.Nodes.Add("Requeridos")

            Dim SeccionOficinas As TreeNode
            ' New TreeNode(text, 1, 1) uses image 1 of the TreeView's ImageList for both the
            ' normal and the selected state.
            SeccionOficinas = New TreeNode(AppGlobals.Titulo(2), 1, 1)
            SeccionOficinas.Tag = 2
            SeccionRequeridos.Nodes.Add(SeccionOficinas)

            Dim SeccionOficinasE As TreeNode
            SeccionOficinasE = New TreeNode(AppGlobals.Titulo(3), 1, 1)
            SeccionOficinasE.Tag = 3
            SeccionRequeridos.Nodes.Add(SeccionOficinasE)

            Dim SeccionCorporaciones As TreeNode
            SeccionCorporaciones = New TreeNode(AppGlobals.Titulo(4), 1, 1)
            SeccionCorporaciones.Tag = 4
            ' Pages 4, 5, 8, 11 and 12 attach directly to SeccionApartado, as siblings of the
            ' groups. Reading the tree top to bottom gives 1, Requeridos(2, 3), 4, 5,
            ' Opcionales(6, 7), 8, Entidades(9, 10), 11, 12, which is the order the Anterior and
            ' Siguiente buttons step through.
            SeccionApartado.Nodes.Add(SeccionCorporaciones)

            Dim SeccionInscripcion As TreeNode
            SeccionInscripcion = New TreeNode(AppGlobals.Titulo(5), 1, 1)
            SeccionInscripcion.Tag = 5
            SeccionApartado.Nodes.Add(SeccionInscripcion)

            'Secciones opcionales
            Dim SeccionOpcionales As TreeNode
            SeccionOpcionales = SeccionApartado.Nodes.Add("Opcionales")

            Dim SeccionPersonalA As TreeNode
            SeccionPersonalA = New TreeNode(AppGlobals.Titulo(6), 1, 1)
            SeccionPersonalA.Tag = 6
            SeccionOpcionales.Nodes.Add(SeccionPersonalA)

            Dim SeccionPersonal As TreeNode
            SeccionPersonal = New TreeNode(AppGlobals.Titulo(7), 1, 1)
            SeccionPersonal.Tag = 7
            SeccionOpcionales.Nodes.Add(SeccionPersonal)

            Dim SeccionRed As TreeNode
            SeccionRed = New TreeNode(AppGlobals.Titulo(8), 1, 1)
            SeccionRed.Tag = 8
            SeccionApartado.Nodes.Add(SeccionRed)

            'Secciones entidades
            Dim SeccionEntidades As TreeNode
            SeccionEntidades = SeccionApartado.Nodes.Add("Entidades")

            Dim SeccionInformes As TreeNode
            SeccionInformes = New TreeNode(AppGlobals.Titulo(9), 1, 1)
            SeccionInformes.Tag = 9
            SeccionEntidades.Nodes.Add(SeccionInformes)

            Dim SeccionInformesF As TreeNode
            SeccionInformesF = New TreeNode(AppGlobals.Titulo(10), 1, 1)
            SeccionInformesF.Tag = 10
            SeccionEntidades.Nodes.Add(SeccionInformesF)

            Dim SeccionFacturacion As TreeNode
            SeccionFacturacion = New TreeNode(AppGlobals.Titulo(11), 1, 1)
            SeccionFacturacion.Tag = 11
            SeccionApartado.Nodes.Add(SeccionFacturacion)
            Dim SeccionTransparencia As TreeNode
            SeccionTransparencia = New TreeNode(AppGlobals.Titulo(12), 1, 1)
            SeccionTransparencia.Tag = 12
            SeccionApartado.Nodes.Add(SeccionTransparencia)

            ' Nodes(0) is Raiz, so ExpandAll makes every page node visible. Selecting Raiz, which
            ' has no Tag, leaves no page node selected at start.
            .Nodes(0).ExpandAll()
            .SelectedNode = Raiz
        End With
    End Sub


    ''' <summary>
    ''' Pagina 0 marks that no section page is current. SetControlsEnabled then toggles no page, and
    ''' ShowCurrentPage would show none.
    ''' </summary>
    Private Sub ShowHomePage()
        AppGlobals.Pagina = 0
        MenuStrip.Visible = False
        ToolStrip.Visible = False
        SplitContainer1.Visible = False
        pnlDeclaracion.Visible = False
        ' HideAllPages also hides UsrPrincipal1, so it must run before UsrPrincipal1 is docked and
        ' shown again.
        HideAllPages()
        UsrPrincipal1.Dock = DockStyle.Fill
        UsrPrincipal1.Visible = True

    End Sub

    ''' <summary>
    ''' Shows the page whose number is in AppGlobals.Pagina, so callers set Pagina first. A value
    ''' outside 1 to 12 shows no page, but the caption, tree, buttons and Label1 are still updated.
    ''' </summary>
    Private Sub ShowCurrentPage()
        Dim Indice As Integer
        ' Hiding every page first leaves at most one page visible after the Select Case.
        HideAllPages()

        ' Shows again the containers that ShowHomePage hides.
        SplitContainer1.Visible = True
        pnlDeclaracion.Visible = True
        With Me
            Indice = AppGlobals.Pagina
            Select Case Indice
                Case 1
                    .UsrDatos1.Visible = True
                    .UsrDatos1.Dock = DockStyle.Fill
                    .UsrDatos1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 2
                    .UsrOficinas1.Visible = True
                    .UsrOficinas1.Dock = DockStyle.Fill
                    .UsrOficinas1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 3
                    .UsrOficinasE1.Visible = True
                    .UsrOficinasE1.Dock = DockStyle.Fill
                    .UsrOficinasE1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 4
                    .UsrCorporaciones1.Visible = True
                    .UsrCorporaciones1.Dock = DockStyle.Fill
                    .UsrCorporaciones1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 5
                    .UsrInscripcion1.Visible = True
                    .UsrInscripcion1.Dock = DockStyle.Fill
                    .UsrInscripcion1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 6
                    Me.UsrPersonalAuditor1.Visible = True
                    Me.UsrPersonalAuditor1.Dock = DockStyle.Fill
                    Me.UsrPersonalAuditor1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 7
                    Me.UsrPersonalNoAuditor1.Visible = True
                    Me.UsrPersonalNoAuditor1.Dock = DockStyle.Fill
                    Me.UsrPersonalNoAuditor1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 8
                    Me.UsrRed1.Visible = True
                    Me.UsrRed1.Dock = DockStyle.Fill
                    Me.UsrRed1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 9
                    Me.UsrInformes1.Visible = True
                    Me.UsrInformes1.Dock = DockStyle.Fill
                    Me.UsrInformes1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 10
                    Me.UsrInformesFacturacion1.Visible = True
                    Me.UsrInformesFacturacion1.Dock = DockStyle.Fill
                    Me.UsrInformesFacturacion1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 11
                    Me.UsrFacturacionRed1.Visible = True
                    Me.UsrFacturacionRed1.Dock = DockStyle.Fill
                    Me.UsrFacturacionRed1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 12
                    Me.UsrTransparencia1.Visible = True
                    Me.UsrTransparencia1.Dock = DockStyle.Fill
                    Me.UsrTransparencia1.lblTitulo.Text = AppGlobals.Titulo(Indice)
            End Select

            '--Titulo y arbol
            .Text = "Memoria " & AppGlobals.Titulo(Indice) & StringDecoder.DecodeString("\")
            ' Keeps the tree selection in step with the page reached by buttons or menus.
            SystemHelper.SelectTreeNodeByTag(.TreeView1, CStr(Indice))

            '-----Botones anterior y Siguiente

            .btnAnterior.Enabled = Indice > 1

            ' Previous and next limits match the page range 1 to 12. On page 1, Anterior is
            ' disabled and Siguiente enabled; on page 12 it is the other way round; on pages 2 to
            ' 11 both are enabled.
            .btnSiguiente.Enabled = (Indice < 12)

            '--Menus
            .AnteriorToolStripMenuItem.Enabled = Indice > 1

            ' Keeps the menu items in the same enabled state as the toolbar buttons above.
            .SiguienteToolStripMenuItem.Enabled = (Indice < 12)

            ' Label1 shows the page number followed by a decoded suffix.
            .Label1.Text = CStr(Indice) & StringDecoder.DecodeString("%Řȣ̳г")

            ' Called last, after Label1's text has been set.
            SystemHelper.CenterPanel(.Panel1)
        End With

    End Sub

    ''' <summary>
    ''' Public entry point that makes the control for Indice visible, fills it and sets its title.
    ''' Unlike ShowCurrentPage, it does not hide other pages, change Pagina, or update the tree,
    ''' caption, buttons or pnlDeclaracion.
    ''' </summary>
    Public Sub ShowPage(ByVal Indice As Integer)
        With Me
            .SplitContainer1.Visible = True
            Select Case Indice
                Case 1
                    .UsrDatos1.Visible = True
                    .UsrDatos1.Dock = DockStyle.Fill
                    .UsrDatos1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 2
                    .UsrOficinas1.Visible = True
                    .UsrOficinas1.Dock = DockStyle.Fill
                    .UsrOficinas1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 3
                    .UsrOficinasE1.Visible = True
                    .UsrOficinasE1.Dock = DockStyle.Fill
                    .UsrOficinasE1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 4
                    .UsrCorporaciones1.Visible = True
                    .UsrCorporaciones1.Dock = DockStyle.Fill
                    .UsrCorporaciones1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 5
                    .UsrInscripcion1.Visible = True
                    .UsrInscripcion1.Dock = DockStyle.Fill
                    .UsrInscripcion1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 6
                    UsrPersonalAuditor1.Visible = True
                    UsrPersonalAuditor1.Dock = DockStyle.Fill
                    UsrPersonalAuditor1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 7
                    UsrPersonalNoAuditor1.Visible = True
                    UsrPersonalNoAuditor1.Dock = DockStyle.Fill
                    UsrPersonalNoAuditor1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 8
                    UsrRed1.Visible = True
                    UsrRed1.Dock = DockStyle.Fill
                    UsrRed1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 9
                    UsrInformes1.Visible = True
                    UsrInformes1.Dock = DockStyle.Fill
                    UsrInformes1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 10
                    UsrInformesFacturacion1.Visible = True
                    UsrInformesFacturacion1.Dock = DockStyle.Fill
                    UsrInformesFacturacion1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 11
                    UsrFacturacionRed1.Visible = True
                    UsrFacturacionRed1.Dock = DockStyle.Fill
                    UsrFacturacionRed1.lblTitulo.Text = AppGlobals.Titulo(Indice)
                Case 12
                    UsrTransparencia1.Visible = True
                    UsrTransparencia1.Dock = DockStyle.Fill
                    UsrTransparencia1.lblTitulo.Text = AppGlobals.Titulo(Indice)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Procedimiento se ejecuta para Habilitar inhabilitar los controles del
    ''' formulario principal mientras se ejecutan algunas aciones.
    ''' </summary>
    ''' <param name="habilitar">Atributo indicando habilitar o inhabilitar
    ''' los controles.</param>
    Private Sub SetControlsEnabled(ByVal habilitar As Boolean)
        Me.MenuStrip.Enabled = habilitar
        Me.SplitContainer1.Enabled = habilitar
        Me.ToolStrip.Enabled = habilitar
        Me.pnlDeclaracion.Enabled = habilitar
        ' Only the control of the current page is hidden or shown with the other controls. With
        ' Pagina 0 no page changes, so the home page is left as it is.
        Select Case AppGlobals.Pagina
            Case Is = 1
                Me.UsrDatos1.Visible = habilitar
            Case Is = 2
                Me.UsrOficinas1.Visible = habilitar
            Case Is = 3
                Me.UsrOficinasE1.Visible = habilitar
            Case Is = 4
                Me.UsrCorporaciones1.Visible = habilitar
            Case Is = 5
                Me.UsrInscripcion1.Visible = habilitar
            Case Is = 6
                Me.UsrPersonalAuditor1.Visible = habilitar
            Case Is = 7
                Me.UsrPersonalNoAuditor1.Visible = habilitar
            Case Is = 8
                Me.UsrRed1.Visible = habilitar
            Case Is = 9
                Me.UsrInformes1.Visible = habilitar
            Case Is = 10
                Me.UsrInformesFacturacion1.Visible = habilitar
            Case Is = 11
                Me.UsrFacturacionRed1.Visible = habilitar
            Case Is = 12
                Me.UsrTransparencia1.Visible = habilitar
        End Select
    End Sub

    ''' <summary>
    ''' Covers UsrPrincipal1 as well as all twelve section pages, so after this call no page is
    ''' visible.
    ''' </summary>
    Private Sub HideAllPages()
        Me.UsrPrincipal1.Visible = False
        Me.UsrDatos1.Visible = False
        Me.UsrOficinas1.Visible = False
        Me.UsrOficinasE1.Visible = False
        Me.UsrCorporaciones1.Visible = False
        Me.UsrInscripcion1.Visible = False
        Me.UsrPersonalAuditor1.Visible = False
        Me.UsrPersonalNoAuditor1.Visible = False
        Me.UsrRed1.Visible = False
        Me.UsrInformes1.Visible = False
        Me.UsrInformesFacturacion1.Visible = False
        Me.UsrFacturacionRed1.Visible = False
        Me.UsrTransparencia1.Visible = False
    End Sub

    ''' <summary>
    ''' Each page control is emptied through its own clearing method. Home page UsrPrincipal1 is not
    ''' touched.
    ''' </summary>
    Private Sub ClearAllPages()
        Me.UsrDatos1.ClearData()
        Me.UsrOficinas1.ResetList()
        Me.UsrOficinasE1.ClearList()
        Me.UsrCorporaciones1.ClearSelections()
        Me.UsrInscripcion1.ClearForm()

        Me.UsrPersonalAuditor1.ResetView()
        Me.UsrPersonalNoAuditor1.Reset()

        Me.UsrRed1.ClearFields()
        Me.UsrInformes1.ClearView()
        Me.UsrInformesFacturacion1.ResetView()
        Me.UsrFacturacionRed1.ResetView()
        Me.UsrTransparencia1.ResetFields()
    End Sub

    ''' <summary>
    ''' Runs when UsrPrincipal1 raises EvtCargarDatos. It empties every page, writes the event
    ''' values into UsrDatos1's labels, and opens page 1 with the menu and toolbar visible.
    ''' </summary>
    Private Sub LoadDeclarationData(ByVal roac As Object, ByVal documento As Object, ByVal tipoDocumento As Object, ByVal nombreCompleto As Object, ByVal dato5 As Object, ByVal dato6 As Object, ByVal desde As Object, ByVal hasta As Object) Handles UsrPrincipal1.EvtCargarDatos
        ClearAllPages()
        With UsrDatos1
            .CEtiquetaROAC.Texto = CStr(roac)
            .CEtiquetaDocumento.Texto = CStr(documento)
            .CEtiquetaTipoDocumento.Texto = CStr(tipoDocumento)
            ' nombreCompleto must have the form name:surnames. For example "A:B C" gives Nombre
            ' "A" and Apellidos "B C". Text with no colon splits into one element, so index (1)
            ' raises IndexOutOfRangeException.
            .CEtiquetaNombre.Texto = nombreCompleto.ToString().Split(":"c)(0)
            .CEtiquetaApellidos.Texto = nombreCompleto.ToString().Split(":"c)(1)
            .CEtiquetaEjercicio.Texto = CStr(2018)
            .CEtiquetadDesde.Texto = CStr(desde)
            .CEtiquetahasta.Texto = CStr(hasta)
        End With
        ' Pagina is set before ShowCurrentPage because that method reads it.
        AppGlobals.Pagina = 1
        ShowCurrentPage()
        MenuStrip.Visible = True
        ToolStrip.Visible = True
        lblDeclaracion.Text = AppGlobals.NombreModelo
        ' The Object values are joined as strings: the document, then a decoded separator, then
        ' the roac value.
        lblRoac.Text = CStr(documento & StringDecoder.DecodeString("#įȡ") & roac)
        ' Shows the name as received, still joined by the colon. ShowMainData instead rebuilds it
        ' from the split labels with a decoded separator.
        lblNombre.Text = CStr(nombreCompleto)
    End Sub

    ''' <summary>
    ''' Runs on UsrPrincipal1's EvtLimpiar and only resets the shared AppGlobals state. Visible
    ''' pages are left as they are.
    ''' </summary>
    Private Sub ResetState() Handles UsrPrincipal1.EvtLimpiar
        AppGlobals.ResetState()
    End Sub

    ''' <summary>
    ''' Runs on EvtMostrarDatos. It tells nine of the page controls to load their rows, then opens
    ''' page 1. The header labels are rebuilt from UsrDatos1, so that control must already hold the
    ''' declaration's data.
    ''' </summary>
    Private Sub ShowMainData() Handles UsrPrincipal1.EvtMostrarDatos
        UsrOficinas1.LoadItems()
        UsrOficinasE1.LoadRecords()
        UsrInscripcion1.LoadRecords()
        UsrPersonalAuditor1.LoadDeclarations()
        UsrPersonalNoAuditor1.LoadRows()
        UsrRed1.LoadEntries()
        UsrInformes1.LoadDeclarations()
        UsrInformesFacturacion1.LoadItems()
        UsrFacturacionRed1.LoadItems()
        AppGlobals.Pagina = 1
        ShowCurrentPage()
        MenuStrip.Visible = True
        ToolStrip.Visible = True
        lblDeclaracion.Text = AppGlobals.NombreModelo
        lblRoac.Text = UsrDatos1.CEtiquetaDocumento.Texto & StringDecoder.DecodeString("#įȡ") & UsrDatos1.CEtiquetaROAC.Texto
        lblNombre.Text = UsrDatos1.CEtiquetaNombre.Texto & StringDecoder.DecodeString("!") & UsrDatos1.CEtiquetaApellidos.Texto
    End Sub

    Private Sub ConfirmSaveDeclaration(ByVal sender As Object, ByVal e As EventArgs) Handles CerrarToolStripMenuItem.Click
        ' Yes saves and then closes, No closes without saving, and every other result does
        ' nothing. Any exception in the close steps is caught and dropped, which stops the
        ' remaining steps and leaves the current page on screen.
        Select Case MessageBox.Show("", "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                Try
                    SaveDeclarationWithProgress(Nothing, Nothing)
                    ' SaveDeclarationWithProgress catches its own exceptions, so this flag is the
                    ' only sign that the save failed. If it did, the declaration stays open.
                    If _guardadoFallido Then Exit Sub
                    ' The close sequence runs in this order: close the declaration, refresh
                    ' UsrPrincipal1's model list, reset the shared state, then ShowHomePage sets
                    ' Pagina to 0.
                    AppGlobals.Declaracion.CloseDeclaration()
                    UsrPrincipal1.ReloadModelList()
                    AppGlobals.ResetState()
                    ShowHomePage()
                Catch ex As Exception
                End Try
            Case DialogResult.No
                Try
                    AppGlobals.Declaracion.CloseDeclaration()
                    UsrPrincipal1.ReloadModelList()
                    AppGlobals.ResetState()
                    ShowHomePage()
                Catch ex As Exception
                End Try
            Case DialogResult.Cancel
            Case DialogResult.Abort
            Case DialogResult.Retry
            Case DialogResult.Ignore
        End Select
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' The "Anterior" menu item reuses the toolbar handler PreviousPage, passing no sender or
    ''' arguments.
    ''' </summary>
    Private Sub OpenFirstSection(ByVal sender As Object, ByVal e As EventArgs) Handles AnteriorToolStripMenuItem.Click
        With Me
            .PreviousPage(Nothing, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' The "Siguiente" menu item reuses NextPage in the same way.
    ''' </summary>
    Private Sub OpenSecondSection(ByVal sender As Object, ByVal e As EventArgs) Handles SiguienteToolStripMenuItem.Click
        With Me
            .NextPage(Nothing, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' This menu item toggles the tree panel through ToggleTreeView.
    ''' </summary>
    Private Sub OpenThirdSection(ByVal sender As Object, ByVal e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        With Me
            .ToggleTreeView(Nothing, Nothing)
        End With
    End Sub

    Private Sub ToggleToolStrip(ByVal sender As Object, ByVal e As EventArgs) Handles BarraDeHerramientasToolStripMenuItem.Click
        ToolStrip.Visible = Not ToolStrip.Visible
    End Sub

    ''' <summary>
    ''' Set to False when each save starts and to True when SaveChanges throws.
    ''' ConfirmSaveDeclaration reads it once the call returns.
    ''' </summary>
    Private _guardadoFallido As Boolean

    ''' <summary>
    ''' Also used as the handler for the save menu item and the close prompt. It shows the progress
    ''' panel at 0 of 14 and disables the form. The Finally block restores the panel, the controls
    ''' and the cursor whether SaveChanges succeeds or fails.
    ''' </summary>
    Private Sub SaveDeclarationWithProgress(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        Me.Cursor = Cursors.WaitCursor
        SetControlsEnabled(False)
        UpdateProgressPanel("", 0, 14, 0)
        pnlCarga.Visible = True
        pnlCarga.BringToFront()
        ' Forces a repaint so the wait cursor and the panel appear before SaveChanges blocks the
        ' UI thread.
        Me.Refresh()
        _guardadoFallido = False
        Try
            AppGlobals.Declaracion.SaveChanges()
        Catch ex As Exception
            _guardadoFallido = True
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        Finally
            pnlCarga.Visible = False
            SetControlsEnabled(True)
            Me.Cursor = Cursors.Arrow
            Me.Refresh()
        End Try
    End Sub

    Private Sub CreateDeclaration(ByVal sender As Object, ByVal e As EventArgs) Handles GuardarComoOtroModeloToolStripMenuItem.Click
        ' The save-as dialog is offered only when ValidateId returns False. The dialog's Nombre is
        ' prefilled from GetCurrentField, and its text box starts empty.
        If Not AppGlobals.Declaracion.ValidateId() Then
            Dim frm As New ModelNameDialog2
            frm.CCajaTexto1.Texto = ""
            frm.Nombre = AppGlobals.Declaracion.GetCurrentField()
            With frm
                .ShowDialog()
                ' Any dialog result other than Yes leaves the declaration open and unchanged.
                If .DialogResult = DialogResult.Yes Then
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        SetControlsEnabled(False)
                        UpdateProgressPanel("", 0, 14, 0)
                        pnlCarga.Visible = True
                        pnlCarga.BringToFront()
                        Me.Refresh()
                        Try
                            ' MarkModified receives the name typed in the dialog.
                            AppGlobals.Declaracion.MarkModified(frm.CCajaTexto1.Texto)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                            ' Exit Sub leaves the method, but the Finally below still runs first,
                            ' so the form is re-enabled even when MarkModified fails.
                            Exit Sub
                        Finally
                            pnlCarga.Visible = False
                            SetControlsEnabled(True)
                            Me.Cursor = Cursors.Arrow
                            Me.Refresh()
                        End Try
                        ' Reached only when MarkModified did not throw. It then follows the same
                        ' close-and-return-home sequence as the close prompt.
                        Try
                            AppGlobals.Declaracion.CloseDeclaration()
                            UsrPrincipal1.ReloadModelList()
                            AppGlobals.ResetState()
                            ShowHomePage()
                        Catch ex As Exception
                        End Try
                    Catch ex As Exception
                    End Try
                End If
            End With
        End If
    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles GuardarToolStripMenuItem.Click
        With Me
            .SaveDeclarationWithProgress(Nothing, Nothing)
        End With
    End Sub

    Private Sub OnErrorsClick(ByVal sender As Object, ByVal e As EventArgs) Handles EstadoToolStripMenuItem.Click
        With Me
            .ShowErrorList(Nothing, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' The report is blocked while GetErrors returns any entries; the error list is shown instead.
    ''' With no errors, the export runs only if SystemHelper.TryKillExistingProcess returns True.
    ''' Otherwise a message box is shown and nothing is exported.
    ''' </summary>
    Private Sub GenerateExcelReport(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripButton.Click
        Dim errores As ArrayList = AppGlobals.Declaracion.GetErrors()
        If errores.Count > 0 Then
            Dim frm As New ErrorListForm
            frm.ListaErrores = errores
            frm.ShowDialog()
        ElseIf SystemHelper.TryKillExistingProcess() Then
            Me.Cursor = Cursors.WaitCursor
            SetControlsEnabled(False)
            pnlCarga.Visible = True
            pnlCarga.BringToFront()
            Me.Refresh()
            UpdateProgressPanel("", 0, 14, 0)
            Try
                ' ModeloExcel is declared WithEvents (a Handles clause below uses it). Assigning a
                ' new writer links its EvtProgreso to ShowProgressMessage, and setting it to
                ' Nothing in Finally unlinks it.
                ModeloExcel = New AuditExcelWriter
                ' Totals are read from label text: amount and hours, then the other amount and
                ' hours, from UsrInformes1; amount and hours from UsrInformesFacturacion1 and
                ' UsrFacturacionRed1; then the row counts of the two personnel lists. CDec and
                ' CLng parse with the current culture, and text that cannot be parsed throws an
                ' exception, which is reported by the Catch.
                ModeloExcel.ExportWorkbook(CDec(UsrInformes1.CEtiquetaImporte.Texto), CLng(UsrInformes1.CEtiquetaHoras.Texto), CDec(UsrInformes1.CEtiquetaNoImporte.Texto), CLng(UsrInformes1.CEtiquetaNoHoras.Texto), CDec(UsrInformesFacturacion1.CEtiquetaImporte.Texto), CLng(UsrInformesFacturacion1.CEtiquetaHoras.Texto), CDec(UsrFacturacionRed1.CEtiquetaImporte.Texto), CLng(UsrFacturacionRed1.CEtiquetaHoras.Texto), UsrPersonalAuditor1.CListview1.ListView1.Items.Count, UsrPersonalNoAuditor1.CListview1.ListView1.Items.Count)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Finally
                ModeloExcel = Nothing
                pnlCarga.Visible = False
                SetControlsEnabled(True)
                Me.Cursor = Cursors.Arrow
                Me.Refresh()
            End Try
        Else
            MessageBox.Show("", StringDecoder.DecodeString("@Ŝɀ͇э"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub

    Private Sub RunDataUtility(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Any exception from opening the file is discarded, so a failure shows nothing to the
            ' user.
            SystemHelper.OpenAppFile("")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnGenerateReportClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        With Me
            .GenerateExcelReport(Nothing, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' Passes the writer's progress to the shared panel with no pause.
    ''' </summary>
    Private Sub ShowProgressMessage(ByVal texto As String, ByVal valor As Integer, ByVal maximo As Integer) Handles ModeloExcel.EvtProgreso
        With Me
            .UpdateProgressPanel(texto, valor, maximo, 0)
        End With
    End Sub

    ''' <summary>
    ''' Expects texto in the form title:subtitle. For example "Guardando:Oficinas" gives the title
    ''' "Guardando" and the subtitle "Oficinas". "Guardando" alone becomes "Guardando:", so the
    ''' subtitle is empty and the Split index does not fail.
    ''' </summary>
    Private Sub UpdateProgressPanel(ByVal texto As String, ByVal valor As Integer, ByVal maximo As Integer, Optional ByVal segundos As Integer = 0)
        With ProgressBar1
            ' Maximum is set before Value, so the new Value is checked against the new range. A
            ' valor above maximo raises ArgumentOutOfRangeException.
            .Maximum = maximo
            .Value = valor
            .Refresh()
        End With
        With lblituloPanelCarga
            .Text = texto.Split(":"c)(0)
            .Refresh()
        End With
        With lblituloSubPanelCarga
            .Text = (texto & ":").Split(":"c)(1)
            .Refresh()
        End With
        ' Work runs on the UI thread, so DoEvents lets the queued repaints happen before control
        ' returns to the caller.
        My.Application.DoEvents()
        If segundos > 0 Then
            ' Optional pause in whole seconds. Every call in this class passes 0, so none of them
            ' waits.
            System.Threading.Thread.Sleep(segundos * 1000)
        End If
    End Sub

    ''' <summary>
    ''' The dialog is opened not in loading mode (ModoCarga False), with its control box enabled and
    ''' this form as its owner.
    ''' </summary>
    Public Sub OpenAboutDialog(ByVal sender As Object, ByVal e As EventArgs) Handles AcercaDeToolStripMenuItem.Click
        Dim frm As New LoadDialog
        frm.ModoCarga = False
        frm.ControlBox = True
        frm.Owner = Me
        frm.ShowDialog()
        My.Application.DoEvents()
    End Sub

    Private Sub ShowErrorList(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewToolStripButton.Click
        Dim frm As ErrorListForm
        Dim errores As ArrayList = AppGlobals.Declaracion.GetErrors()
        ' When there are no errors, two entries are added so ErrorListForm always receives a list
        ' with items.
        If errores.Count = 0 Then
            errores.Add("")
            With errores
                .Add("")
            End With
        End If
        frm = New ErrorListForm
        frm.ListaErrores = errores
        frm.ShowDialog()
    End Sub

#End Region
End Class
