Imports System.Threading

' Ayudas de las pruebas: cada prueba corre en su propio hilo STA, como el programa, y cierra ella misma
' los diálogos modales que abre.
Public Module UiHelpers

    ' Ejecuta la prueba en un hilo STA propio y devuelve su excepción, si la hubo.
    Public Sub RunOnUi(ByVal prueba As Action)
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Try
                                       Dim errores As New List(Of Exception)
                                       AddHandler Application.ThreadException, Sub(s, e) errores.Add(e.Exception)
                                       prueba()
                                       If errores.Count > 0 Then Throw errores(0)
                                   Catch ex As Exception
                                       fallo = ex
                                   Finally
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           f.Dispose()
                                       Next
                                   End Try
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.IsBackground = True
        hilo.Start()
        If Not hilo.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("La prueba no terminó")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    ' Cuando se abra un formulario modal del tipo T (o cualquiera si T es Form), le aplica la acción una vez
    ' (o a cada uno, con siempre); deja de atender los anteriores. Devuelve la lista de formularios tratados, para comprobar que el diálogo se abrió.
    <ThreadStatic> Private ultimo As System.Windows.Forms.Timer

    Public Function OnDialog(Of T As Form)(ByVal accion As Action(Of T), Optional ByVal siempre As Boolean = False) As List(Of T)
        Dim vistos As New List(Of T)
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 100}
        If ultimo IsNot Nothing Then ultimo.Stop()
        ultimo = reloj
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If TypeOf f Is T AndAlso f.Modal AndAlso f.Visible AndAlso Not vistos.Contains(CType(f, T)) Then
                                           If Not siempre Then reloj.Stop()
                                           vistos.Add(CType(f, T))
                                           ' tras el tic: la acción puede abrir otro bucle modal
                                           f.BeginInvoke(New MethodInvoker(Sub() accion(CType(f, T))))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Return vistos
    End Function

    ' Busca un control por nombre dentro de un formulario o control.
    Public Function Find(Of T As Control)(ByVal raiz As Control, ByVal nombre As String) As T
        Return CType(raiz.Controls.Find(nombre, True).First(), T)
    End Function

    ' Pulsa un enlace como lo haría el usuario (LinkLabel no tiene PerformClick).
    Public Sub ClickLink(ByVal l As LinkLabel)
        Dim lk As LinkLabel.Link = If(l.Links.Count > 0, l.Links(0), New LinkLabel.Link())
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l, New Object() {New LinkLabelLinkClickedEventArgs(lk)})
    End Sub

    ' El texto de un MessageBox de Mono (o el título de cualquier otro formulario).
    Public Function TextoDe(ByVal f As Form) As String
        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(campo Is Nothing, f.Text, CStr(campo.GetValue(f)))
    End Function

    ' Arranca el formulario principal como lo hace My.Application.OnCreateMainForm.
    Public Function StartMainForm() As MainForm
        Dim principal As MainForm = Global.App.Controls.My.MyProject.Forms.MainForm
        ' El esquema se lee con nombres ocultos: la portada muestra InstallErrorForm, que se oculta (cerrarlo termina
        ' el programa), y el aviso de la lista vacía, que se cierra
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                                       If TypeOf f Is InstallErrorForm Then f.Hide() Else If f.GetType().Name = "MessageBoxForm" Then f.Close()
                                   Next
                               End Sub
        reloj.Start()
        principal.Show()
        reloj.Stop()
        Application.DoEvents()
        Return principal
    End Function
End Module
