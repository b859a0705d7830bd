''' <summary>
''' Wraps a numeric text box and a lookup button, exposing the box's text and its required-field
''' settings and raising EvtCambiado when the code changes. Changes are detected in two ways: the
''' button opens CodeSelectDialog and applies its result, and focus events compare the text against
''' a baseline kept in the box's Tag.
''' </summary>
Public Class NumericCodeBox

    Public Delegate Sub TextChangedHandler(ByVal p0 As String)

    Public Event EvtCambiado As TextChangedHandler

    Public Property Obligatorio() As Boolean
        Get
            Return UcCajaTextoNumerico1.Obligatorio
        End Get
        Set(ByVal value As Boolean)
            UcCajaTextoNumerico1.Obligatorio = value
        End Set
    End Property

    Public Property ObligatorioMensaje() As String
        Get
            Return UcCajaTextoNumerico1.ObligatorioMensaje
        End Get
        Set(ByVal value As String)
            UcCajaTextoNumerico1.ObligatorioMensaje = value.Trim
        End Set
    End Property

    Public Property Texto() As String
        Get
            Return UcCajaTextoNumerico1.Texto
        End Get
        Set(ByVal value As String)
            UcCajaTextoNumerico1.Texto = value.Trim
            ' Tag is reset to the new text so a programmatic set is not later reported as a user
            ' edit on LostFocus.
            UcCajaTextoNumerico1.Tag = value.Trim
        End Set
    End Property

    Public Function GetValidationMessage() As String
        If Obligatorio Then
            If Texto = "" Then
                ' The trailing line break lets callers join several controls' messages into one
                ' list.
                Return ObligatorioMensaje & vbCrLf
            End If
        End If
        Return String.Empty
    End Function

    Private Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ufUsuarios As New CodeSelectDialog
        With ufUsuarios
            .codigo = Texto
            .ShowDialog()
        End With

        Select Case ufUsuarios.DialogResult
            Case Windows.Forms.DialogResult.Yes
                ' The event is raised only when the chosen code differs; assigning through Texto
                ' also updates Tag, so the next LostFocus does not raise it again.
                If Texto <> ufUsuarios.codigo Then
                    Texto = ufUsuarios.codigo
                    RaiseEvent EvtCambiado(ufUsuarios.codigo)
                End If
        End Select

    End Sub

    Private Sub UcCajaTextoNumerico1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcCajaTextoNumerico1.GotFocus
        ' Snapshots the text on entry as the baseline for LostFocus.
        UcCajaTextoNumerico1.Tag = Texto
    End Sub

    Private Sub UcCajaTextoNumerico1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcCajaTextoNumerico1.LostFocus
        ' No change since focus was gained means no event; otherwise the baseline is advanced
        ' before raising.
        If UcCajaTextoNumerico1.Tag = Texto Then
        Else
            UcCajaTextoNumerico1.Tag = Texto
            RaiseEvent EvtCambiado(Texto)
        End If
    End Sub

End Class
