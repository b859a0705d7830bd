Public Class SystemHelper

    Public Shared Function TryKillExistingProcess() As Boolean
        Try
            Dim oExl As Object = CreateObject("excel.application", "")
            Dim procesos() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(StringDecoder.DecodeString("@Ŝɀ͇э"))
            procesos(procesos.Length - 1).Kill()
            TryKillExistingProcess = True
        Catch ex As Exception
        End Try
    End Function
    Public Shared Sub KillProcess()
        Dim procesos() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(StringDecoder.DecodeString("@Ŝɀ͇э"))
        If procesos.Length > 0 Then procesos(procesos.Length - 1).Kill()

    End Sub
    ''' <summary>
    ''' Rellena un combo con los datos de un DataTable
    ''' </summary>
    ''' <param name="Cbo_a_rellenar">El combo que se desea rellenar</param>
    ''' <param name="valores">Un datatable, cuyas dos primeras columnas serán la descripción y 
    ''' el valor del combo</param>
    ''' <param name="dato_seleccionado">Dato del item que se desea seleccionar</param>
    ''' <remarks></remarks>
    Public Shared Sub BindComboBox(ByRef Cbo_a_rellenar As ComboBox, ByVal valores As DataTable, Optional ByVal dato_seleccionado As Object = 0)
        Dim bs As New BindingSource
        bs.DataSource = valores
        With Cbo_a_rellenar
            .DataSource = bs
            .DisplayMember = StringDecoder.DecodeString("")
            .ValueMember = StringDecoder.DecodeString("Hŧɸ")
            'Asignarmos el dato seleccionado
            .SelectedValue = dato_seleccionado
        End With
    End Sub

    ''' <summary>
    ''' Función que seleccionará un nodo de un TreeView con un tag específico
    ''' </summary>
    ''' <param name="arbol">El componente TreeView del arbol</param>
    ''' <param name="id_texto_buscado">El id o string que busca en la propiedad Tag de
    ''' cada nodo del árbol</param>
    ''' <remarks></remarks>
    Public Shared Sub SelectTreeNodeByTag(ByRef arbol As TreeView, ByVal id_texto_buscado As String)
        Dim nodo As TreeNode
        For Each nodo In arbol.Nodes
            If nodo.Tag = id_texto_buscado Then arbol.SelectedNode = nodo
            FindNodeByTag(arbol, nodo, id_texto_buscado)
        Next
    End Sub

    ''' <summary>
    ''' Función recursiva que buscará en cada nivel el elemento indicado
    ''' </summary>
    ''' <param name="arbol">El componente TreeView del arbol</param>
    ''' <param name="node">El nodo en el cuál esta buscando</param>
    ''' <param name="id_texto_buscado">El id o string que busca en la propiedad Tag de
    ''' cada nodo del árbol</param>
    ''' <remarks></remarks>
    Private Shared Sub FindNodeByTag(ByRef arbol As TreeView, ByVal node As TreeNode, ByVal id_texto_buscado As String)
        Try
            Dim child As TreeNode
            For Each child In node.Nodes
                'Si lo ha encontado, sale del bucle
                If child.Tag = id_texto_buscado Then
                    'Asigna este nodo como el seleccionado
                    arbol.SelectedNode = child
                    Exit Sub
                Else
                    'Sin no lo ha encontrado, lo busca en los hijos
                    FindNodeByTag(arbol, child, id_texto_buscado)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString, StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Sub CenterPanel(ByRef k As Panel)
        With k
            .Top = (.Parent.ClientSize.Height - .Height) \ 2
            .Left = (.Parent.ClientSize.Width - .Width) \ 2
        End With
    End Sub

    ''' <summary>
    ''' Abre un archivo
    ''' </summary>
    ''' <param name="ruta_archivo">La ruta que arranca a partir del directorio del programa</param>
    ''' <remarks></remarks>
    Public Shared Sub OpenAppFile(ByVal ruta_archivo As String)
        Dim Ruta As String = Application.StartupPath & ruta_archivo
        Try
            'Arranca el navegador con la dirección indicada
            System.Diagnostics.Process.Start(Ruta)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString & ": " & Ruta)
        End Try
    End Sub

    ''' <summary>
    ''' Abre una página web
    ''' </summary>
    ''' <param name="pagina">Dirección de la página</param>
    ''' <remarks></remarks>
    Public Shared Sub OpenPath(ByVal pagina As String)
        System.Diagnostics.Process.Start(pagina)

    End Sub

    ''' <summary>
    ''' Devuelve un mes a partir de su número
    ''' </summary>
    ''' <param name="i">Número del mes</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetMonthName(ByVal i As Integer) As String
        Dim meses() As String = {ChrW(0), ChrW(0), ChrW(0), ChrW(0), StringDecoder.DecodeString("DŦɱͫѭ"), StringDecoder.DecodeString("IŢɻͮ"), StringDecoder.DecodeString("OűɭͫѮ"), StringDecoder.DecodeString("OűɯͫѮ"), StringDecoder.DecodeString("OűɯͫѮ"), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0)}
        Return meses(i + 1)
    End Function

End Class
