Public Class OptionalDateRangeBox

    '¡Una variable que almacena si es obligatorio o no indica el ingreso de datos, True significa que es obligatorio
    Dim _Obligatorio As Boolean = True
    Dim _Mensaje As String = ""
    Dim _MinFecha As String = ""
    Dim _MaxFecha As String = ""

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    'Necesito saber si es obligatorio ingresar las 2 fechas,
    Public Property Obligatorio() As Boolean
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Get
            Return _Obligatorio
        End Get
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Set(ByVal value As Boolean)
            _Obligatorio = value
            '¡Actualiza obligatoriedad de las dos fechas
            '¡El update siempre hay k ponerlo en set
            CCajaTextoFecha1.Obligatorio = value
            CCajaTextoFecha2.Obligatorio = value
            '¡Actualizamos con el mismo valor de obligatoriedad al checbox, ya que esto determina que este activo
            CheckBox1.Checked = value
        End Set
    End Property
    '*********************************************************
    Public Property ObligatorioMensaje() As String
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Get
            Return _Mensaje
        End Get
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Set(ByVal value As String)
            _Mensaje = value.Trim()
        End Set
    End Property
    '*********************************************************
    Public Property Desde() As String
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Get
            Return CCajaTextoFecha1.Fecha
        End Get
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Set(ByVal value As String)
            CCajaTextoFecha1.Fecha = value.Trim()
        End Set
    End Property

    Public Property Hasta() As String
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Get
            Return CCajaTextoFecha2.Fecha
        End Get
        '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
        Set(ByVal value As String)

            CCajaTextoFecha2.Fecha = value.Trim()

        End Set
    End Property
    '――――――――――――――――――――――――――――――――――――
    'Actualiza el rango de fechas para la Caja 1 y 2
    Public Property FechaMinima() As String
        Get
            Return _MinFecha
        End Get

        Set(ByVal value As String)
            _MinFecha = value
            CCajaTextoFecha1.FechaMinima = value
            CCajaTextoFecha2.FechaMinima = value
        End Set
    End Property
    Public Property FechaMaxima() As String
        Get
            Return _MaxFecha
        End Get

        Set(ByVal value As String)
            _MaxFecha = value
            CCajaTextoFecha1.FechaMaxima = value
            CCajaTextoFecha2.FechaMaxima = value
        End Set
    End Property
    '*********************************************************************
    '¡Verifica qué checkbox halla sido chuleado
    '*********************************************************************
    Public Function IsRangeChecked() As Boolean

        Return CheckBox1.Checked
    End Function
    '*********************************************************************
    '¡Verifica que almenos una fecha no halla sido llenada
    '*********************************************************************
    Public Function HasEmptyDate() As Boolean
        Return (CCajaTextoFecha1.Fecha = "" Or _
               CCajaTextoFecha2.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ"))
    End Function
    '*********************************************************************
    '*********************************************************************
    '¡Agrega los mensajes de la o cajas de texto no llenados, deben enviar mensaje
    Public Function GetValidationMessage() As String
        If Obligatorio = True Then
            ' Si es obligatorio buscamos que ambas hallan sido seleccionadas
            Select Case CCajaTextoFecha1.GetErrorMessage() + CCajaTextoFecha2.GetErrorMessage() <> ""
                Case True
                    Return _Mensaje + "............."
            End Select
        End If
        Return String.Empty
    End Function

    '*********************************************************************
    '¡Limpia las fechas y activa o desactiva las cajas de texto según el estado del checkbox
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        CCajaTextoFecha1.Fecha = ""
        CCajaTextoFecha2.Fecha = ""
        Obligatorio = CheckBox1.Checked
        CCajaTextoFecha1.Enabled = CheckBox1.Checked
        CCajaTextoFecha2.Enabled = CheckBox1.Checked
        CCajaTextoFecha1.TabStop = CheckBox1.Checked
        CCajaTextoFecha2.TabStop = CheckBox1.Checked

    End Sub
End Class
