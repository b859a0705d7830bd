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
                    Assert.True(principal.TreeView1.GetNodeCount(True) >= 12)
                End Sub)
    End Sub

    <Fact>
    Public Sub Navegacion_ArbolBotonesYMenuIrA()
        RunOnUi(Sub()
                    Dim principal = StartMainForm()
                    principal.TreeView1.SelectedNode = BuscarNodo(principal.TreeView1.Nodes, 2)
                    Assert.Equal(2, AppGlobals.Pagina)
                    Assert.True(principal.UsrOficinas1.Visible)
                    principal.btnSiguiente.PerformClick()
                    Assert.True(principal.UsrOficinasE1.Visible)
                    principal.btnAnterior.PerformClick()
                    principal.AnteriorToolStripMenuItem.PerformClick()
                    Assert.True(principal.UsrDatos1.Visible)
                    principal.SiguienteToolStripMenuItem.PerformClick()
                    Assert.Equal(2, AppGlobals.Pagina)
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
                    Dim abiertos = OnDialog(Of LoadDialog)(Sub(f) Find(Of Button)(f, "btnAceptar").PerformClick())
                    principal.AcercaDeToolStripMenuItem.PerformClick()
                    Assert.Single(abiertos)
                    Assert.False(abiertos(0).ModoCarga)
                End Sub)
    End Sub

    Private Shared Function BuscarNodo(ByVal nodos As TreeNodeCollection, ByVal pagina As Integer) As TreeNode
        For Each n As TreeNode In nodos
            If n.Tag IsNot Nothing AndAlso CInt(n.Tag) = pagina Then Return n
            Dim hijo = BuscarNodo(n.Nodes, pagina)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function
End Class
