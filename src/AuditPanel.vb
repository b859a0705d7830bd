''' <summary>
''' A user control in which a checkbox governs a panel of five paired text rows, each pairing a ROAC
''' box with a CCajaTexto box. Panel1 is enabled exactly while the box is checked, and every toggle
''' clears all ten boxes. When focus leaves the control with the box checked, each row is tested for
''' one half filled while the other is empty. Each such case shows an error message and moves focus
''' to the empty box. Callers read the checkbox through IsCoauditChecked and query
''' GetValidationError for a result string.
''' </summary>
Public Class AuditPanel

    Public Function IsCoauditChecked() As Boolean
        ' Reads the checkbox directly; the control keeps no separate flag.
        IsCoauditChecked = chkCoauditoria.Checked
    End Function

    ''' <summary>
    ''' Runs on every toggle in either direction, so unchecking also discards anything already
    ''' typed.
    ''' </summary>
    Private Sub ResetEntries(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCoauditoria.CheckedChanged
        Panel1.Enabled = chkCoauditoria.Checked
        CCajaTextoROAC1.Texto = String.Empty
        CCajaTexto1.Texto = String.Empty
        CCajaTextoROAC2.Texto = String.Empty
        CCajaTexto2.Texto = String.Empty
        CCajaTextoROAC3.Texto = String.Empty
        CCajaTexto3.Texto = String.Empty
        CCajaTextoROAC4.Texto = String.Empty
        CCajaTexto4.Texto = String.Empty
        CCajaTextoROAC5.Texto = String.Empty
        CCajaTexto5.Texto = String.Empty
    End Sub

    Private Sub AuditPanel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Nothing is validated while the box is unchecked.
        If chkCoauditoria.Checked = True Then
            ' These five tests catch a row whose ROAC box is empty while its partner has text. The
            ' caption comes from StringDecoder and the message body is empty.
            If CCajaTextoROAC1.Texto = String.Empty And CCajaTexto1.Texto <> String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTextoROAC1.Focus()
            If CCajaTextoROAC2.Texto = String.Empty And CCajaTexto2.Texto <> String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTextoROAC2.Focus()
            If CCajaTextoROAC3.Texto = String.Empty And CCajaTexto3.Texto <> String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTextoROAC3.Focus()
            If CCajaTextoROAC4.Texto = String.Empty And CCajaTexto4.Texto <> String.Empty Then Dim v As DialogResult = MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTextoROAC4.Focus()
            If CCajaTextoROAC5.Texto = String.Empty And CCajaTexto5.Texto <> String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTextoROAC5.Focus()
            ' These five catch the reverse case. Every test runs even after an earlier one fails.
            ' For example, if rows 1 and 3 are both incomplete, two messages appear and focus ends
            ' on the row 3 box.
            If CCajaTextoROAC1.Texto <> String.Empty And CCajaTexto1.Texto = String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto1.Focus()
            If CCajaTextoROAC2.Texto <> String.Empty And CCajaTexto2.Texto = String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto2.Focus()
            If CCajaTextoROAC3.Texto <> String.Empty And CCajaTexto3.Texto = String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto3.Focus()
            If CCajaTextoROAC4.Texto <> String.Empty And CCajaTexto4.Texto = String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto4.Focus()
            If CCajaTextoROAC5.Texto <> String.Empty And CCajaTexto5.Texto = String.Empty Then MessageBox.Show("", StringDecoder.DecodeString("@Ŗɑ͍ѓ"), MessageBoxButtons.OK, MessageBoxIcon.Error) : CCajaTexto5.Focus()
        End If
    End Sub

    Public Function GetValidationError() As String
        ' Only rows 1 and 2 and the checkbox enter this condition; rows 3 to 5 are not consulted.
        If CCajaTextoROAC1.Texto = String.Empty And CCajaTexto1.Texto = String.Empty And _
        CCajaTextoROAC2.Texto = String.Empty And CCajaTexto2.Texto = String.Empty And _
        chkCoauditoria.Checked = True Then
            GetValidationError = ""
        Else
            GetValidationError = String.Empty
        End If
    End Function
End Class
