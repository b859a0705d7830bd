''' <summary>
''' Dialog for capturing an audited entity's report data. In edit mode, Load keeps the original name
''' in the name box's Tag and selects the account-report combo from the stored id; the combo's
''' change event then writes its id and text back to labels. The constitution checkbox drives
''' RefreshConstitution, which clears and disables the prior-year fields and then calls
''' RefreshThresholds, so every enabled figure becomes mandatory. Accept joins the messages of all
''' controls and closes with OK only when none remain.
''' </summary>
Public Class ReportEntryForm

    Public ModoEditar As Boolean = False

    Private Sub ReportEntryForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If ModoEditar Then
            'La denominación original, para cambiarla también en las demás listas
            CCajaTextoDenominacion.Tag = CCajaTextoDenominacion.Texto
            ' Reads the stored id from its label, so the caller must fill the labels before the
            ' form loads.
            CComboDescriptoraInformeCuentas.Valor = CEtiquetaIdInformeDeCuentas.Texto
        End If
        ' Runs in both modes so that a stored constitution flag disables the prior-year fields
        ' from the first display.
        RefreshConstitution()
    End Sub

    Private Sub CComboDescriptoraInformeCuentas_EvtCambiado(ByVal valor As Object) Handles CComboDescriptoraInformeCuentas.EvtCambiado
        CEtiquetaIdInformeDeCuentas.Texto = CStr(valor)
        ' An empty value clears the text label rather than showing the combo's text. IIf evaluates
        ' both branches, so the combo text is read either way.
        CEtiquetaInformeDeCuentas.Texto = IIf(CStr(valor) = "", "", CComboDescriptoraInformeCuentas.Texto).ToString
    End Sub

    Private Sub chkConstitucion_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkConstitucion.CheckedChanged
        RefreshConstitution()
    End Sub

    'En el ejercicio de constitución no hay datos del ejercicio anterior
    Public Sub RefreshConstitution()
        Dim hayAnterior As Boolean = Not chkConstitucion.Checked
        ' Clearing before disabling means disabled boxes carry no old values into validation or
        ' the saved record.
        If Not hayAnterior Then
            chkParticipesAnterior.Checked = False
            UcCajaTextoNumericoCifraAnterior.Texto = ""
            UcCajaTextoNumericoPlantillaAnterior.Texto = ""
            UcCajaTextoNumericoCifraActivoAnterior.Texto = ""
        End If
        chkParticipesAnterior.Enabled = hayAnterior
        UcCajaTextoNumericoCifraAnterior.Enabled = hayAnterior
        UcCajaTextoNumericoPlantillaAnterior.Enabled = hayAnterior
        UcCajaTextoNumericoCifraActivoAnterior.Enabled = hayAnterior
        ' Called last so that Obligatorio follows the Enabled values just set.
        RefreshThresholds()
    End Sub

    'Las cifras de cada ejercicio que cuenta son obligatorias
    Public Sub RefreshThresholds()
        For Each caja As NumericTextBox In New NumericTextBox() {UcCajaTextoNumericoCifraAuditado, UcCajaTextoNumericoPlantillaAuditado, UcCajaTextoNumericoCifraActivo, _
                                                                  UcCajaTextoNumericoCifraAnterior, UcCajaTextoNumericoPlantillaAnterior, UcCajaTextoNumericoCifraActivoAnterior}
            ' For example, with constitution checked the three prior-year boxes are disabled and
            ' so not mandatory, while the three current-year boxes stay mandatory.
            caja.Obligatorio = caja.Enabled
        Next
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' The controls expose different check methods (GetErrorMessage, GetValidationMessage,
        ' GetValidationError, GetRequiredMessage), but all return text that is concatenated, so an
        ' empty result means every check passed.
        Dim Mensaje As String = CCajaTextoDocumento1.GetErrorMessage() & CCajaTextoDenominacion.GetErrorMessage() & CComboDescriptoraInformeCuentas.GetErrorMessage() & _
                    CCajaTextoFecha1EjercicoAuditado.GetErrorMessage() & CCajaTextoFechaCierreAuditado.GetErrorMessage() & CCajaTextoFechaEjercicioFinal.GetErrorMessage() & _
                    CEntidad1.GetValidationMessage() & CComboDescriptoraEmisoraValores.GetErrorMessage() & _
                    UcCajaTextoNumericoCifraAuditado.GetValidationMessage() & UcCajaTextoNumericoCifraAnterior.GetValidationMessage() & _
                    UcCajaTextoNumericoPlantillaAuditado.GetValidationMessage() & UcCajaTextoNumericoPlantillaAnterior.GetValidationMessage() & _
                    UcCajaTextoNumericoCifraActivo.GetValidationMessage() & UcCajaTextoNumericoCifraActivoAnterior.GetValidationMessage() & _
                    CComboDescriptoraTipoTrabajo.GetErrorMessage() & CCajaTextoFechaEmisionInforme.GetErrorMessage() & _
                    CCajaTextoROACa1.GetValidationMessage() & CCajaTextoFirmante.GetErrorMessage() & CCoAuditoria1.GetValidationError() & _
                    CComboDescriptoraTipoOpinion.GetErrorMessage() & CComboDescriptoraProvincia.GetErrorMessage() & _
                    UcCajaTextoNumericoFAuditoria.GetValidationMessage() & UcCajaTextoNumericoHAuditoria.GetValidationMessage() & COtroTipoDeTrabajo1.GetRequiredMessage()
        If Mensaje = String.Empty Then
            DialogResult = DialogResult.OK
            Close()
        Else
            MessageBox.Show(Mensaje, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus always returns to the name box, whichever field failed.
            CCajaTextoDenominacion.Focus()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
