''' <summary>
''' A user control that wraps TextBox1 so it accepts only a whole or decimal number between
''' NumeroMinimo and NumeroMaximo. It also colours the background to show required, focused or
''' disabled state, and re-raises the inner TextChanged as its own parameterless event. On each
''' KeyPress, TipoNumero picks one of two filters. A filter either sets Handled to drop the key or
''' clears the text before the key goes in. Leave restores the colour through OkControlError and
''' strips stray minus signs, and GetValidationMessage and IsEmpty let a form check required fields.
''' </summary>
Public Class NumericTextBox

    Public Enum NumberType
        Entero = 0
        Decimales = 1
    End Enum

    Public Delegate Sub TextChangedHandler()

    Private _Obligatorio As Boolean = True
    Private _Mensaje As String = ""
    Private _TipoNumero As NumberType = NumberType.Entero
    Private _MinNumero As Decimal = 0
    Private _MaxNumero As Decimal = 100
    Private _Decimales As Integer = 2

    Public Event TextChanged As TextChangedHandler

    Public Overloads Property Enabled() As Boolean
        Get
            Return TextBox1.Enabled
        End Get
        Set(ByVal value As Boolean)

            TextBox1.Enabled = value

            If value Then
                ' Re-enabling restores the required or optional colour through OkControlError
                ' instead of a fixed colour.
                Call OkControlError()
            Else
                TextBox1.BackColor = Drawing.Color.LightGray
            End If

        End Set
    End Property

