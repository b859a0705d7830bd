' Sustituto sencillo de Microsoft.Office.Interop.Excel: las hojas de un libro (Sheets) y una hoja (Worksheet),
' con sus celdas en memoria, su borrado y su protección.

Namespace Microsoft.Office.Interop.Excel

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly _libro As Workbook
        Private ReadOnly _hojas As New List(Of Worksheet)

        Friend Sub New(ByVal libro As Workbook)
            _libro = libro
        End Sub

        Friend Function Agregar(ByVal nombre As String) As Worksheet
            Dim hoja As New Worksheet(_libro, nombre)
            _hojas.Add(hoja)
            Return hoja
        End Function

        Friend Sub Quitar(ByVal hoja As Worksheet)
            If _hojas.Count = 1 Then Throw Application.ErrorExcel("Un libro debe contener al menos una hoja visible.")
            _hojas.Remove(hoja)
        End Sub

        ' Por número (desde 1) o por nombre de hoja
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Dim hoja As Worksheet
                If TypeOf Index Is String Then
                    hoja = _hojas.Find(Function(h) String.Equals(h.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Else
                    Dim n = Convert.ToInt32(Index)
                    hoja = If(n >= 1 AndAlso n <= _hojas.Count, _hojas(n - 1), Nothing)
                End If
                If hoja Is Nothing Then Throw Application.ErrorExcel("Subíndice fuera del intervalo.")
                Return hoja
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _hojas.Count
            End Get
        End Property

        ' Recorre una copia: el programa borra hojas mientras las recorre
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _hojas.ToList().GetEnumerator()
        End Function

    End Class

    Public Class Worksheet

        Friend ReadOnly Libro As Workbook
        Friend ReadOnly Celdas As New Dictionary(Of Long, Object)
        Friend Protegida As Boolean
        Friend Contrasena As String
        Friend CeldaActiva As Range
        Public Property Name As String

        Friend Sub New(ByVal libro As Workbook, ByVal nombre As String)
            Me.Libro = libro
            Name = nombre
        End Sub

        Friend Shared Function Clave(ByVal fila As Integer, ByVal columna As Integer) As Long
            Return (CLng(fila) << 16) Or columna
        End Function

        Public Sub Activate()
            Libro.HojaActiva = Me
        End Sub

        Public Sub [Select]()
            Libro.HojaActiva = Me
        End Sub

        ''' <summary>
        ''' No confirmation is shown, whereas Excel asks before deleting a sheet unless
        ''' DisplayAlerts is False.
        ''' </summary>
        Public Sub Delete()
            Libro.Sheets.Quitar(Me)
        End Sub

        ''' <summary>
        ''' DrawingObjects and Scenarios are ignored, whereas Excel uses them to protect shapes and
        ''' scenarios.
        ''' </summary>
        Public Sub Protect(Optional ByVal Password As Object = Nothing, Optional ByVal DrawingObjects As Object = Nothing, Optional ByVal Contents As Object = Nothing, Optional ByVal Scenarios As Object = Nothing)
            Contrasena = If(Password Is Nothing, Nothing, CStr(Password))
            Protegida = Contents Is Nothing OrElse CBool(Contents)
        End Sub

        ' Una celda o rango ("A1", "A1:H4") o el rectángulo entre dos celdas
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            ' Cell1 and Cell2 go through CStr, so only address strings work here, while Excel also
            ' accepts Range objects for both.
            Dim a = Excel.Range.Rectangulo(CStr(Cell1))
            If Cell2 IsNot Nothing AndAlso Not TypeOf Cell2 Is System.Reflection.Missing Then
                Dim b = Excel.Range.Rectangulo(CStr(Cell2))
                Dim arriba = Math.Min(a(0), b(0)), izquierda = Math.Min(a(1), b(1))
                a = {arriba, izquierda, Math.Max(a(0) + a(2), b(0) + b(2)) - arriba, Math.Max(a(1) + a(3), b(1) + b(3)) - izquierda}
            End If
            Return New Range(Me, a(0), a(1), a(2), a(3))
        End Function

    End Class

End Namespace
