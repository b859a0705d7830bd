''' <summary>
''' Dialog that edits a transparency flag, an internet text and a validity date. Callers set
''' haytransparencia, Internet and fecha before showing it, and Load copies them into the controls.
''' Toggling the checkbox clears both inputs and makes them enabled and required only while it is
''' checked. Accept validates the inputs and passes the values to AppGlobals.Declaracion.vf, then
''' closes with DialogResult.Yes; Cancel closes with Cancel.
''' </summary>
Public Class DeclarationForm
    Public haytransparencia As Boolean = True
    Public Internet As String = ""
    Private Sub DeclarationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set before filling the boxes, so any clearing done by the CheckedChanged handler happens
        ' first and the values below stay.
        Me.chkTrasparencia.Checked = Me.haytransparencia
        Me.CCajaTextoInternet.Texto = Internet
        Me.CCajaTextoFechaVigencia.Fecha = fecha
        Me.CCajaTextoInternet.Focus()
    End Sub
    Private Sub Transparencia(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTrasparencia.CheckedChanged
        Me.CCajaTextoInternet.Texto = ""
        Me.CCajaTextoInternet.Enabled = Me.chkTrasparencia.Checked
        Me.CCajaTextoInternet.Obligatorio = Me.chkTrasparencia.Checked
        Me.CCajaTextoFechaVigencia.Fecha = ""
        Me.CCajaTextoFechaVigencia.Enabled = Me.chkTrasparencia.Checked
        Me.CCajaTextoFechaVigencia.Obligatorio = Me.chkTrasparencia.Checked
    End Sub
    Public fecha As String = ""
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' An empty combined message means both boxes passed their checks.
        Dim Msg As String = Me.CCajaTextoInternet.GetErrorMessage() + Me.CCajaTextoFechaVigencia.GetErrorMessage()

        If Msg <> "" Then
            MessageBox.Show(Msg, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.CCajaTextoInternet.Focus()
        Else
            Try
                If chkTrasparencia.Checked Then
                    ' CStr formats the date with the current culture's settings.
                    AppGlobals.Declaracion.vf(Me.chkTrasparencia.Checked, Me.CCajaTextoInternet.Texto, CStr(Me.CCajaTextoFechaVigencia.FechaDate))

                Else
                    ' When unchecked, empty values are sent whatever the boxes hold.
                    AppGlobals.Declaracion.vf(False, "", "")
                End If
                Me.DialogResult = DialogResult.Yes
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.CCajaTextoInternet.Focus()
            End Try
        End If
    End Sub
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
