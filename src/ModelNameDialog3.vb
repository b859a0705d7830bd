''' <summary>
''' Dialog that loads a rich-text file from the Datos folder under the startup path and collects a
''' model name. Accepting is allowed while the checkbox is checked; a validation message from the
''' text box is shown instead of closing.
''' </summary>
Public Class ModelNameDialog3

    Private Sub ModelNameDialog3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.LoadFile(Application.StartupPath + "\Datos\Legal01.rtf", RichTextBoxStreamType.RichText)

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim mensaje As String = CCajaTexto1.GetErrorMessage()
        Select Case mensaje
            ' An empty message means the input passed, so only then is the name stored globally
            ' and the dialog closed.
            Case "" : AppGlobals.NombreModelo = CCajaTexto1.Texto : Close()
            Case Else : MessageBox.Show(mensaje, StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto1.Focus() : Return
        End Select
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        btnAceptar.Enabled = CheckBox1.Checked
    End Sub
End Class
