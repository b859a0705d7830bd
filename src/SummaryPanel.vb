''' <summary>
''' Windows Forms panel showing a title, a transparency check box and two caption fields; its link
''' opens a modal DeclarationForm seeded with these values and copies the edits back only on a Yes
''' result, while ResetFields blanks the captions and restores default texts.
''' </summary>
Public Class SummaryPanel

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
        Dim FormCEice As New DeclarationForm
        With FormCEice
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .haytransparencia = Me.chkTrasparencia.Checked
            .Internet = Me.CEtiquetaInternet.Texto
            .fecha = Me.CEtiquetaVigencia.Texto
            .ShowDialog()

            ' Any result other than Yes, including closing the dialog, leaves the panel's values
            ' unchanged.
            Select Case .DialogResult
                Case System.Windows.Forms.DialogResult.Yes
                    Me.chkTrasparencia.Checked = .chkTrasparencia.Checked
                    Me.CEtiquetaInternet.Texto = .CCajaTextoInternet.Texto
                    Me.CEtiquetaVigencia.Texto = .CCajaTextoFechaVigencia.Fecha
            End Select
        End With

    End Sub
#End Region

#Region " Metodos "
    Public Sub ResetFields()
        Dim c As Windows.Forms.Control
        ' Only direct children of Panel1 are visited, so caption controls nested deeper keep their
        ' text.
        For Each c In Panel1.Controls
            If TypeOf c Is CaptionControl Then
                CType(c, CaptionControl).Texto = String.Empty
            End If
        Next
        ' The defaults come after the loop, so they survive even when these captions sit in Panel1
        ' and were just blanked.
        chkTrasparencia.Checked = True
        CEtiquetaInternet.Texto = "Información no disponible por el momento."
        CEtiquetaVigencia.Texto = "NA"

    End Sub
#End Region

End Class