#Region "Propiedades"

    Public Property TipoNumero() As NumberType
        Get
            Return _TipoNumero
        End Get
        Set(ByVal value As NumberType)
            _TipoNumero = value
        End Set
    End Property

    Public Property Decimales() As Integer
        Get
            Return _Decimales
        End Get
        Set(ByVal value As Integer)
            _Decimales = value
        End Set
    End Property

    Public Property NumeroMinimo() As Decimal
        Get
            Return _MinNumero
        End Get
        Set(ByVal value As Decimal)
            _MinNumero = value
        End Set
    End Property

    Public Property NumeroMaximo() As Decimal
        Get
            Return _MaxNumero
        End Get
        Set(ByVal value As Decimal)
            _MaxNumero = value
        End Set
    End Property

    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value
            Call OkControlError()
        End Set
    End Property

    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal value As String)
            _Mensaje = value.Trim
        End Set
    End Property

    Public ReadOnly Property Numero() As Double
        Get
            ' Blank text reads as 0, so a required-but-empty box and a typed zero give the same
            ' number.
            If TextBox1.Text.Trim = "" Then
                Return 0
            Else
                Return Convert.ToDouble(TextBox1.Text.Trim)
            End If
        End Get
    End Property

    Public Property Texto() As String
        Get
            Return TextBox1.Text.Trim
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Valida caracteres tipo numerica de acuerdo a la propiedad TipoNumero
    ''' </summary>
    ''' <param name="EventSender">TextBox</param>
    ''' <param name="EventArgs">KeyPressEventArgs</param>
    Private Sub TextBox1_KeyPress(ByVal EventSender As Object, ByVal EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        Select Case TipoNumero

            Case NumberType.Entero

                Call SoloNumerosEnteros(EventSender, EventArgs)

            Case NumberType.Decimales

                Call SoloNumerosDecimales(EventSender, EventArgs)

        End Select

    End Sub

#End Region

#Region "Validaciones"

    Private Sub SoloNumerosEnteros(ByRef eventsender As System.Windows.Forms.TextBox, ByRef eventargs As System.Windows.Forms.KeyPressEventArgs)

        ' Tab (9) and Backspace pass through without any numeric check.
        If Not (Asc(eventargs.KeyChar) = 9 Or Asc(eventargs.KeyChar) = System.Windows.Forms.Keys.Back) Then

            If Not IsNumeric(eventargs.KeyChar) Then
                eventargs.Handled = True
            Else

                Dim mnumero As String

                ' With no selection, the candidate is the current text with the key appended at
                ' the end, so text "12" plus "3" gives "123". With a selection, the candidate is
                ' only the key, treating the selection as replaced.
                If TextBox1.SelectionLength = 0 Then
                    mnumero = eventsender.Text & eventargs.KeyChar
                Else
                    mnumero = eventargs.KeyChar
                End If

                Dim inumero As String = Convert.ToInt64(mnumero)

                ' A candidate such as "05" clears the text. Handled stays False, so the key is
                ' still inserted and the box shows "5".
                If mnumero.StartsWith("0") And mnumero.Length > 1 Then
                    eventsender.Text = String.Empty
                End If


                ''primer cero debe ser mayor que el minimo
                If inumero = 0 And inumero >= NumeroMinimo Then
                    ' A zero candidate clears the text before the key goes in, so "0" typed after
                    ' "0" leaves a single "0".
                    eventsender.Text = String.Empty

                ElseIf inumero >= NumeroMinimo And inumero <= NumeroMaximo Then

                Else
                    ' Out of range, both the text and the key are discarded. With a maximum of
                    ' 100, typing "5" after "10" leaves the box empty.
                    eventsender.Text = String.Empty
                    eventargs.Handled = True
                End If

            End If
        End If
    End Sub

    Private Sub SoloNumerosDecimales(ByRef eventsender As System.Windows.Forms.TextBox, ByRef eventargs As System.Windows.Forms.KeyPressEventArgs)

        ' Tab, Backspace, a minus at the caret's first position and the comma skip the digit
        ' checks; the comma is the decimal separator here.
        If Asc(eventargs.KeyChar) = 9 Or Asc(eventargs.KeyChar) = System.Windows.Forms.Keys.Back Or (eventargs.KeyChar = "-" And eventsender.SelectionStart = 0) Or eventargs.KeyChar = "," Then

            ' Each of these keys is dropped if it is already in the text, which allows only one
            ' minus and one comma.
            If InStr(eventsender.Text, eventargs.KeyChar, CompareMethod.Text) <> 0 Then
                eventargs.Handled = True
            End If

        Else

            If Not IsNumeric(eventargs.KeyChar) Then
                eventargs.Handled = True
            Else

                Dim mnumero As String = eventsender.Text & eventargs.KeyChar

                If eventsender.SelectionLength = 0 Then
                    mnumero = eventsender.Text & eventargs.KeyChar
                Else
                    mnumero = eventargs.KeyChar
                End If

                Dim mdecimal As String = String.Empty

                Try
                    ' Index 1 exists only when a comma is present; otherwise the exception is
                    ' swallowed and mdecimal stays empty. With Decimales 2, typing "1" after
                    ' "3,14" gives "141" as decimals and the key is dropped.
                    mdecimal = mnumero.Split(","c)(1)

                    If mdecimal.Length > Decimales Then
                        eventargs.Handled = True
                    End If

                Catch ex As Exception

                End Try

                ' A leading zero is cleared as in the integer filter, except when it begins "0,".
                If mnumero.StartsWith("0") And mnumero.Length > 1 And Not mnumero.StartsWith("0,") Then
                    eventsender.Text = String.Empty
                End If

                ' Convert.ToDecimal parses using the current culture's separators.
                Dim inumero As Decimal = Convert.ToDecimal(mnumero)

                ''primer cero debe ser mayor que el minimo
                If inumero = 0 And mdecimal = String.Empty And inumero >= NumeroMinimo Then
                    ' Only a whole zero with no decimal part is reset, so "0,0" survives.
                    eventsender.Text = String.Empty

                ElseIf inumero >= NumeroMinimo And inumero <= NumeroMaximo Then

                Else
                    ' Unlike the integer filter, an out-of-range value only drops the key and
                    ' keeps the existing text.
                    eventargs.Handled = True
                End If

            End If

        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TextChanged()
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.BackColor = ColorPalette.COLOR_FONDO_FOCUS
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Call OkControlError()

        ' Text that is only a minus sign, or the other listed string, is cleared.
        If Me.Texto = "-" Or Me.Texto = "Ä­" Then
            Me.Texto = ""
        End If

        If Me.Texto.EndsWith("-") Then
            ' Replace removes every minus, including a leading sign.
            Me.Texto = Me.Texto.Replace("-", "")
        End If

    End Sub

    Public Function GetValidationMessage() As String
        If Me.Obligatorio Then
            ' The stored message is already trimmed; the appended space lets several messages be
            ' concatenated.
            If Me.Texto = "" Then
                Return Me._Mensaje & " "
            End If
        End If
        Return String.Empty
    End Function

    Public Function IsEmpty() As Boolean
        Return Me.Texto = ""
    End Function

    Private Sub OkControlError()
        ' Shared by the Enabled and Obligatorio setters and by Leave, so the colour always follows
        ' Obligatorio.
        If Obligatorio Then
            TextBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
        Else
            TextBox1.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

#End Region

End Class
