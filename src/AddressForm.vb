''' <summary>
''' Validates and saves an address record from a modal dialog. The accept handler joins the error
''' text of every input control, and only an empty result lets it call AppGlobals.Declaracion. When
''' ModoEditar is set it updates the row identified by CEtiquetaId; otherwise it adds a new row and
''' writes the returned id back into CEtiquetaId. On success the dialog closes with DialogResult.OK.
''' On a validation or save error it shows the message, returns focus to the first address box and
''' stays open.
''' </summary>
Public Class AddressForm

#Region "Propiedades Publicas"
    ''' <summary>
    ''' Must be set by the caller before showing the dialog; when True, accepting updates the
    ''' existing row instead of adding a new one.
    ''' </summary>
    Public ModoEditar As Boolean = False
#End Region

#Region "Métodos de Evento Privados"
    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' Each control contributes only its own message, so the joined string is empty only when
        ' every field passes; all failures appear together, in field order, in one message box.
        Dim Mensaje As String = CCajaTextoDomicilio1.GetErrorMessage & CCajaTextoDomicilio2.GetErrorMessage & CCajaTextoCiudad.GetErrorMessage & _
                    CCajaTextoCp.GetErrorMessage & CCajaTextoEstado.GetErrorMessage & CComboDescriptoraPais.GetErrorMessage & _
                    CCajaTextoFijo.GetErrorMessage & CCajaTextoMovil.GetErrorMessage
        Select Case Mensaje
            Case String.Empty
                Try
                    If ModoEditar Then
                        ' CEtiquetaId.Texto must hold a numeric id here; otherwise CInt throws,
                        ' and the Catch below reports it like any save error.
                        AppGlobals.Declaracion.UpdateRowDetails(CInt(CEtiquetaId.Texto), CCajaTextoDomicilio1.Texto, CCajaTextoDomicilio2.Texto, CCajaTextoCiudad.Texto, _
                                chksocial.Checked, chknotificaciones.Checked, CCajaTextoCp.Texto, CCajaTextoEstado.Texto, CStr(CComboDescriptoraPais.Valor), _
                                CCajaTextoFijo.Texto, CCajaTextoMovil.Texto)
                    Else
                        ' The id returned by AddTrimmedRecord is kept in CEtiquetaId, so the new
                        ' row's id is still on the form after it closes.
                        CEtiquetaId.Texto = CStr(AppGlobals.Declaracion.AddTrimmedRecord(CCajaTextoDomicilio1.Texto, CCajaTextoDomicilio2.Texto, CCajaTextoCiudad.Texto, _
                                chksocial.Checked, chknotificaciones.Checked, CCajaTextoCp.Texto, CCajaTextoEstado.Texto, CStr(CComboDescriptoraPais.Valor), _
                                CCajaTextoFijo.Texto, CCajaTextoMovil.Texto))
                    End If
                    DialogResult = DialogResult.OK
                    Close()
                Catch ex As Exception
                    ' A failed save keeps the dialog open with everything the user typed, so they
                    ' can correct it and accept again.
                    MessageBox.Show(ex.Message, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CCajaTextoDomicilio1.Focus()
                End Try
            Case Else
                MessageBox.Show(Mensaje, "Error de Entrada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTextoDomicilio1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Cancel never touches Declaracion, so nothing is saved even if fields were edited.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
#End Region

End Class
