' Fills three worksheets of an Excel workbook from declaration data: a Spanish office address
' sheet, a foreign office address sheet, and a sheet of commercial registrations in other
' countries. Each method takes its rows from AppGlobals.Declaracion and deletes the worksheet when
' there are none. Otherwise it writes the values, activates a cell and protects the sheet with
' _Pass. The two address methods repeat a template block per record, writing cells at row offsets
' kept in class fields and moving those fields down by the block height. Those fields are not
' reset here, so each method expects them at their starting rows when it is called.
Option Strict On
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms
Partial Public Class AuditExcelWriter

    'Dirección

    Private Sub FillSpanishOfficeSheet(ByRef xls As Excel.Worksheet)
        Dim intNrRegistro As Integer = 0


        ' Select with an empty filter returns every row of the view's underlying table, so the
        ' rows are read from the table itself rather than through the view.
        Dim dtOficinases As DataRow() = AppGlobals.Declaracion.CreateEmptyView().Table.Select("")
        Dim intOficinasesCount As Integer = dtOficinases.Length

        ' With no rows the whole worksheet is removed and nothing else runs, so the sheet is
        ' neither filled nor protected.
        If intOficinasesCount <= 0 Then
            xls.Delete()

        Else

            For Each drOficinases As DataRow In dtOficinases

                ' The street type is not copied directly: a column value of the row is passed to
                ' QueryScalar, and the looked-up result is written as text.
                Dim strTipoVia As String = AppGlobals.Declaracion.QueryScalar(drOficinases("").ToString()).ToString()

                ' Each cell address joins a column field to a row field, so a column "B" with row
                ' 12 gives "B12"; only the row parts change between records.
                xls.Range(_cOficinaespTipoVia & _intOficinaespTipoVia).Value = strTipoVia

                xls.Range(_cOficinaespNombreVia & _intOficinaespNombreVia).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespNumeracion & _intOficinaespNumeracion).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespNumCasa & _intOficinaespNumCasa).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespCalificador & _intOficinaespCalificador).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespBloque & _intOficinaespBloque).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespPortal & _intOficinaespPortal).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespEscalera & _intOficinaespEscalera).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespPlanta & _intOficinaespPlanta).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespPuerta & _intOficinaespPuerta).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespDatosComplementarios & _intOficinaespDatosComplementarios).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespLocalidad & _intOficinaespLocalidad).Value = drOficinases("").ToString()

                ' The province cell gets the result of a filtered lookup keyed by a row value, not
                ' the raw column.
                Dim strCodProvincia As String = AppGlobals.Declaracion.QueryScalarFiltered(drOficinases("").ToString())

                xls.Range(_cOficinaespProvincia & _intOficinaespProvincia).Value = strCodProvincia


                xls.Range(_cOficinaespMunicipio & _intOficinaespMunicipio).Value = drOficinases("").ToString()


                xls.Range(_cOficinaespCP & _intOficinaespCP).Value = drOficinases("").ToString

                xls.Range(_cOficinaespTelefonoFijo & _intOficinaespTelefonoFijo).Value = drOficinases("").ToString()

                xls.Range(_cOficinaespMovil & _intOficinaespMovil).Value = drOficinases("").ToString

                'Copiamos la plantilla
                xls.Range(_cOficinaespRangoPlantillaX & _intOficinaespRangoPlantillaX, _cOficinaespRangoPlantillaY & _intOficinaespRangoPlantillaY).Copy()
                ' The template block is pasted 11 rows lower with all contents and formats, so the
                ' next record finds a block ready to fill; 11 is the height of one office block.
                xls.Range(_cOficinaespRangoPlantillaX & _intOficinaespRangoPlantillaX + 11, _cOficinaespRangoPlantillaY & _intOficinaespRangoPlantillaY + 11).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                'Incrementamos la posición en la plantilla y las columnas con los Datos
                _intOficinaespRangoPlantillaX += 11
                _intOficinaespRangoPlantillaY += 11

                ' Every row field must move by the same 11 as the template, or later records would
                ' land in the wrong block. With the template at row 10, the pastes go to rows 21
                ' and 32 for two records. After the loop, the block at the final offset, pasted
                ' for a record that never comes, is deleted, which with two records removes the
                ' block at 32.
                _intOficinaespTipoVia += 11
                _intOficinaespNombreVia += 11
                _intOficinaespNumeracion += 11
                _intOficinaespNumCasa += 11
                _intOficinaespCalificador += 11
                _intOficinaespBloque += 11
                _intOficinaespPortal += 11
                _intOficinaespEscalera += 11
                _intOficinaespPlanta += 11
                _intOficinaespPuerta += 11
                _intOficinaespDatosComplementarios += 11
                _intOficinaespLocalidad += 11
                _intOficinaespProvincia += 11
                _intOficinaespMunicipio += 11
                _intOficinaespCP += 11
                _intOficinaespTelefonoFijo += 11
                _intOficinaespMovil += 11

                intNrRegistro += 1
            Next
            'Elimina el último rango copiado, que está vacío
            xls.Range(_cOficinaespRangoPlantillaX & _intOficinaespRangoPlantillaX, _cOficinaespRangoPlantillaY & _intOficinaespRangoPlantillaY).Delete()

            'Desactiva el rango de selección
            xls.Range("", Missing.Value).Activate()

            'Protegemos la hoja
            xls.Protect(_Pass)

        End If

    End Sub


    'Oficina Extranjera

    'Dirección

    Private Sub FillExternalOfficeSheet(ByRef xls As Excel.Worksheet)
        ' The foreign offices come from CreatePrimaryView and are enumerated through the view
        ' itself, so any filter or sort it carries applies here.
        Dim dtOficinasEXT As DataView = AppGlobals.Declaracion.CreatePrimaryView()

        If dtOficinasEXT.Count <= 0 Then
            xls.Delete()

        Else

            For Each drOficinasEXT As DataRowView In dtOficinasEXT
                ' Unlike the Spanish sheet, every value here is copied straight from a column,
                ' with no lookups.
                xls.Range(_cOficinaextDomicilio & _intOficinaextDomicilio).Value = drOficinasEXT("").ToString()

                xls.Range(_cOficinaextDomicilio2 & _intOficinaextDomicilio2).Value = drOficinasEXT("").ToString()

                xls.Range(_cOficinaextPoblacion & _intOficinaextPoblacion).Value = drOficinasEXT("").ToString

                xls.Range(_cOficinaextProvincia & _intOficinaextProvincia).Value = drOficinasEXT("").ToString()

                xls.Range(_cOficinaextCP & _intOficinaextCP).Value = drOficinasEXT("").ToString

                xls.Range(_cOficinaextTelefonoFijo & _intOficinaextTelefonoFijo).Value = drOficinasEXT("").ToString

                xls.Range(_cOficinaextTelefonoMovil & _intOficinaextTelefonoMovil).Value = drOficinasEXT("").ToString()

                xls.Range(_cOficinaextPais & _intOficinaextPais).Value = drOficinasEXT("").ToString

                'Si tiene las 2 direcciones establecidas
                If CBool(drOficinasEXT("")) And CBool(drOficinasEXT("")) Then
                    ' The address type cell is chosen from two boolean flags of the row: both set,
                    ' only the first, or only the second. When neither is set, the cell keeps
                    ' whatever the template block held.
                    xls.Range(_cOficinaextTipoDomicilio & _intOficinaextTipoDomicilio).Value = ""
                    'Dirección válida
                ElseIf CBool(drOficinasEXT("")) Then
                    xls.Range(_cOficinaextTipoDomicilio & _intOficinaextTipoDomicilio).Value = ""
                    'Dirección postal
                ElseIf CBool(drOficinasEXT("")) Then
                    xls.Range(_cOficinaextTipoDomicilio & _intOficinaextTipoDomicilio).Value = ""
                End If

                'Copiamos la plantilla
                xls.Range(_cOficinaextRangoPlantillaX & _intOficinaextRangoPlantillaX, _cOficinaextRangoPlantillaY & _intOficinaextRangoPlantillaY).Copy()
                ' This uses the same template scheme as the Spanish sheet with a block height of 7
                ' rows, so the nine row fields and both template bounds advance by 7 together.
                xls.Range(_cOficinaextRangoPlantillaX & _intOficinaextRangoPlantillaX + 7, _cOficinaextRangoPlantillaY & _intOficinaextRangoPlantillaY + 7).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                'Incrementamos la posición en la plantilla y las columnas con los Datos
                _intOficinaextRangoPlantillaX += 7
                _intOficinaextRangoPlantillaY += 7

                _intOficinaextDomicilio += 7
                _intOficinaextDomicilio2 += 7
                _intOficinaextPoblacion += 7
                _intOficinaextProvincia += 7
                _intOficinaextCP += 7
                _intOficinaextTelefonoFijo += 7
                _intOficinaextTelefonoMovil += 7
                _intOficinaextPais += 7
                _intOficinaextTipoDomicilio += 7
            Next

            'Elimina el último rango copiado, que está vacío
            xls.Range(_cOficinaextRangoPlantillaX & _intOficinaextRangoPlantillaX, _cOficinaextRangoPlantillaY & _intOficinaextRangoPlantillaY).Delete()

            ' The view is disposed only after the loop has read all of its rows.
            dtOficinasEXT.Dispose()

            'Desactiva el rango de selección
            xls.Range("", Missing.Value).Activate()

            'Protegemos la hoja
            xls.Protect(_Pass)
        End If

    End Sub


    'Inscripciones Mercantiles en otros países
    'Datos

    Private Sub FillForeignRegistrationsSheet(ByRef xls As Excel.Worksheet)
        ' Unlike the address sheets, this one writes all records at once. Values are collected
        ' into an object array and assigned to a single resized range instead of one interop call
        ' per cell.
        Dim dtIscripcionesMercantilesotrosPaises As DataView = AppGlobals.Declaracion.CreateSecondaryView()

        If dtIscripcionesMercantilesotrosPaises.Count <= 0 Then
            xls.Delete()
            ' Exit Sub stops the rest from running against the deleted sheet.
            Exit Sub
        End If

        'Array para evitar trabajar con Range
        Dim OperInsMerOtrosPaises(dtIscripcionesMercantilesotrosPaises.Table.Rows.Count * 2, 8) As Object

        ' The array declared above has upper bounds Rows.Count*2 and 8, giving 2n+1 rows and 9
        ' columns for n table rows. The counter starts at -1 so the first increment points at
        ' array row 0.
        Dim intFilaOperOtrosPaises As Integer = -1


        'Cogemos el rango Actual
        xls.Range(_cInscripcionesOtrosPaisesRangoPlantillaX & _intInscripcionesOtrosPaisesRangoPlantillaX, _cInscripcionesOtrosPaisesRangoPlantillaY & _intInscripcionesOtrosPaisesRangoPlantillaY).Copy()

        'Copiamos el rango tantas veces como sea necesario
        If dtIscripcionesMercantilesotrosPaises.Table.Rows.Count > 1 Then xls.Range(_cInscripcionesOtrosPaisesRangoPlantillaX & _intInscripcionesOtrosPaisesRangoPlantillaY + 1, _cInscripcionesOtrosPaisesRangoPlantillaY & _intInscripcionesOtrosPaisesRangoPlantillaY + ((dtIscripcionesMercantilesotrosPaises.Table.Rows.Count - 1) * 2)).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)


        ' The template is copied once before this loop. When the table has more than one row, it
        ' is pasted over sheet rows Y+1 to Y+(n-1)*2, where Y is the template's second row field;
        ' for n=3 and Y=20 that is rows 21 to 24.
        For Each drRowViewIMOtrosPaises As DataRowView In dtIscripcionesMercantilesotrosPaises

            intFilaOperOtrosPaises += 1

            ' Each record fills three cells of its array row, at column indices held in fields
            ' rather than fixed numbers.
            OperInsMerOtrosPaises(intFilaOperOtrosPaises, _intInscripcionesOtrosPaisesNumeroRegistro) = drRowViewIMOtrosPaises("").ToString

            OperInsMerOtrosPaises(intFilaOperOtrosPaises, _intInscripcionesOtrosPaisInscripcion) = drRowViewIMOtrosPaises("").ToString

            OperInsMerOtrosPaises(intFilaOperOtrosPaises, _intInscripcionesOtrosPaisesAutoridadComp) = drRowViewIMOtrosPaises("").ToString

            ' The second increment leaves the next array row as Nothing, so records sit at rows 0,
            ' 2, 4 and each is followed by an empty row. The array is then written into a range of
            ' Count*2 rows by 8 columns starting at the template's top-left cell.
            intFilaOperOtrosPaises += 1

        Next

        'Aplicamos los datos
        xls.Range(_cInscripcionesOtrosPaisesRangoPlantillaX & _intInscripcionesOtrosPaisesRangoPlantillaX).Resize(dtIscripcionesMercantilesotrosPaises.Count * 2, 8).Value = OperInsMerOtrosPaises

        'Desactiva el rango de selección
        xls.Range("", Missing.Value).Activate()

        'Protegemos la hoja
        xls.Protect(_Pass)

    End Sub


End Class
