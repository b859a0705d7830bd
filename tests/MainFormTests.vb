' Trabajos de la ventana principal: arranque, navegación, menús y botones.
Public Class MainFormTests

    <Fact>
    Public Sub Arranque_MuestraTituloPortadaYArbol()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    Assert.Equal(AppGlobals.TITULOMDI, principal.Text)
                    Assert.True(principal.Enabled)
                    Assert.True(principal.UsrPrincipal1.Visible)
                    Assert.False(principal.MenuStrip.Visible)
                    ' GetNodeCount(True) counts nodes at every level, so at least 12 includes
                    ' children, not only the roots.
                    Assert.True(principal.TreeView1.GetNodeCount(True) >= 12)
                    ' Excel sólo se ofrece si se encuentra su proceso (nombre oculto)
                    Assert.Equal(principal.PrintToolStripButton.Enabled, principal.ToolStripMenuItem1.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub Navegacion_ArbolBotonesYMenuIrA()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    ' BuscarNodo finds the node whose Tag is page 2; selecting it moves
                    ' AppGlobals.Pagina there.
                    principal.TreeView1.SelectedNode = BuscarNodo(principal.TreeView1.Nodes, 2)
                    Assert.Equal(2, AppGlobals.Pagina)
                    Assert.True(principal.UsrOficinas1.Visible)
                    ' Trace: page 2 shows UsrOficinas1, Siguiente shows UsrOficinasE1 (page 3),
                    ' then the Anterior button and the Anterior menu step back twice to page 1
                    ' (UsrDatos1), and the Siguiente menu returns to page 2.
                    principal.btnSiguiente.PerformClick()
                    Assert.True(principal.UsrOficinasE1.Visible)
                    principal.btnAnterior.PerformClick()
                    principal.AnteriorToolStripMenuItem.PerformClick()
                    Assert.True(principal.UsrDatos1.Visible)
                    principal.SiguienteToolStripMenuItem.PerformClick()
                    Assert.Equal(2, AppGlobals.Pagina)
                    ' Each toggle is compared with the value before the click, so the test holds
                    ' whichever way the bar or tree starts.
                    Dim barra = principal.ToolStrip.Visible
                    principal.BarraDeHerramientasToolStripMenuItem.PerformClick()
                    Assert.NotEqual(barra, principal.ToolStrip.Visible)
                    Dim arbol = principal.TreeView1.Visible
                    principal.ToolBarToolStripMenuItem.PerformClick()
                    Assert.NotEqual(arbol, principal.TreeView1.Visible)
                End Sub)
    End Sub

    <Fact>
    Public Sub AcercaDe_AbreElCuadroModal()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    ' The About box is a LoadDialog; the handler presses its btnAceptar, found by
                    ' name, so the modal call returns.
                    Dim abiertos = OnDialog(Of LoadDialog)(Sub(f) Find(Of Button)(f, "btnAceptar").PerformClick())
                    principal.AcercaDeToolStripMenuItem.PerformClick()
                    Assert.Single(abiertos)
                    Assert.False(abiertos(0).ModoCarga)
                End Sub)
    End Sub

    <Fact>
    Public Sub DatosDeIdentificacion_EditarContactoValidaElCorreoObligatorio()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    principal.TreeView1.SelectedNode = BuscarNodo(principal.TreeView1.Nodes, 1)
                    Assert.True(principal.UsrDatos1.Visible)
                    Dim avisos As New List(Of String)
                    Dim contacto = OnDialog(Of ContactForm)(Sub(f)
                                                                ' avisos is replaced inside the handler, so the
                                                                ' asserts after ClickLink read the list armed just
                                                                ' before Aceptar, which answers the warning about
                                                                ' the missing e-mail.
                                                                avisos = Responder(DialogResult.OK)
                                                                f.btnAceptar.PerformClick()
                                                                Application.DoEvents()
                                                                ' Still visible after DoEvents means the validation
                                                                ' kept the dialog open; Cancel then closes it.
                                                                Assert.True(f.Visible)
                                                                f.btnCancelar.PerformClick()
                                                            End Sub)
                    ClickLink(principal.UsrDatos1.lnkModificar)
                    Assert.Single(contacto)
                    Assert.Single(avisos)
                    Assert.Equal(DialogResult.Cancel, contacto(0).DialogResult)
                End Sub)
    End Sub

    <Fact>
    Public Sub Guardar_BarraYMenu_TerminanEnElAvisoDelProgramaYReactivanLaVentana()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    ' One Responder answers both message boxes here, as the count of 2 checks.
                    Dim avisos = Responder(DialogResult.OK)
                    principal.SaveToolStripButton.PerformClick()
                    principal.GuardarToolStripMenuItem.PerformClick()
                    ' El guardado escribe en tablas de nombre oculto: el propio programa muestra el error
                    Assert.Equal(2, avisos.Count)
                    Assert.All(avisos, Sub(t) Assert.StartsWith("Error al insertar la fila", t))
                    ' After the failed save the loading panel is hidden and both bars are enabled
                    ' again, so the window is not left locked.
                    Assert.False(principal.pnlCarga.Visible)
                    Assert.True(principal.MenuStrip.Enabled And principal.ToolStrip.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub GuardarComo_SinModeloCargado_AvisaYNoPideNombre()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    Dim avisos = Responder(DialogResult.OK)
                    principal.GuardarComoOtroModeloToolStripMenuItem.PerformClick()
                    principal.ToolStripButton1.PerformClick()
                    Assert.Equal({"El modelo no está cargado.", "El modelo no está cargado."}, avisos)
                    ' No ModelNameDialog2 among the open forms shows that the missing model is
                    ' checked before any name is asked.
                    Assert.Empty(Application.OpenForms.OfType(Of ModelNameDialog2)())
                End Sub)
    End Sub

    <Fact>
    Public Sub NombreDelModelo_AceptaUnNombreValidoYRechazaElVacio()
        RunOnUi(Sub()
                    Dim avisos = Responder(DialogResult.OK)
                    ' Show, not ShowDialog, keeps the test running so it can click and inspect;
                    ' with only Nombre set and the text box untouched, the first Aceptar raises
                    ' one warning and leaves the dialog open.
                    Dim dialogo As New ModelNameDialog2 With {.Nombre = "Anterior"}
                    dialogo.Show()
                    dialogo.btnAceptar.PerformClick()
                    Assert.Single(avisos)
                    Assert.True(dialogo.Visible)
                    dialogo.CCajaTexto1.Texto = "Nuevo modelo"
                    dialogo.btnAceptar.PerformClick()
                    Assert.Equal(DialogResult.Yes, dialogo.DialogResult)
                End Sub)
    End Sub

    <Fact>
    Public Sub Cerrar_PreguntaYCancelarDejaLaPagina()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    principal.TreeView1.SelectedNode = BuscarNodo(principal.TreeView1.Nodes, 3)
                    ' Cancel on the single question leaves page 3 and its UsrOficinasE1 in place.
                    Dim preguntas = Responder(DialogResult.Cancel)
                    principal.CerrarToolStripMenuItem.PerformClick()
                    ' Con No, el cierre relee el esquema (nombres ocultos) y se queda en su Catch
                    Assert.Single(preguntas)
                    Assert.True(principal.UsrOficinasE1.Visible)
                    Assert.Equal(3, AppGlobals.Pagina)
                End Sub)
    End Sub

    <Fact>
    Public Sub ListaDeErrores_ElBotonCerrarLaCierra()
        RunOnUi(Sub()
                    Dim vistos = OnDialog(Of ErrorListForm)(Sub(f) f.btnCancelar.PerformClick())
                    Dim lista As New ErrorListForm With {.ListaErrores = New ArrayList From {"""APARTADO", "Falta un dato"}}
                    ' ShowDialog blocks until the handler registered above presses btnCancelar, so
                    ' its return value is that button's result.
                    Assert.Equal(DialogResult.Cancel, lista.ShowDialog())
                    Assert.Single(vistos)
                End Sub)
    End Sub

    <Fact>
    Public Sub Ayuda_ElManualQueNoEstaMuestraSuRuta()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    Dim avisos = Responder(DialogResult.OK)
                    principal.ManualDeLaAplicaciónToolStripMenuItem.PerformClick()
                    principal.HelpToolStripButton.PerformClick()
                    ' Both the menu item and the toolbar button report the missing manual with a
                    ' path under StartupPath.
                    Assert.Equal(2, avisos.Count)
                    Assert.All(avisos, Sub(t) Assert.Contains(Application.StartupPath, t))
                End Sub)
    End Sub

    <Fact>
    Public Sub Salir_PreguntaYCierraLaVentana()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    Dim preguntas = Responder(DialogResult.No)
                    principal.SalirToolStripMenuItem.PerformClick()
                    ' On the home page, No to the question leaves the window open.
                    Assert.True(principal.Visible)
                    ' Con un modelo a la vista, Sí guarda antes de salir; si el guardado falla, la ventana sigue abierta
                    principal.TreeView1.SelectedNode = BuscarNodo(principal.TreeView1.Nodes, 3)
                    Dim avisos = Responder(DialogResult.Yes)
                    principal.SalirToolStripMenuItem.PerformClick()
                    ' Two boxes: the exit question and the save error that Yes triggers, after
                    ' which the window stays visible.
                    Assert.Equal(2, avisos.Count)
                    Assert.StartsWith("Error al insertar la fila", avisos(1))
                    Assert.True(principal.Visible)
                    ' ShowHomePage is private, so it is called through reflection with Instance
                    ' and NonPublic to return to the home page, where Yes closes the window after
                    ' a single question.
                    GetType(MainForm).GetMethod("ShowHomePage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(principal, Nothing)
                    preguntas = Responder(DialogResult.Yes)
                    principal.SalirToolStripMenuItem.PerformClick()
                    Assert.Single(preguntas)
                    Assert.False(principal.Visible)
                End Sub)
    End Sub

    ' Contesta el siguiente MessageBox con el resultado dado y devuelve el texto de cada uno contestado.
    Private Shared Function Responder(ByVal resultado As DialogResult) As List(Of String)
        Dim textos As New List(Of String)
        ' Forms that are not MessageBoxForm are ignored, so this can run beside other OnDialog
        ' handlers; setting DialogResult on a modal form closes it with that result.
        OnDialog(Of Form)(Sub(f)
                                           If f.GetType().Name <> "MessageBoxForm" Then Return
                                           textos.Add(TextoDe(f))
                                           f.DialogResult = resultado
                                       End Sub, True)
        Return textos
    End Function

    ''' <summary>
    ''' Depth-first search over all levels; nodes without a Tag are skipped but their children are
    ''' still searched, and Nothing comes back when no node has that page.
    ''' </summary>
    Private Shared Function BuscarNodo(ByVal nodos As TreeNodeCollection, ByVal pagina As Integer) As TreeNode
        For Each n As TreeNode In nodos
            If n.Tag IsNot Nothing AndAlso CInt(n.Tag) = pagina Then Return n
            Dim hijo = BuscarNodo(n.Nodes, pagina)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function
End Class
