''' <summary>
''' One form serves as both splash screen and About box: ModoCarga decides whether the loading label
''' or the accept button is shown. The title comes from AppGlobals and the version from the assembly
''' information.
''' </summary>
Public Class LoadDialog

    'True: pantalla de carga mientras arranca la aplicación; False: cuadro Acerca de
    Public ModoCarga As Boolean = True

    Private Sub LoadDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblTitulo.Text = AppGlobals.TITULOMDI
        lblVersion.Text = "Versión " & My.Application.Info.Version.ToString()
        ' Exactly one of the two controls is visible, so ModoCarga must be set before the form
        ' loads.
        lblCargando.Visible = ModoCarga
        btnAceptar.Visible = Not ModoCarga
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
