' Sustituto sencillo de Microsoft.Office.Interop.Excel: los libros abiertos (Workbooks) y un libro (Workbook).
' Open lee de un archivo .xlsx los nombres de las hojas y los valores de sus celdas; un archivo que no existe da error.

Namespace Microsoft.Office.Interop.Excel

    Public Class Workbooks

        Private ReadOnly _app As Application
        Friend ReadOnly Abiertos As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        ''' <summary>
        ''' Arguments after Filename are ignored and only a zip package such as .xlsx can be read,
        ''' whereas Excel honours options such as ReadOnly and Password and also opens .xls and .csv
        ''' files.
        ''' </summary>
        Public Function Open(ByVal Filename As String, ParamArray Opciones() As Object) As Workbook
            If String.IsNullOrEmpty(Filename) OrElse Not File.Exists(Filename) Then
                Throw Application.ErrorExcel("No se encuentra '" & Filename & "'. Compruebe que el nombre y la ubicación del archivo son correctos.")
            End If
            Dim libro As New Workbook(_app, Filename)
            Try
                Using zip As New ZipArchive(File.OpenRead(Filename), ZipArchiveMode.Read)
                    LeerXlsx(zip, libro)
                End Using
            Catch ex As InvalidDataException
                Throw Application.ErrorExcel("El formato o la extensión del archivo '" & Filename & "' no son válidos.")
            End Try
            Abiertos.Add(libro)
            Return libro
        End Function

        Private Shared Sub LeerXlsx(ByVal zip As ZipArchive, ByVal libro As Workbook)
            Dim main As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Dim rel As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Dim pkg As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"
            Dim textos As New List(Of String)
            Dim xTextos = Leer(zip, "xl/sharedStrings.xml")
            If xTextos IsNot Nothing Then
                textos = xTextos.Root.Elements(main + "si").Select(Function(si) String.Concat(si.Descendants(main + "t").Select(Function(t) t.Value))).ToList()
            End If
            Dim destinos = Leer(zip, "xl/_rels/workbook.xml.rels").Root.Elements(pkg + "Relationship").ToDictionary(Function(r) r.Attribute("Id").Value, Function(r) r.Attribute("Target").Value)
            For Each xHoja In Leer(zip, "xl/workbook.xml").Root.Descendants(main + "sheet")
                Dim hoja = libro.Sheets.Agregar(xHoja.Attribute("name").Value)
                Dim destino = destinos(xHoja.Attribute(rel + "id").Value).TrimStart("/"c)
                If Not destino.StartsWith("xl/") Then destino = "xl/" & destino
                For Each c In Leer(zip, destino).Root.Descendants(main + "c")
                    Dim celda = Range.Celda(c.Attribute("r").Value)
                    Dim valor As Object = Nothing
                    Select Case CStr(c.Attribute("t"))
                        Case "s" : valor = textos(CInt(c.Element(main + "v").Value))
                        Case "inlineStr" : valor = String.Concat(c.Descendants(main + "t").Select(Function(t) t.Value))
                        Case "b" : valor = c.Element(main + "v").Value = "1"
                        Case Else
                            ' Numbers stay Double, dates included, and formulas keep only their
                            ' cached value, whereas Excel's Value returns a Date for
                            ' date-formatted cells.
                            If c.Element(main + "v") IsNot Nothing Then valor = Double.Parse(c.Element(main + "v").Value, Globalization.CultureInfo.InvariantCulture)
                    End Select
                    hoja.Celdas(Worksheet.Clave(celda.Item1, celda.Item2)) = valor
                Next
            Next
        End Sub

        Private Shared Function Leer(ByVal zip As ZipArchive, ByVal nombre As String) As XDocument
            Dim entrada = zip.GetEntry(nombre)
            If entrada Is Nothing Then Return Nothing
            Using s = entrada.Open()
                Return XDocument.Load(s)
            End Using
        End Function

    End Class

    Public Class Workbook

        Friend ReadOnly App As Application
        Friend ReadOnly Ruta As String
        Friend HojaActiva As Worksheet
        Public ReadOnly Property Sheets As Sheets

        Friend Sub New(ByVal app As Application, ByVal ruta As String)
            Me.App = app
            Me.Ruta = ruta
            Sheets = New Sheets(Me)
        End Sub

        ' Cierra el libro sin guardar: el sustituto no escribe archivos
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            App.Workbooks.Abiertos.Remove(Me)
        End Sub

    End Class

End Namespace
