''' <summary>
''' Lets the user pick one code from the radio buttons in GroupBox1, each holding its code in Tag.
''' The caller sets codigo first; loading checks the matching button, and accepting copies the
''' checked button's Tag back into codigo.
''' </summary>
Public Class CodeSelectDialog

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public codigo As String = String.Empty

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each ctrl As Control In GroupBox1.Controls
            If (TypeOf ctrl Is RadioButton) Then
                CType(ctrl, RadioButton).Checked = False
                If (CType(ctrl, RadioButton).Tag = codigo) Then
                    CType(ctrl, RadioButton).Checked = True
                End If
            End If
        Next
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Cleared first so codigo ends empty when no button is checked.
        codigo = ""
        For Each ctrl As Control In GroupBox1.Controls
            If (TypeOf ctrl Is RadioButton) Then
                If CType(ctrl, RadioButton).Checked Then
                    codigo = CType(ctrl, RadioButton).Tag
                End If
            End If
        Next
        ' Acceptance is signalled with Yes rather than OK.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Leaves codigo as the caller set it.
        Me.Close()
    End Sub


End Class
