''' <summary>
''' Wraps a textbox that can be marked required and, when validated, can be checked as an email, a
''' web address or a URL, as set by Validar. A failed check shows an error box and returns focus but
''' keeps the text, whereas DocumentInputBox clears it. The background colour is driven by focus,
''' the Obligatorio flag and Enabled, and my_ListarPropiedades restores the resting colour.
''' GetErrorMessage reports an empty required field for the caller to collect.
''' </summary>
Public Class ValidatedTextBox

#Region "Eventos"

    Public Delegate Sub TextChangedHandler()

    ''' <summary>
    ''' Parameterless event raised on each text change of the inner textbox, so handlers receive no
    ''' sender or arguments.
    ''' </summary>
    Public Event TextChanged As TextChangedHandler

#End Region

#Region "SubControles"

    Public Overloads Property Enabled() As Boolean
        Get
            Return TextBox1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.TextBox1.Enabled = value

            ' Re-enabling restores the required or normal background. Disabling paints it light
            ' gray whatever the value of Obligatorio.
            If value Then
                Me.my_ListarPropiedades()
            Else
                Me.TextBox1.BackColor = Color.LightGray
            End If

        End Set
    End Property

#End Region

#Region "Propiedades"

    Public Enum ValidationType
        Ninguna = 0
        Email = 1
        Web = 2
        Url = 3
    End Enum

    ''' <summary>
    ''' Defaults to no format check, so only the required test in GetErrorMessage applies.
    ''' </summary>
    Public Property Validar() As ValidationType = ValidationType.Ninguna

    Public Property Tamaño() As Integer
        Get
            Return Me.TextBox1.MaxLength
        End Get
        Set(ByVal value As Integer)
            Me.TextBox1.MaxLength = value
        End Set
    End Property
    ''' <summary>
    ''' Fields start as required, and each change recolours the textbox at once.
    ''' </summary>
    Dim _Obligatorio As Boolean = True
    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value

            Me.my_ListarPropiedades()
        End Set
    End Property
    Dim _Mensaje As String = ""
    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal value As String)
            _Mensaje = value.Trim
        End Set
    End Property

    Public Property Texto() As String
        Get
            ' Reads and writes are trimmed, so text made only of spaces counts as empty and skips
            ' every format check.
            Return Me.TextBox1.Text.Trim
        End Get
        Set(ByVal value As String)
            Me.TextBox1.Text = value.Trim
        End Set
    End Property

#End Region

#Region "validaciones"

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TextChanged()
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO_FOCUS
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Me.my_ListarPropiedades()
    End Sub

    Private Sub TextBox1_Restablecer(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.my_ListarPropiedades()
    End Sub

#End Region

#Region "Metodos"

    Private Sub TextBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating
        ' Empty text is skipped. Ninguna matches no case, so nothing is checked for it.
        If (Not Me.Texto = String.Empty) Then
            Select Case Validar
                Case ValidationType.Email
                    ' Needs one or more groups of word characters or hyphens joined by dots, then
                    ' an @, then a domain with at least one dot. Text with no dot after the @
                    ' fails.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(Texto, "^[\w-]+(\.[\w-]+)*@[\w-]+(\.[\w-]+)+$") Then
                        System.Windows.Forms.MessageBox.Show("Email no válido.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        Me.TextBox1.Focus()
                    End If
                Case ValidationType.Web
                    If Me.Texto.ToLower.StartsWith("http://") Or Me.Texto.ToLower.StartsWith("https://") Then
                        If Me.Texto.Length <= 6 Then
                            System.Windows.Forms.MessageBox.Show("Dirección WEB no válida.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                            Me.TextBox1.Focus()
                        Else
                            ' Mid is 1-based, so positions Len-2, Len-3 and Len-4 are the third,
                            ' fourth and fifth characters from the end, and a dot must sit at one
                            ' of them. In effect, a final part of 2 to 4 characters after a dot
                            ' passes; for text ending in '.com' the dot is at Len-3.
                            If (Mid(Me.Texto, Len(Me.Texto) - 2, 1) <> ".") And (Mid(Me.Texto, Len(Me.Texto) - 3, 1) <> ".") And (Mid(Me.Texto, Len(Me.Texto) - 4, 1) <> ".") Then
                                System.Windows.Forms.MessageBox.Show("Dirección WEB no válida. Puede contener recortes en nuestra aplicación: ", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                                Me.TextBox1.Focus()

                            End If
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show("Dirección WEB no válida.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        Me.TextBox1.Focus()

                    End If

                Case ValidationType.Url
                    If Me.Texto.StartsWith("https://") Or Me.Texto.StartsWith("http://") Or Me.Texto.StartsWith("@őɔ̹ЭԮ") Or Me.Texto.StartsWith("") Then

                        ' Case-insensitive pattern with an optional http or https scheme and
                        ' optional user info ending in @. The host is either four dot-separated
                        ' groups of 1 to 3 digits or labels ending in a top-level part of 2 to 6
                        ' letters. An optional port of 1 to 4 digits and an optional path may
                        ' follow.
                        Dim t As New System.Text.RegularExpressions.Regex("^(https?://)" _
           + "?(([0-9a-z_!~*'().&=+$%-]+: )?[0-9a-z_!~*'().&=+$%-]+@)?" _
           + "(([0-9]{1,3}\.){3}[0-9]{1,3}" _
           + "|" _
           + "([0-9a-z_!~*'()-]+\.)*" _
           + "([0-9a-z][0-9a-z-]{0,61})?[0-9a-z]\." _
           + "[a-z]{2,6})" _
           + "(:[0-9]{1,4})?" _
           + "((/?)|" _
           + "(/[0-9a-z_!~*'().;?:@&=+$,%#-]+)+/?)$",
           System.Text.RegularExpressions.RegexOptions.IgnoreCase)

                        Dim m As System.Text.RegularExpressions.Match = t.Match(Texto)
                        ' A failed match has no captures, so a count of zero means the text does
                        ' not fit the pattern.
                        If m.Captures.Count = 0 Then

                            System.Windows.Forms.MessageBox.Show("Url no válida.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                            Me.TextBox1.Focus()

                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show("Url no válida.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        Me.TextBox1.Focus()
                    End If

            End Select
        End If
    End Sub

    Public Function GetErrorMessage() As String
        ' Returns the message plus a carriage return only for a required field whose trimmed text
        ' is empty, so several controls' results can be concatenated.
        If Me.Obligatorio AndAlso Me.Texto = "" Then
            Return Me.ObligatorioMensaje & vbCr
        Else
            Return String.Empty
        End If
    End Function

    Private Sub my_ListarPropiedades()
        ' Sets the resting colour, applied after focus is lost, on re-enable and whenever
        ' Obligatorio changes.
        If Obligatorio Then
            Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO

        Else
            Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

#End Region

End Class
