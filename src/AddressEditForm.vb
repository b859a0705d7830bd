''' <summary>
''' Dialog that gathers an address and contact phones, checks the fields and saves them through
''' AppGlobals.Declaracion. When ModoEditar is True it updates the record whose id is shown in
''' CEtiquetaId; otherwise it adds a new record and writes the returned id into that label. Picking
''' "S/N" as the numbering clears and disables the house number. Accept closes the form with Yes
''' only after a successful save, and keeps it open with an error box otherwise; Cancel closes with
''' Cancel.
''' </summary>
Public Class AddressEditForm

#Region "Métodos de Evento Privados"
    Private Sub AddressEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

#Region "Campos Privados"
#End Region

#Region "Propiedades Publicas"
    ''' <summary>
    ''' Read only when Accept is clicked, to choose update (True) or insert (False, the default).
    ''' </summary>
    Public ModoEditar As Boolean = False
#End Region

#Region "Atributos Privados"

#End Region

#Region "Métodos Publicos"
#End Region

#Region "Métodos de Evento Privados"
    ''' <summary>
    ''' With "S/N" the house number is optional, emptied and locked. Any other choice makes it
    ''' required again, but the cleared text is not restored.
    ''' </summary>
    Private Sub cbNumeracion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNumeracion.SelectedIndexChanged
        With UcCajaTextoNumericoCasa
            If cbNumeracion.SelectedItem = "S/N" Then
                .Obligatorio = False
                .Texto = String.Empty
                .Enabled = False
            Else
                .Obligatorio = True
                .Enabled = True
            End If
        End With
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' Each control returns an empty string when valid, so the joined text is empty only if
        ' every check passes. An empty numbering selection adds the text "S/N", which also blocks
        ' the save.
        Dim Mensaje As String = _
                    CComboDescriptoraTipoVia.GetErrorMessage + CCajaTextoVia.GetErrorMessage & IIf(cbNumeracion.SelectedItem = String.Empty, "S/N", String.Empty) & _
                    UcCajaTextoNumericoCasa.GetValidationMessage & CCajaTextoCp.GetErrorMessage & CComboDescriptoraProvincia.GetErrorMessage & CCajaTextoMunicipio.GetErrorMessage
        Select Case Mensaje
            Case String.Empty
                Try
                    If ModoEditar Then
                        AppGlobals.Declaracion.UpdateRowById(CEtiquetaId.Texto, chksocial.Checked, chkNotificaciones.Checked, CCajaTextoCp.Texto, _
                                CComboDescriptoraProvincia.Valor, CCajaTextoMunicipio.Texto, _
                                CComboDescriptoraTipoVia.Valor, CCajaTextoVia.Texto, cbNumeracion.SelectedItem, _
                               UcCajaTextoNumericoCasa.Texto, CCajaTextoCalificador.Texto, CCajaTextoBloque.Texto, _
                                  CCajaTextoPortal.Texto, CCajaTextoEscalera.Texto, CCajaTextoPlanta.Texto, _
                                  CCajaTextoPuerta.Texto, CCajaTextoComplementarios.Texto, CCajaTextoLocalidad.Texto, _
                                 CCajaTextoFijo.Texto, CCajaTextoMovil.Texto)
                    Else
                        ' The new record's id is kept in the label.
                        CEtiquetaId.Texto = AppGlobals.Declaracion.AddRecordAndGetId(chksocial.Checked, chkNotificaciones.Checked, CCajaTextoCp.Texto, _
                                             CComboDescriptoraProvincia.Valor, CCajaTextoMunicipio.Texto, _
                                             CComboDescriptoraTipoVia.Valor, CCajaTextoVia.Texto, cbNumeracion.SelectedItem, _
                                            UcCajaTextoNumericoCasa.Texto, CCajaTextoCalificador.Texto, CCajaTextoBloque.Texto, _
                                               CCajaTextoPortal.Texto, CCajaTextoEscalera.Texto, CCajaTextoPlanta.Texto, _
                                               CCajaTextoPuerta.Texto, CCajaTextoComplementarios.Texto, CCajaTextoLocalidad.Texto, _
                                              CCajaTextoFijo.Texto, CCajaTextoMovil.Texto)
                    End If
                    ' Yes tells the caller a record was written. Cancel is used for the Cancel
                    ' button.
                    DialogResult = DialogResult.Yes
                    Close()
                Catch ex As Exception
                    ' Any error thrown by the save is shown, and the form stays open for
                    ' correction.
                    MessageBox.Show(ex.Message, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CComboDescriptoraTipoVia.Focus()
                End Try

            Case Else
                MessageBox.Show(Mensaje, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CComboDescriptoraTipoVia.Focus()
        End Select
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
#End Region

End Class
