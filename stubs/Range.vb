' Sustituto sencillo de Microsoft.Office.Interop.Excel: un rango de celdas de una hoja, con su valor,
' copiar y pegar, borrar (las celdas de debajo suben) y activar.

Namespace Microsoft.Office.Interop.Excel

    Public Class Range

        Private ReadOnly _hoja As Worksheet
        Private ReadOnly _fila, _columna, _filas, _columnas As Integer

        Friend Sub New(ByVal hoja As Worksheet, ByVal fila As Integer, ByVal columna As Integer, ByVal filas As Integer, ByVal columnas As Integer)
            _hoja = hoja : _fila = fila : _columna = columna : _filas = filas : _columnas = columnas
        End Sub

        ' "B12" -> (12, 2)
        Friend Shared Function Celda(ByVal direccion As String) As Tuple(Of Integer, Integer)
            Dim m = Regex.Match(If(direccion, "").Replace("$", "").Trim().ToUpperInvariant(), "^([A-Z]{1,3})([0-9]{1,7})$")
            If Not m.Success OrElse CInt(m.Groups(2).Value) < 1 Then Throw Application.ErrorExcel("La referencia '" & direccion & "' no es válida.")
            Dim columna = 0
            For Each letra In m.Groups(1).Value
                columna = columna * 26 + (AscW(letra) - AscW("A"c) + 1)
            Next
            Return Tuple.Create(CInt(m.Groups(2).Value), columna)
        End Function

        ' "A1" o "A1:H4" -> {fila, columna, filas, columnas}
        Friend Shared Function Rectangulo(ByVal direccion As String) As Integer()
            Dim partes = If(direccion, "").Split(":"c)
            Dim a = Celda(partes(0))
            Dim b = If(partes.Length = 2, Celda(partes(1)), a)
            If partes.Length > 2 Then Throw Application.ErrorExcel("La referencia '" & direccion & "' no es válida.")
            Dim f = Math.Min(a.Item1, b.Item1), c = Math.Min(a.Item2, b.Item2)
            Return {f, c, Math.Abs(a.Item1 - b.Item1) + 1, Math.Abs(a.Item2 - b.Item2) + 1}
        End Function

        ' Un valor para todas las celdas, o una matriz de dos dimensiones desde la primera celda
        Public Property Value As Object
            Get
                If _filas = 1 AndAlso _columnas = 1 Then Return Leer(0, 0)
                Dim m = Array.CreateInstance(GetType(Object), {_filas, _columnas}, {1, 1})
                For i = 0 To _filas - 1
                    For j = 0 To _columnas - 1
                        m.SetValue(Leer(i, j), i + 1, j + 1)
                    Next
                Next
                Return m
            End Get
            Set(ByVal valor As Object)
                Comprobar()
                Dim m = TryCast(valor, Array)
                For i = 0 To _filas - 1
                    For j = 0 To _columnas - 1
                        If m IsNot Nothing AndAlso m.Rank = 2 Then
                            Dim fi = m.GetLowerBound(0) + i, cj = m.GetLowerBound(1) + j
                            Escribir(i, j, If(fi <= m.GetUpperBound(0) AndAlso cj <= m.GetUpperBound(1), m.GetValue(fi, cj), Nothing))
                        Else
                            Escribir(i, j, valor)
                        End If
                    Next
                Next
            End Set
        End Property

        Public Function Resize(ByVal RowSize As Object, ByVal ColumnSize As Object) As Range
            Return New Range(_hoja, _fila, _columna, Convert.ToInt32(RowSize), Convert.ToInt32(ColumnSize))
        End Function

        ''' <summary>
        ''' The copy goes to the stub's App.Portapapeles, not the system clipboard, and holds only
        ''' cell values, unlike Excel, which puts the range with its formats on the clipboard.
        ''' </summary>
        Public Sub Copy()
            Dim copia(_filas - 1, _columnas - 1) As Object
            For i = 0 To _filas - 1
                For j = 0 To _columnas - 1
                    copia(i, j) = Leer(i, j)
                Next
            Next
            _hoja.Libro.App.Portapapeles = copia
        End Sub

        ' Pega lo copiado: repetido si el destino es múltiplo de lo copiado, si no una vez desde la primera celda
        Public Sub PasteSpecial(Optional ByVal Paste As XlPasteType = XlPasteType.xlPasteAll, Optional ByVal Operation As XlPasteSpecialOperation = XlPasteSpecialOperation.xlPasteSpecialOperationNone)
            ' Paste and Operation are ignored and only values are written, whereas Excel honours
            ' the paste type and the arithmetic operation.
            Dim copia = _hoja.Libro.App.Portapapeles
            If copia Is Nothing Then Throw Application.ErrorExcel("No hay nada copiado que pegar.")
            Comprobar()
            Dim cf = copia.GetLength(0), cc = copia.GetLength(1)
            Dim filas = If(_filas Mod cf = 0, _filas, cf), columnas = If(_columnas Mod cc = 0, _columnas, cc)
            For i = 0 To filas - 1
                For j = 0 To columnas - 1
                    Escribir(i, j, copia(i Mod cf, j Mod cc))
                Next
            Next
        End Sub

        ' Borra el rango: las celdas de debajo, en las mismas columnas, suben
        Public Sub Delete()
            ' Takes no Shift argument and always moves cells up within the range's own columns,
            ' whereas Excel without Shift picks the direction from the range's shape.
            Comprobar()
            Dim ultima = If(_hoja.Celdas.Count = 0, 0, CInt(_hoja.Celdas.Keys.Max() >> 16))
            For f = _fila To Math.Max(ultima, _fila + _filas - 1)
                For c = _columna To _columna + _columnas - 1
                    Dim origen = Worksheet.Clave(f + _filas, c), valor As Object = Nothing
                    _hoja.Celdas.TryGetValue(origen, valor)
                    _hoja.Celdas.Remove(Worksheet.Clave(f, c))
                    If valor IsNot Nothing Then _hoja.Celdas(Worksheet.Clave(f, c)) = valor
                    _hoja.Celdas.Remove(origen)
                Next
            Next
        End Sub

        Public Sub Activate()
            _hoja.Activate()
            _hoja.CeldaActiva = Me
        End Sub

        Private Sub Comprobar()
            If _hoja.Protegida Then Throw Application.ErrorExcel("La celda o el gráfico que intenta cambiar está en una hoja protegida.")
        End Sub

        Private Function Leer(ByVal i As Integer, ByVal j As Integer) As Object
            Dim valor As Object = Nothing
            _hoja.Celdas.TryGetValue(Worksheet.Clave(_fila + i, _columna + j), valor)
            Return valor
        End Function

        Private Sub Escribir(ByVal i As Integer, ByVal j As Integer, ByVal valor As Object)
            If valor Is Nothing Then
                _hoja.Celdas.Remove(Worksheet.Clave(_fila + i, _columna + j))
            Else
                _hoja.Celdas(Worksheet.Clave(_fila + i, _columna + j)) = valor
            End If
        End Sub

    End Class

End Namespace
