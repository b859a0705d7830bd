''' <summary>
''' Dialog that collects a taxpayer record and adds it to the shared AppGlobals.Declaracion for year
''' 2018. On Load it appends the year to a label and limits the period box to dates from 2017
''' through 2018. Accept joins every control's error message and adds the record only when the
''' joined text is empty, then closes with Yes. Cancel closes with Cancel and adds nothing.
''' </summary>
Public Class TaxpayerDataDialog
    Private Sub TaxpayerDataDialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblejercicio.Text &= (2018).ToString

        ' The limits are day/month/year strings, giving the range 01/01/2017 to 31/12/2018.
        CCajaPeriodo1.FechaMinima = "01/01/" & 2017
        CCajaPeriodo1.FechaMaxima = "31/12/" & 2018

    End Sub
    ''' <summary>
    ''' Evento Aceptar y crear o modificar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' One non-empty message is enough to send control to Case Else, which shows all messages
        ' together.
        Dim Errores As String = CCajaTextoROACa1.GetErrorMessage() & CCajaTextoDocumento1.GetErrorMessage() & CCajaTextoNombre.GetErrorMessage() & CCajaTextoApellidos.GetErrorMessage() & CCajaPeriodo1.GetValidationMessage()
        Select Case Errores
            Case ""
                Try

                    ' An exception from CDate or AddRecord goes to the Catch block, which leaves
                    ' the dialog open.
                    AppGlobals.Declaracion.AddRecord(AppGlobals.NombreModelo, CCajaTextoROACa1.Texto, CCajaTextoDocumento1.Texto, CType(CCajaTextoDocumento1.TipoDocumento, QueryBuilder.RecordKind), CCajaTextoNombre.Texto, CCajaTextoApellidos.Texto, 2018, CDate(CCajaPeriodo1.Desde), CDate(CCajaPeriodo1.Hasta))
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                    ' This is set only after AddRecord returns without throwing.
                    AppGlobals.CargaPrincipal = True
                    Me.Close()

                Catch ex As Exception

                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CCajaTextoROACa1.Focus()

                End Try
            Case Else
                MessageBox.Show(Errores, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTextoROACa1.Focus()
        End Select

    End Sub
    ''' <summary>
    ''' Evento cancelar y no crear ni modificar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
