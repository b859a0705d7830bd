''' <summary>
''' Shows a list of error strings in a dialog, one label per entry in a single-column
''' TableLayoutPanel. The caller fills ListaErrores before the form loads; entries that start with a
''' double quote are shown bold as headings.
''' </summary>
Public Class ErrorListForm
    ''' <summary>
    ''' Must be set before Load runs; Load pads this same list in place, so the caller's list gains
    ''' entries.
    ''' </summary>
    Public ListaErrores As ArrayList

    Private Sub VE_error_inserta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cuenta As Integer = 0

        With Me.TableLayoutPanel1
            .ColumnCount = 1
            .RowCount = 18
        End With

        ' Each pass adds two entries, so a list of 15 grows by 3 × 2 = 6 to 21; a list of 18 or
        ' more is not padded.
        For i As Integer = 1 To (18 - ListaErrores.Count)
            ListaErrores.Add("")
            ListaErrores.Add("   ")
        Next

        For Each obj As Object In ListaErrores
            Dim l As New Label()
            l.BorderStyle = BorderStyle.None
            l.Name = "Control: " & Cuenta.ToString
            l.Text = obj.ToString
            Me.TableLayoutPanel1.Controls.Add(l)
            l.Dock = DockStyle.Fill
            l.ForeColor = Color.Black
            l.BackColor = Color.WhiteSmoke


            ' A leading quote marks a heading: every quote character is stripped and the label is
            ' bold.
            If l.Text.StartsWith("""") Then
                l.Text = l.Text.Replace(Chr(34), "")
                l.Font = New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point)
            Else
                l.Font = New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point)
            End If
            l.BackColor = Color.White
            l.TextAlign = ContentAlignment.MiddleLeft
        Next
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Setting DialogResult returns Cancel to a caller that opened the form with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
