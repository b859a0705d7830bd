''' <summary>
''' Dialog that collects a document, name and address plus a set of checkboxes, then saves one
''' record per checked box through AppGlobals.Declaracion. The caller sets tipoRed and ModoEditar
''' before showing it, because Frm_Load reads both to arrange the controls. On accept, validation
''' messages are joined; only when the result matches the decoded value does saving run, and the
''' dialog closes with DialogResult.Yes.
''' </summary>
Public Class PersonDialog

    Public tipoRed As Integer
    Public ModoEditar As Boolean = False

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only 1 and 2 change the layout; in case 1 only chk5 stays visible, and it is forced on
        ' and locked, so at least one box is checked.
        Select Case tipoRed
            Case 1
                Label1.Visible = False
                lbv1.Visible = False
                chk1.Visible = False
                lbv2.Visible = False
                chk2.Visible = False
                lbv3.Visible = False
                chk3.Visible = False
                lbv4.Visible = False
                chk4.Visible = False
                chk5.Enabled = False
                chk5.Checked = True
                lbv5.BackColor = Color.Beige
            Case 2
                Label1.Visible = True
                lbv1.Visible = True
                chk1.Visible = True
                lbv2.Visible = True
                chk2.Visible = True
                lbv3.Visible = True
                chk3.Visible = True
                lbv4.Visible = True
                chk4.Visible = True
                chk5.Enabled = True
                lbv5.BackColor = Color.White
        End Select

        If ModoEditar Then
            CCajaTextoDocumento1.Enabled = False
        End If

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        Dim resultado As String

        ' The messages are joined in field order, so the error text lists problems in that same
        ' order.
        resultado = CCajaTextoDocumento1.GetErrorMessage() & CCajaTextoNombre.GetErrorMessage() & cadenachecks() & CCajaTextoDomicilio.GetErrorMessage()

        If resultado = StringDecoder.DecodeString("") Then
            Try
                If ModoEditar = False Then
                    ' When not editing, existing records for this document are removed before the
                    ' new ones are added.
                    AppGlobals.Declaracion.DeleteMatching(CCajaTextoDocumento1.Texto)
                End If

                Dim Varchk As System.Windows.Forms.Control
                For Each Varchk In GroupBox1.Controls
                    If TypeOf Varchk Is CheckBox AndAlso CType(Varchk, CheckBox).Checked Then
                        Dim visibi1 As String
                        visibi1 = CStr(CType(Varchk, CheckBox).Tag)
                        ' Each checkbox's Tag must convert to a Byte; if it does not, CByte throws
                        ' and the Catch below reports it.
                        AppGlobals.Declaracion.InsertRecord(CByte(visibi1), CCajaTextoDocumento1.Texto, CType(CCajaTextoDocumento1.TipoDocumento, QueryBuilder.RecordKind), CCajaTextoNombre.Texto, CCajaTextoDomicilio.Texto)
                    End If
                Next

                ' Callers must test for Yes, not OK, to detect a successful save.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTextoNombre.Focus()
            End Try
        Else
            MessageBox.Show(resultado, StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            CCajaTextoNombre.Focus()
        End If

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function cadenachecks() As String
        ' This adds to the validation string; it returns the decoded value only when no checkbox
        ' is checked.
        If chk1.Checked = False And chk2.Checked = False And chk3.Checked = False And chk4.Checked = False And chk5.Checked = False Then
            Return StringDecoder.DecodeString("")
        Else
            Return String.Empty
        End If
    End Function

End Class
