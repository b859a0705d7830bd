' A dialog where the caller sets Tipo, Lugar and Fecha before showing it, and Load copies them
' into the combo and the two fields. Choosing 1 in the combo enables and requires the internet
' text and validity date; any other value disables and clears them. Accept validates both fields,
' saves through SaveRecord and closes with DialogResult.Yes, while Cancel closes with Cancel.
Imports App.Configuration
Imports App.Controls.AppGlobals.Declaracion
Public Class DescriptorDateDialog
    Public Sub New()

        ' This call is required by designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Defaults to 2, one of the values saved with empty text and date.
    ''' </summary>
    Public Tipo As Integer = 2
    Public Lugar As String = ""
    Public Fecha As String = ""

    Private Sub FrmAcción_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CComboDescriptora1.Valor = Tipo
        CCajaTextoInternet.Texto = Lugar
        CCajaTextoFechaVigencia.Fecha = Fecha


    End Sub

    Private Sub CComboDescriptora1_Cambiado(ByVal valor As Object) Handles CComboDescriptora1.EvtCambiado

        ' Clearing here means switching from 1 to 0 and back to 1 leaves both fields empty.
        If (valor <> 1) Then
            CCajaTextoFechaVigencia.Obligatorio = False
            CCajaTextoFechaVigencia.Enabled = False
            CCajaTextoFechaVigencia.Fecha = ""
            CCajaTextoInternet.Obligatorio = False
            CCajaTextoInternet.Enabled = False
            CCajaTextoInternet.Texto = ""
        Else
            CCajaTextoFechaVigencia.Obligatorio = True
            CCajaTextoFechaVigencia.Enabled = True
            CCajaTextoInternet.Obligatorio = True
            CCajaTextoInternet.Enabled = True
        End If

    End Sub

    'Ejecuta la acción
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        'Pruebas preeliminares
        Try

            ' The check runs only when the chosen value differs from the starting Tipo; any
            ' exception in it is swallowed, so validation and saving still go ahead.
            If CComboDescriptora1.Valor <> Tipo Then
                If My.Forms.MainForm.UsrRed1.CListview1.ListView1.Items.Count > 0 Then

                    MessageBox.Show("No existe ningún elemento seleccionado para realizar la acción", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CComboDescriptora1.Focus()
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try

        'Validaciones
        Dim Pruebas As String = CCajaTextoInternet.GetErrorMessage() & CCajaTextoFechaVigencia.GetErrorMessage()
        ' Both fields' messages are joined, so an empty result means both passed.
        If Pruebas <> "" Then
            MessageBox.Show(Pruebas, "Error validaciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CCajaTextoInternet.Focus()
        Else
            Try
                ' A value outside 0, 1 and 2 saves nothing, yet the dialog still closes with Yes.
                Select Case CComboDescriptora1.Valor

                    Case 0, 2
                        AppGlobals.Declaracion.SaveRecord(CComboDescriptora1.Valor, "", "")
                    Case 1
                        AppGlobals.Declaracion.SaveRecord(CComboDescriptora1.Valor, CCajaTextoInternet.Texto, CCajaTextoFechaVigencia.FechaDate)

                End Select

                DialogResult = Windows.Forms.DialogResult.Yes
                Close()
            Catch ex As Exception
                ' On a save failure the dialog stays open so the user can correct the data.
                MessageBox.Show(ex.Message, "Problema con los datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTextoInternet.Focus()
            End Try
        End If


    End Sub

    'Cancela la operación
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

End Class
