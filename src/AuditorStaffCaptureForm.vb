''' <summary>
''' Modal capture dialog for an auditor's personal data and up to three periods. Accepting joins the
''' validation text of every control and closes with OK only when all of it is empty; the caller
''' then reads the field values. ModoEditar must be set before showing, because the Load handler
''' uses it to lock the identifying document box.
''' </summary>
Public Class AuditorStaffCaptureForm

    Public ModoEditar As Boolean = False

    Private Sub AuditorStaffCaptureForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'En modificación el documento identifica a la persona
        CCajaTextoDocumento1.Enabled = Not ModoEditar
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' The ROAC box and the period and check controls expose GetValidationMessage instead of
        ' GetErrorMessage, but every result is concatenated the same way; all checks run before
        ' deciding.
        Dim Mensaje As String = CCajaTextoDocumento1.GetErrorMessage() & CCajaTextoROACa1.GetValidationMessage() & CCajaTextoNombre.GetErrorMessage() & CCajaTextoApellidos.GetErrorMessage() & _
                    CComboDescriptora1.GetErrorMessage() & CCajaPeriodo1.GetValidationMessage() & CCajaPeriodoCheck1.GetValidationMessage() & _
                    CComboDescriptora2.GetErrorMessage() & CCajaPeriodo2.GetValidationMessage() & CCajaPeriodoCheck2.GetValidationMessage() & _
                    CComboDescriptora3.GetErrorMessage() & CCajaPeriodo3.GetValidationMessage() & CCajaPeriodoCheck3.GetValidationMessage()
        If Mensaje = String.Empty Then
            DialogResult = DialogResult.OK
            Close()
        Else
            MessageBox.Show(Mensaje, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus always goes to the name box, not to the field that failed.
            CCajaTextoNombre.Focus()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
