''' <summary>
''' A user control around the text box txtRoacs that only takes codes made of an "R" followed by
''' digits, with typed letters turned to uppercase. When the box loses focus, any non-empty value
''' must start with R and be exactly five characters long. A bad value shows an error dialog, clears
''' the box and puts focus back on it. A good or blank value gets the background colour for its
''' required or optional state. The inner TextChanged is raised again as the control's own event,
''' and GetValidationMessage returns the set message when the field is required but blank.
''' </summary>
Public Class RequiredTextBox
    Private _Obligatorio As Boolean = True
    Private _Mensaje As String = ""
    Public Event TextChanged As TextChangedHandler

    Sub New()
        InitializeComponent()
    End Sub
    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value
            ' The setter repaints the background right away, so changing the flag at runtime shows
            ' at once.
            Establecer_Obligatorio()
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
    Public Property Texto() As String
        Get
            ' The value is read trimmed, so a box holding only spaces counts as blank.
            Return txtRoacs.Text.Trim
        End Get
        Set(ByVal value As String)
            txtRoacs.Text = value.Trim
        End Set
    End Property
    Private Sub Roacs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRoacs.KeyPress
        'Verificar que solo digiten la R y numeros en los datos
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
        ' Tab, Backspace and R pass through, but a second R is blocked once the text starts with
        ' R.
        If Asc(e.KeyChar) = Keys.Tab Or Asc(e.KeyChar) = Keys.Back Or e.KeyChar = "R" Then
            If e.KeyChar = "R" Then
                If txtRoacs.Text.StartsWith("R") Then
                    e.Handled = True
                End If
            End If
            Exit Sub
        End If
        ' Digits are allowed only after a leading R, so "R1234" can be typed but "1234" cannot;
        ' any other key is rejected.
        If IsNumeric(e.KeyChar) Then
            If Not txtRoacs.Text.StartsWith("R") Then
                e.Handled = True
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtRoacs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoacs.TextChanged
        RaiseEvent TextChanged()
    End Sub
    Private Sub txtRoacs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoacs.GotFocus
        ' Turns TabStop back on after Texto_Invalido switched it off.
        Me.TabStop = True
        txtRoacs.BackColor = ColorPalette.COLOR_FONDO_FOCUS
    End Sub
    Private Sub txtRoacs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoacs.LostFocus
        'colocamos el tabstop para que no se vaya al medico con el tabulcion
        Select Case Me.Texto
            Case ""
                'dejamos coo esta
            Case Else
                If Me.Texto.StartsWith("R") And Me.Texto.Length = 5 Then
                Else
                    Texto_Invalido()
                    ' Leaving here skips Establecer_Obligatorio, so the focus background stays
                    ' until the next valid exit.
                    Exit Sub
                End If
        End Select

        Establecer_Obligatorio()
    End Sub
    Private Sub Texto_Invalido()
        Me.TabStop = False
        MessageBox.Show("", "@Ŗɑ͍ѓ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        txtRoacs.SelectionStart = 0
        ' Clearing the text raises this control's TextChanged event.
        txtRoacs.Text = ""
        ' Focusing the box again fires GotFocus, which turns TabStop back on.
        txtRoacs.Focus()
    End Sub
    Public Function GetValidationMessage() As String
        If Me.Obligatorio = True Then
            ' Texto is trimmed, so whitespace-only input counts as missing.
            If Me.Texto = "" Then
                Return Me.ObligatorioMensaje & ""
            End If
        End If

        Return String.Empty
    End Function
    Private Sub Establecer_Obligatorio()
        If Me.Obligatorio = True Then
            Me.txtRoacs.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
        Else
            Me.txtRoacs.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

    ''' <summary>
    ''' The delegate has no parameters, so handlers get no sender or event data.
    ''' </summary>
    Public Delegate Sub TextChangedHandler()

End Class
