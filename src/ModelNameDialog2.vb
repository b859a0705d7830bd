''' <summary>
''' Dialog that validates the name typed in CCajaTexto1 and answers through DialogResult: Yes only
''' for a valid name different from Nombre, which the caller sets beforehand; Cancel otherwise.
''' </summary>
Public Class ModelNameDialog2
    Public Nombre As String
#Region "Navegacion"
    Private Sub ModelNameDialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim Mensaje As String = CCajaTexto1.GetErrorMessage()
        Select Case Mensaje
            Case ""
                ' An unchanged name counts as Cancel, so callers see Yes only for a new value.
                If CCajaTexto1.Texto <> Nombre Then
                    DialogResult = Windows.Forms.DialogResult.Yes
                Else
                    DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                Me.Close()
            Case Else
                ' On a validation error the dialog stays open and focus returns to the text box.
                MessageBox.Show(Mensaje, "Atencion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTexto1.Focus()
        End Select
    End Sub
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
