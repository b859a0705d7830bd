' Wraps MaskedTextBox1 as a date field whose empty state is the literal "__/__/____", with
' optional lower and upper bounds held as strings. Validation runs on the inner box's Validating
' event and whenever FechaDate is read. ValidateDate checks length, parseability and bounds, and
' on failure mostrar_error shows an error, clears the box and refocuses it. _Obligatorio selects
' the background through color_fondo and decides whether GetErrorMessage reports an empty date,
' while Enabled replaces that colour with LightGray when disabled. Inner text changes are
' re-raised as the parameterless TextChanged event.
Imports System.ComponentModel

Public Class DateTextBox

    Private _Obligatorio As Boolean = True 'se deja por defecto porque es la unica manera de saber si siempre es true
    Private _Mensaje As String = ""
    Private _MinFecha As String = ""
    Private _MaxFecha As String = ""

    Public Delegate Sub ValueChangedHandler()

    Public Event TextChanged As ValueChangedHandler

#Region "MANEJADORES DE ENTRADA"

    Private Sub MaskedTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.GotFocus
        MaskedTextBox1.BackColor = ColorPalette.COLOR_FONDO_FOCUS
    End Sub

    Private Sub MaskedTextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.LostFocus
        Me.color_fondo()
    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        RaiseEvent TextChanged()
    End Sub

    ''' <summary>
    ''' e.Cancel is never set, so validation does not block leaving the control by itself; the error
    ''' path clears the box and calls Focus instead.
    ''' </summary>
    Private Sub Valida(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MaskedTextBox1.Validating
        Me.ValidateDate()
    End Sub


#End Region

#Region "PROPIEDADES PUBLICAS"


    ''' <summary>
    ''' Because this property is declared Shadows, it runs only when the caller holds a DateTextBox
    ''' reference; through a Control reference the base Enabled is used and the colour is not
    ''' updated.
    ''' </summary>
    Public Shadows Property Enabled() As Boolean
        Get
            Return MaskedTextBox1.Enabled
        End Get
        Set(ByVal value As Boolean)
            MaskedTextBox1.Enabled = value
            If value Then
                Me.color_fondo()
            Else
                MaskedTextBox1.BackColor = Color.LightGray
            End If
        End Set
    End Property

    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal Obligatorio As Boolean)
            _Obligatorio = Obligatorio
            Me.color_fondo()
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

    ''' <summary>
    ''' Stored unparsed, and an empty string means no bound. A non-empty value is converted with
    ''' CDate only inside ValidateDate, where a string CDate cannot parse throws
    ''' InvalidCastException.
    ''' </summary>
    Public Property FechaMinima() As String
        Get
            Return _MinFecha
        End Get
        Set(ByVal fecha As String)
            _MinFecha = fecha
        End Set
    End Property

    Public Property FechaMaxima() As String
        Get
            Return _MaxFecha
        End Get
        Set(ByVal fecha As String)
            _MaxFecha = fecha
        End Set
    End Property

    Public ReadOnly Property FechaDate() As Date
        Get
            ' An empty box yields Nothing, which is the Date default value, rather than throwing.
            If MaskedTextBox1.Text = "__/__/____" Then
                Return Nothing
            Else
                Me.ValidateDate()
                ' Returns Nothing if validation left the box at the empty pattern; otherwise Fecha
                ' is converted to Date implicitly, using the current culture.
                If MaskedTextBox1.Text = "__/__/____" Then Return Nothing
                Dim fechita As Date = Fecha
                Return fechita
            End If
        End Get
    End Property

    Public ReadOnly Property FechaVacia() As Boolean
        Get
            ' Only the exact empty pattern counts, so a partly filled entry reports False.
            If MaskedTextBox1.Text = "__/__/____" Then Return True
            Return False
        End Get
    End Property

    Public Property Fecha() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal fecha As String)
            MaskedTextBox1.Text = fecha.Trim
        End Set
    End Property

#End Region

#Region "VALIDACIONES"

    Public Sub ValidateDate()
        If MaskedTextBox1.Text = "__/__/____" Then Exit Sub
        ' CDate runs on the text only in the ElseIf, after IsDate has accepted it.
        If MaskedTextBox1.Text.Length <> 10 Or Not IsDate(MaskedTextBox1.Text) Then
            Call mostrar_error()
        ElseIf (_MinFecha <> "" AndAlso CDate(MaskedTextBox1.Text) < CDate(_MinFecha)) Or (_MaxFecha <> "" AndAlso CDate(MaskedTextBox1.Text) > CDate(_MaxFecha)) Then
            Call mostrar_error()
        End If
    End Sub

    Private Sub mostrar_error()
        MessageBox.Show("", "Error en la fecha ingresada", MessageBoxButtons.OK, MessageBoxIcon.Error)
        MaskedTextBox1.SelectionStart = 0
        ' Clearing raises the re-raised TextChanged event for subscribers.
        MaskedTextBox1.Text = ""
        MaskedTextBox1.Focus()
    End Sub

    Public Function GetErrorMessage() As String
        If _Obligatorio Then
            Select Case MaskedTextBox1.Text
                Case "__/__/____"
                    ' Returns the message only for the exact empty pattern while the field is
                    ' required; an unset message makes this an empty string as well.
                    Return _Mensaje + ""
            End Select
        End If
        Return String.Empty
    End Function

    Private Sub color_fondo()
        If _Obligatorio Then
            MaskedTextBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
        Else
            MaskedTextBox1.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

#End Region

End Class
