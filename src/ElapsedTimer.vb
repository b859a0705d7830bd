''' <summary>
''' Measures elapsed time that resumes from a stored value. StartTimer reads tiempoFormato as the
''' time already accumulated and records the start moment. StopAndFormat adds the new span to that
''' total and writes it back to tiempoFormato as padded text.
''' </summary>
Public Class ElapsedTimer
    Private WithEvents tmrTiempo As New System.Windows.Forms.Timer

    Dim FechaInicio As Date
    Dim TiempoActivo As TimeSpan
    Public tiempoFormato As String = ""
    Public Sub StartTimer()
        tmrTiempo.Interval = 100
        ' tiempoFormato must hold text that CDate can parse before starting.
        TiempoActivo = CDate(tiempoFormato).TimeOfDay
        FechaInicio = Now()
        tmrTiempo.Start()

    End Sub
    Public Sub StopAndFormat()
        Dim Tiempo As TimeSpan
        tmrTiempo.Stop()
        Dim Fecha As Date = Now()
        Tiempo = Fecha.Subtract(FechaInicio).Duration
        Tiempo = Tiempo + TiempoActivo
        ' Hours leaves out whole days, so totals over 24 hours wrap.
        tiempoFormato = Right(StringDecoder.DecodeString("2ı") & Tiempo.Hours, 2) & StringDecoder.DecodeString(";") & Right(StringDecoder.DecodeString("2ı") & Tiempo.Minutes, 2) & StringDecoder.DecodeString(";") & _
        Right(StringDecoder.DecodeString("2ı") & Tiempo.Seconds, 2) & StringDecoder.DecodeString("/") & Right(StringDecoder.DecodeString("3Ĳȱ") & Tiempo.Milliseconds, 3)
    End Sub
    Private Sub TimerElapsed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTiempo.Tick

    End Sub

End Class
