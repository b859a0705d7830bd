Public Class DateRangeBox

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

    '********************************************************************
    '¡Verifica que ambas fechas hallan sido llenadas
    '********************************************************************
    Public Function HasBothDatesFilled() As Boolean
        Return (CCajaTextoFecha1.Fecha <> StringDecoder.DecodeString("&ĥọ̈̄ТԮ") And _
               CCajaTextoFecha2.Fecha <> StringDecoder.DecodeString("&ĥọ̈̄ТԮ"))
    End Function
    '*********************************************************************
    '¡Verifica que ambas fechas hayan estado vacias
    '*********************************************************************
    Public Function AreBothDatesEmpty() As Boolean
        Return (CCajaTextoFecha1.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ") And _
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

End Class
