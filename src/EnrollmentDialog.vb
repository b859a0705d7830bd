''' <summary>
''' A dialog whose checkbox starts from HasAny; on accept it refuses to clear the box while _Cuantos
''' is positive, otherwise passes the box's state to AppGlobals.Declaracion.SetActiveState and
''' closes with Yes.
''' </summary>
Public Class EnrollmentDialog
    Public HasAny As Boolean = True
    ''' <summary>
    ''' The caller sets this before showing the dialog; any value above zero blocks unchecking.
    ''' </summary>
    Public _Cuantos As Integer = 0
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkinscripcion.Checked = HasAny
    End Sub

    Private Sub Form2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        With Panel1
            ' With form width 500 and panel width 400, Left becomes 50; a wider panel gives a
            ' negative value, clamped to 14.
            .Left = (Me.Width - .Width) \ 2
            If .Left < 14 Then
                .Left = 14
            End If
        End With
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If chkinscripcion.Checked = False And _Cuantos > 0 Then
            ' Nothing re-enables the button, so cancel remains the only exit.
            btnAceptar.Enabled = False
            MessageBox.Show("No puedes eliminar la nota, hay notas en el producto", "Sistema de cálculo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Try
                ' If this throws, the dialog stays open and DialogResult is not set to Yes.
                AppGlobals.Declaracion.SetActiveState(chkinscripcion.Checked)
                Me.DialogResult = DialogResult.Yes
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Sistema de cáculo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
