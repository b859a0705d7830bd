''' <summary>
''' Wraps TextBox1 as a digit-only entry field that must hold exactly five characters, or none, when
''' focus leaves. KeyPress drops every key except Backspace, Tab and characters that IsNumeric
''' accepts. On LostFocus a valid value restores the required/optional background, and any other
''' value calls E_NO_ROACS, which shows an error, clears the box and refocuses it. _Obligatorio
''' drives both COLOR_FONDO_TEXTO and whether GetErrorMessage reports an empty value, and each inner
''' text change is re-raised as the parameterless TextChanged event.
''' </summary>
Public Class NumericTextBox2

    Private _Obligatorio As Boolean = True 'se deja por defecto porque es la unica manera de saber si siempre es true
    Private _Mensaje As String = ""

    Public Delegate Sub NumericChangedHandler()

    Public Event TextChanged As NumericChangedHandler

#Region "MANEJADORES DE ENTRADA"

    Private Sub _valida_solo_numeros(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Uppercasing has no effect on digits, so it does not change which keys get through.
        e.KeyChar = e.KeyChar.ToString().ToUpper()
        If Asc(e.KeyChar) <> 8 And Asc(e.KeyChar) <> 9 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub E_TXTRO_TEXTCHANGE(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TextChanged()
    End Sub

    Private Sub E_TXTRO_GETFOCUS(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.BackColor = ColorPalette.COLOR_FONDO_FOCUS
    End Sub

    Private Sub E_TXTRO_LOSTFOCUS(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Select Case Texto
            Case ""
                Call COLOR_FONDO_TEXTO()
                Exit Sub
        End Select
        ' Length is measured after trimming: "12345" passes, while "123" or "123456" raises the
        ' error.
        Select Case Texto.Length
            Case 5
                Call COLOR_FONDO_TEXTO()
            Case Else
                Call E_NO_ROACS()
        End Select
    End Sub

#End Region

#Region "PROPIEDADES PUBLICAS"

    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal Obligatorio As Boolean)
            _Obligatorio = Obligatorio
            Call COLOR_FONDO_TEXTO()
        End Set
    End Property

    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal Mensaje As String)
            _Mensaje = Mensaje.Trim
        End Set
    End Property

    Public Property Texto() As String
        Get
            Return TextBox1.Text.Trim
        End Get
        Set(ByVal Valor As String)
            TextBox1.Text = Valor.Trim
        End Set
    End Property

#End Region

#Region "VALIDACIONES Y MENSAJES"

    ''' <summary>
    ''' Unlike the CodeTextBox version, this leaves TabStop unchanged, so the control stays in the
    ''' tab order after an error.
    ''' </summary>
    Private Sub E_NO_ROACS()

        MessageBox.Show("", "Error en el tipo Via", MessageBoxButtons.OK, MessageBoxIcon.Error)
        TextBox1.SelectionStart = 0
        ' Clearing raises TextChanged for subscribers and leaves the field empty for
        ' GetErrorMessage.
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub


    Public Function GetErrorMessage() As String
        If _Obligatorio Then
            Select Case Texto
                Case ""
                    ' An unset ObligatorioMensaje makes a missing required value return an empty
                    ' string, the same result as a valid one.
                    Return _Mensaje + ""
            End Select
        End If
        Return String.Empty
    End Function

    Private Sub COLOR_FONDO_TEXTO()
        If _Obligatorio Then
            TextBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
        Else
            TextBox1.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

#End Region


End Class
