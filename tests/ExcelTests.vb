Imports System.IO
Imports System.IO.Compression

' Trabajos de Excel: exportar la declaración al libro y crear una declaración desde un libro (modo Excel),
' por el AuditExcelWriter del programa sobre el sustituto de Excel de stubs/.
Public Class ExcelTests

    ' Exportar: el escritor abre la plantilla del programa en el Excel sustituto; su nombre está oculto, así que
    ' Workbooks.Open falla como en Excel y el trabajo acaba ahí, con el error de Excel y la cultura repuesta.
    <Fact>
    Public Sub Exportar_AbreLaPlantillaYParaEnElNombreOculto()
        RunOnUi(Sub()
                    Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                    Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Call New AuditExcelWriter().ExportWorkbook(1D, 2, 3D, 4, 5D, 6, 7D, 8, 9D, 10))
                    Assert.Contains("No se encuentra '" & Application.StartupPath, ex.Message)
                    Assert.Same(cultura, Threading.Thread.CurrentThread.CurrentCulture)
                    ' sin ningún Excel abierto, cerrar el proceso de Excel no hace nada
                    SystemHelper.KillProcess()
                End Sub)
    End Sub

    ' Importar (declaración nueva en modo Excel): abre el libro, avisa del progreso y reconoce la hoja de
    ' aplicabilidad; la lectura de la hoja por OleDb es lo que no hay en Mono y ahí acaba.
    <Fact>
    Public Sub Importar_LeeElLibroHastaLaHojaDeAplicabilidad()
        RunOnUi(Sub()
                    Dim ruta = LibroXlsx("Portada", "Aplicabilidad")
                    Dim avisos As New List(Of String)
                    Dim escritor As New AuditExcelWriter
                    AddHandler escritor.EvtProgreso, Sub(texto, valor, maximo) avisos.Add(texto & "|" & maximo)
                    Assert.ThrowsAny(Of Exception)(Sub() escritor.ExportWorkbook(ruta))
                    Assert.EndsWith(ruta & "|7", avisos(0))
                    Assert.Equal("Generando Aplicabilidad|2", avisos(1))
                End Sub)
    End Sub

    ' Importar un libro que no existe: el error de Excel se muestra y no se importa nada.
    <Fact>
    Public Sub Importar_LibroQueNoExiste_MuestraElError()
        RunOnUi(Sub()
                    Dim avisos As New List(Of String)
                    Dim escritor As New AuditExcelWriter
                    AddHandler escritor.EvtProgreso, Sub(texto, valor, maximo) avisos.Add(texto)
                    Dim dialogos = OnDialog(Of Form)(Sub(f) f.Close())
                    escritor.ExportWorkbook(Path.Combine(Path.GetTempPath(), "no-existe.xlsx"))
                    Assert.Equal(1, dialogos.Count)
                    Assert.Empty(avisos)
                End Sub)
    End Sub

    ' Un libro .xlsx mínimo con hojas vacías de esos nombres
    Private Shared Function LibroXlsx(ParamArray hojas() As String) As String
        Dim ruta = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Using zip As New ZipArchive(File.Create(ruta), ZipArchiveMode.Create)
            Dim escribir = Sub(nombre As String, xml As String)
                               Using s As New StreamWriter(zip.CreateEntry(nombre).Open())
                                   s.Write(xml)
                               End Using
                           End Sub
            Dim ns = "xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"""
            escribir("xl/workbook.xml", "<workbook " & ns & "><sheets>" & String.Concat(hojas.Select(Function(h, i) $"<sheet name=""{h}"" sheetId=""{i + 1}"" r:id=""r{i + 1}""/>")) & "</sheets></workbook>")
            escribir("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" & String.Concat(hojas.Select(Function(h, i) $"<Relationship Id=""r{i + 1}"" Target=""worksheets/sheet{i + 1}.xml""/>")) & "</Relationships>")
            For i = 0 To hojas.Length - 1
                escribir($"xl/worksheets/sheet{i + 1}.xml", "<worksheet " & ns & "><sheetData/></worksheet>")
            Next
        End Using
        Return ruta
    End Function

End Class
