''' <summary>
''' Lets the user edit three corporation ids and a checkbox through a modal CorporationForm. The
''' link handler loads the form from the panel's id labels, and only a Yes result copies the chosen
''' ids and their resolved text back. ClearSelections resets the ids to 0.
''' </summary>
Public Class CorporationPanel

    ''' <summary>
    ''' Reads and writes the title label directly, so the dialog below gets whatever caption the
    ''' label currently shows.
    ''' </summary>
    Public Property Titulo As String
        Get
            Return lblTitulo.Text
        End Get
        Set(value As String)
            lblTitulo.Text = value
        End Set
    End Property

    Private Sub lnkModificar_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkModificar.LinkClicked
        Dim lVariosModificar As New CorporationForm
        With lVariosModificar
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .HasDefault = chkCorporaciones.Checked
            ' CInt throws if an id label holds empty or non-numeric text, which is why
            ' ClearSelections sets the ids to 0.
            .FirstId = CInt(CEtiquetaCN1.Texto)
            .SecondId = CInt(CEtiquetaCN2.Texto)
            .ThirdId = CInt(CEtiquetaCN3.Texto)
            .ShowDialog()

            ' Any result other than Yes leaves the panel unchanged.
            If .DialogResult = Windows.Forms.DialogResult.Yes Then
                chkCorporaciones.Checked = .chkCorporacion.Checked

                CEtiquetaCN1.Texto = CStr(lVariosModificar.cbCorporacion1.SelectedValue)
                CEtiquetaCN2.Texto = CStr(lVariosModificar.cbCorporacion2.SelectedValue)
                CEtiquetaCN3.Texto = CStr(lVariosModificar.cbCorporacion3.SelectedValue)

                ' The id labels keep the raw selected values, while these labels show each value
                ' after it is passed through ResolveValue.
                CEtiquetaC1.Texto = CStr(AppGlobals.Declaracion.ResolveValue(CStr(lVariosModificar.cbCorporacion1.SelectedValue), True))
                CEtiquetaC2.Texto = CStr(AppGlobals.Declaracion.ResolveValue(CStr(lVariosModificar.cbCorporacion2.SelectedValue), True))
                CEtiquetaC3.Texto = CStr(AppGlobals.Declaracion.ResolveValue(CStr(lVariosModificar.cbCorporacion3.SelectedValue), True))

            End If
        End With


    End Sub

    Public Sub ClearSelections()
        Me.chkCorporaciones.Checked = True
        ' Blanks every CaptionControl directly inside Panel1, and the lines that follow then give
        ' the id labels 0 instead of empty text.
        For Each ctrl As Control In Me.Panel1.Controls
            If TypeOf ctrl Is CaptionControl Then
                CType(ctrl, CaptionControl).Texto = String.Empty
            End If
        Next
        Me.CEtiquetaC1.Texto = ""
        Me.CEtiquetaC2.Texto = ""
        Me.CEtiquetaC3.Texto = ""

        Me.CEtiquetaCN1.Texto = 0
        Me.CEtiquetaCN2.Texto = 0
        Me.CEtiquetaCN3.Texto = 0
    End Sub


End Class
