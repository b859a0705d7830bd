''' <summary>
''' User control showing a title and labels for web, email and fax. Its link opens ContactForm
''' pre-filled with the labels' current values and copies the edited values back only when the
''' dialog returns Yes. ClearData blanks the CaptionControls placed in Panel1.
''' </summary>
Public Class DataPanel

#Region " Propiedades "
    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property
#End Region

#Region " Eventos "
    Private Sub lnkModificar_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkModificar.LinkClicked
        Dim FormContacto As New ContactForm
        With FormContacto
            .CCajaTextoWeb.Texto = Me.CEtiquetaWeb.Texto
            .CCajaTextoEMail.Texto = Me.CEtiquetaEmail.Texto
            .CCajaTextoFax.Texto = Me.CEtiquetaFax.Texto
            .ShowDialog()

            ' Only Yes commits the changes; any other result, including closing the window, leaves
            ' the labels as they were. ContactForm must therefore return Yes, not OK.
            If .DialogResult = System.Windows.Forms.DialogResult.Yes Then
                Me.CEtiquetaWeb.Texto = .CCajaTextoWeb.Texto
                Me.CEtiquetaEmail.Texto = .CCajaTextoEMail.Texto
                Me.CEtiquetaFax.Texto = .CCajaTextoFax.Texto
            End If
        End With
    End Sub
#End Region

#Region " Metodos "
    Public Sub ClearData()
        Dim c As Windows.Forms.Control
        ' Only direct children of Panel1 are visited, so a CaptionControl inside a nested
        ' container keeps its text.
        For Each c In Panel1.Controls
            If TypeOf c Is CaptionControl Then
                CType(c, CaptionControl).Texto = String.Empty
            End If
        Next
    End Sub
#End Region

End Class
