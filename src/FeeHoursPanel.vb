' A panel that collects three fee amounts and three matching hour counts, shows each group's sum
' in its own label, and keeps the latest sums in two fields. Whenever a box in a group loses
' focus, blank boxes in that group are set to "1" and the group is summed again. When focus leaves
' the whole panel, each fee is compared with the hours at the same index, and a warning appears if
' exactly one of the two is zero. GetRequiredMessage reads the stored sums, so it reflects only
' the most recent recalculation.
Option Strict On
Option Explicit On

Public Class FeeHoursPanel


#Region "Método Constructor"

    Public Sub New()

        'Esta llamada es exigida por el Diseñador.
        InitializeComponent()
       
        'Agregue cualquier inicialización después de la llamada a InitializeComponent(). 

    End Sub

#End Region

#Region "Declaración de Variables"
    ''' <summary>
    ''' Last computed fee sum, read by GetRequiredMessage; it stays 0 until a handler or
    ''' RecalculateTotals runs.
    ''' </summary>
    Private Honorarios As Double = 0
    Private horas As Double = 0

#End Region

#Region "Declaración de Eventos"
    ''' <summary>
    ''' Fires when any fee box loses focus. Blanks become "1" before parsing, so 100, blank, 50
    ''' gives boxes 100, 1, 50 and a total of 151.
    ''' </summary>
    Private Sub ActualizarTextoHonorarios(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcCajaTextoNumericoH0.Leave, UcCajaTextoNumericoH1.Leave, UcCajaTextoNumericoH2.Leave
        If UcCajaTextoNumericoH0.Texto = "" Then
            UcCajaTextoNumericoH0.Texto = "1"
        End If
        If UcCajaTextoNumericoH1.Texto = "" Then
            UcCajaTextoNumericoH1.Texto = "1"
        End If
        If UcCajaTextoNumericoH2.Texto = "" Then
            UcCajaTextoNumericoH2.Texto = "1"
        End If
        ' The addition is done in Decimal, and only the result is stored as Double.
        Honorarios = Convert.ToDouble(Convert.ToDecimal(UcCajaTextoNumericoH0.Texto) + Convert.ToDecimal(UcCajaTextoNumericoH1.Texto) + Convert.ToDecimal(UcCajaTextoNumericoH2.Texto))
        CEtiquetaH.Texto = Honorarios.ToString
    End Sub
    ''' <summary>
    ''' Same pattern for the hour boxes, with integer parsing: 2, 3 and blank sum to 6.
    ''' </summary>
    Private Sub ActualizarTextoHoras(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcCajaTextoNumericoHoras0.Leave, UcCajaTextoNumericoHoras1.Leave, UcCajaTextoNumericoHoras2.Leave
        If UcCajaTextoNumericoHoras0.Texto = "" Then
            UcCajaTextoNumericoHoras0.Texto = "1"
        End If
        If UcCajaTextoNumericoHoras1.Texto = "" Then
            UcCajaTextoNumericoHoras1.Texto = "1"
        End If
        If UcCajaTextoNumericoHoras2.Texto = "" Then
            UcCajaTextoNumericoHoras2.Texto = "1"
        End If
        horas = Convert.ToInt32(UcCajaTextoNumericoHoras0.Texto) + Convert.ToInt32(UcCajaTextoNumericoHoras1.Texto) + Convert.ToInt32(UcCajaTextoNumericoHoras2.Texto)
        CEtiquetaHoras.Texto = horas.ToString
    End Sub

    ''' <summary>
    ''' Handles the panel's own Leave event and pairs fee box N with hour box N for N = 0, 1, 2. A
    ''' row where both values are zero or both are positive passes; fee 0 with hours 5 warns.
    ''' </summary>
    Private Sub ValidarFechas(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
        If (Convert.ToDecimal(UcCajaTextoNumericoH0.Texto) > 0 And Convert.ToInt32(UcCajaTextoNumericoHoras0.Texto) = 0) Then
            GoTo mensaje
        ElseIf (Convert.ToDecimal(UcCajaTextoNumericoH1.Texto) > 0 And Convert.ToInt32(UcCajaTextoNumericoHoras1.Texto) = 0) Then
            GoTo mensaje
        ElseIf (Convert.ToDecimal(UcCajaTextoNumericoH2.Texto) > 0 And Convert.ToInt32(UcCajaTextoNumericoHoras2.Texto) = 0) Then
            GoTo mensaje
        ElseIf (Convert.ToDecimal(UcCajaTextoNumericoH0.Texto) = 0 And Convert.ToInt32(UcCajaTextoNumericoHoras0.Texto) > 0) Then
            GoTo mensaje
        ElseIf (Convert.ToDecimal(UcCajaTextoNumericoH1.Texto) = 0 And Convert.ToInt32(UcCajaTextoNumericoHoras1.Texto) > 0) Then
            GoTo mensaje
        ElseIf (Convert.ToDecimal(UcCajaTextoNumericoH2.Texto) = 0 And Convert.ToInt32(UcCajaTextoNumericoHoras2.Texto) > 0) Then
            GoTo mensaje
        Else
            GoTo final
        End If
' Every failing branch jumps here, so the message is shown once even if several rows fail; the
' passing branch jumps past it to final.
mensaje:
        ' The text comes from MensajeControlInterno.
        MessageBox.Show(_MensajeControlInterno, "@Ŗɑ͍ѓ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
final:
    End Sub

#End Region

#Region "Propiedades"

    Private _Obligatorio As Boolean = False
    Private _Mensaje As String = ""

    Private _MensajeControlInterno As String = ""

    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value
        End Set
    End Property

    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal value As String)
            ' The value is trimmed before it is stored, so the getter never returns surrounding
            ' spaces.
            _Mensaje = value.Trim
        End Set
    End Property

    Public Property MensajeControlInterno() As String
        Get
            Return _MensajeControlInterno
        End Get
        Set(ByVal value As String)
            _MensajeControlInterno = value.Trim
        End Set
    End Property
#End Region

    'Método validar 
#Region "Método Validar"
    ''' <summary>
    ''' Returns ObligatorioMensaje when Obligatorio is set and either stored total is zero,
    ''' otherwise an empty string; edits not yet followed by a recalculation are not seen.
    ''' </summary>
    Public Function GetRequiredMessage() As String
        If Obligatorio Then
            If Honorarios = 0 Or horas = 0 Then
                Return _Mensaje + ""
            End If
        End If
        Return String.Empty
    End Function
#End Region

    ''' <summary>
    ''' With every box set to "1", the recalculation that follows shows 3 in both total labels.
    ''' </summary>
    Public Sub ResetInputs()
        UcCajaTextoNumericoH0.Texto = "1"
        UcCajaTextoNumericoH1.Texto = "1"
        UcCajaTextoNumericoH2.Texto = "1"
        UcCajaTextoNumericoHoras0.Texto = "1"
        UcCajaTextoNumericoHoras1.Texto = "1"
        UcCajaTextoNumericoHoras2.Texto = "1"
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Same sums as the two Leave handlers, but blanks are not filled first, so every box must
    ''' already hold numeric text for the conversions to succeed.
    ''' </summary>
    Public Sub RecalculateTotals()
        Honorarios = Convert.ToDouble(Convert.ToDecimal(UcCajaTextoNumericoH0.Texto) + Convert.ToDecimal(UcCajaTextoNumericoH1.Texto) + Convert.ToDecimal(UcCajaTextoNumericoH2.Texto))
        CEtiquetaH.Texto = Honorarios.ToString
        'sumar horas
        horas = Convert.ToInt32(UcCajaTextoNumericoHoras0.Texto) + Convert.ToInt32(UcCajaTextoNumericoHoras1.Texto) + Convert.ToInt32(UcCajaTextoNumericoHoras2.Texto)
        CEtiquetaHoras.Texto = horas.ToString
    End Sub

End Class
