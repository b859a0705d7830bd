''' <summary>
''' A dialog that, on btnAceptar, saves three text values through
''' AppGlobals.Declaracion.UpdateRecord and closes with Yes, or shows the validation or update error
''' and stays open. TextChanged keeps exactly one of two boxes Obligatorio.
''' </summary>
Public Class ContactForm

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CCajaTextoWeb_TextChanged() Handles CCajaTextoWeb.TextChanged

        ' An empty CCajaTextoWeb makes CCajaTextoEMail the Obligatorio one, and any text swaps the
        ' flags.
        If CCajaTextoWeb.Texto = String.Empty Then
            Me.CCajaTextoEMail.Obligatorio = True
            CCajaTextoWeb.Obligatorio = False
        Else
            CCajaTextoEMail.Obligatorio = False
            CCajaTextoWeb.Obligatorio = True
        End If

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' The joined message is empty only when neither box reports an error; CCajaTextoFax is not
        ' checked.
        Dim texto As String = Me.CCajaTextoEMail.GetErrorMessage() + Me.CCajaTextoWeb.GetErrorMessage()

        If texto <> String.Empty Then
            MessageBox.Show(texto, StringDecoder.DecodeString("9urz0bGoaw=="), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.CCajaTextoEMail.Focus()
        Else
            Try
                ' If UpdateRecord throws, DialogResult and Close are skipped, so the dialog stays
                ' open.
                AppGlobals.Declaracion.UpdateRecord(Me.CCajaTextoWeb.Texto, Me.CCajaTextoEMail.Texto, Me.CCajaTextoFax.Texto)

                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, StringDecoder.DecodeString("9urz0bGoaw=="), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.CCajaTextoEMail.Focus()
            End Try
        End If

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
