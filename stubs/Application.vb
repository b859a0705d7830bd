' Sustituto sencillo de Microsoft.Office.Interop.Excel (no hay Office ni COM): la aplicación Excel en memoria.
' Solo los miembros que llama el programa; CreateObject("excel.application") la encuentra por su ProgId.

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application

        Public Property Visible As Boolean
        Public Property ScreenUpdating As Boolean = True
        Public Property DisplayAlerts As Boolean = True
        Public Property UserControl As Boolean

        Public ReadOnly Property Workbooks As Workbooks

        ' Celdas copiadas con Range.Copy, a la espera de Range.PasteSpecial
        Friend Portapapeles As Object(,)

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public Sub Quit()
            For Each libro As Workbook In Workbooks.Abiertos.ToList()
                libro.Close(False)
            Next
            Portapapeles = Nothing
        End Sub

        ' Error al modo de Excel: una COMException con un código de error de Excel
        Friend Shared Function ErrorExcel(ByVal mensaje As String) As COMException
            Return New COMException(mensaje, &H800A03EC)
        End Function

    End Class

    Public Enum XlPasteType
        xlPasteAll = 0
    End Enum

    Public Enum XlPasteSpecialOperation
        xlPasteSpecialOperationNone = 0
    End Enum

End Namespace
