''' <summary>
''' Wraps a single label so a host can read and set its font, alignment and text through the control
''' itself; each property passes straight through to Label2, and only the text setter alters the
''' value on the way in.
''' </summary>
Public Class CaptionControl

    Private Sub UcEtiqueta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Public Property FuenteTexto() As System.Drawing.Font
        Get
            Return Label2.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            Label2.Font = value
        End Set
    End Property

    Public Property TextAlign() As System.Drawing.ContentAlignment
        Get
            Return Label2.TextAlign
        End Get
        Set(ByVal value As System.Drawing.ContentAlignment)
            Label2.TextAlign = value
        End Set
    End Property

    Public Property Texto() As String
        Get
            Return Label2.Text
        End Get
        Set(ByVal value As String)
            ' Text is stored upper-cased and trimmed, so "  abc " reads back as "ABC"; value must
            ' not be Nothing.
            Label2.Text = value.ToUpper.Trim
        End Set
    End Property

End Class
