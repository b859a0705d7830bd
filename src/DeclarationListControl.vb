''' <summary>
''' Lists declaration records in CListview1 and handles its insert, edit, delete and delete-all
''' events. Each list row packs one record into 21 cells: a document and its type, CCajaTextoROACa1,
''' the two name boxes and their join, then three groups of five cells, each holding a descriptor
''' value, a period, a company document, a check flag and a checked period. Insertar and Editar copy
''' those cells to and from a modal AuditorStaffCaptureForm. Eliminar and EliminarTodo call
''' AppGlobals.Declaracion before they drop rows from the list. LoadDeclarations rebuilds rows from
''' stored records, merging up to three records that share a Sql value into one row.
''' </summary>
Public Class DeclarationListControl
    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CListview1.LoadColumns(New Object() {100, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString(""), _
                                             100, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString(""), _
                                             250, StringDecoder.DecodeString(""), _
                                             75, StringDecoder.DecodeString(""), _
                                             150, StringDecoder.DecodeString(""), _
                                             100, StringDecoder.DecodeString("Mŋɇ"), _
                                             0, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString(""), _
                                             75, StringDecoder.DecodeString(""), _
                                             150, StringDecoder.DecodeString(""), _
                                             100, StringDecoder.DecodeString("Mŋɇ"), _
                                             0, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString(""), _
                                             75, StringDecoder.DecodeString(""), _
                                             150, StringDecoder.DecodeString(""), _
                                             100, StringDecoder.DecodeString("Mŋɇ"), _
                                             0, StringDecoder.DecodeString(""), _
                                             0, StringDecoder.DecodeString("")})
    End Sub

    ''' <summary>
    ''' Opens an empty form with ModoEditar False and, only when it returns OK, appends a row built
    ''' from its controls; any other result leaves the list unchanged.
    ''' </summary>
    Private Sub Insertar() Handles CListview1.EvtInsertar
        Dim Frm As New AuditorStaffCaptureForm
        With Frm
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .ModoEditar = False
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    ' Cell order here is what Editar reads by index: 0 the document, 1 its type, 2
                    ' CCajaTextoROACa1, 3 and 4 the name boxes, 5 their join, 6 to 10 group one,
                    ' 11 to 15 group two, 16 to 20 group three.
                    Dim lvi = New ListViewItem(Frm.CCajaTextoDocumento1.Texto)
                    ' The type is stored as text through CStr and parsed back with CInt in Editar,
                    ' so a type of 2 becomes the cell "2" and returns as 2.
                    lvi.SubItems.Add(CStr(Frm.CCajaTextoDocumento1.TipoDocumento))
                    lvi.SubItems.Add(Frm.CCajaTextoROACa1.Texto)
                    lvi.SubItems.Add(Frm.CCajaTextoNombre.Texto)
                    lvi.SubItems.Add(Frm.CCajaTextoApellidos.Texto)
                    ' Cell 5 puts CCajaTextoApellidos before CCajaTextoNombre; Editar never reads
                    ' it and recomputes it on every save.
                    lvi.SubItems.Add(Frm.CCajaTextoApellidos.Texto & StringDecoder.DecodeString("!") & Frm.CCajaTextoNombre.Texto)
                    ' Group one stores the combo value as is, while groups two and three replace
                    ' the sentinel value with a decoded placeholder.
                    lvi.SubItems.Add(Frm.CComboDescriptora1.Valor)
                    ' Both ends share one separator, and Editar splits on it, taking element 0 as
                    ' Desde and element 1 as Hasta.
                    lvi.SubItems.Add(Frm.CCajaPeriodo1.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo1.Hasta)
                    lvi.SubItems.Add(Frm.CCajaTextoDocumentoSociedad1.Texto)
                    ' The flag cell gets one decoded text when IsRangeChecked is true and another
                    ' otherwise; Editar ticks the box only when the cell equals the first.
                    lvi.SubItems.Add(IIf(Frm.CCajaPeriodoCheck1.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    lvi.SubItems.Add(Frm.CCajaPeriodoCheck1.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck1.Hasta)
                    ' The sentinel value is stored as the placeholder so that Editar can map it
                    ' back when the row is opened again.
                    If Frm.CComboDescriptora2.Valor = StringDecoder.DecodeString("/İ") Then
                        lvi.SubItems.Add(StringDecoder.DecodeString(""))
                    Else
                        lvi.SubItems.Add(Frm.CComboDescriptora2.Valor)
                    End If
                    lvi.SubItems.Add(Frm.CCajaPeriodo2.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo2.Hasta)
                    lvi.SubItems.Add(Frm.CCajaTextoDocumentoSociedad2.Texto)
                    lvi.SubItems.Add(IIf(Frm.CCajaPeriodoCheck2.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    lvi.SubItems.Add(Frm.CCajaPeriodoCheck2.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck2.Hasta)
                    If Frm.CComboDescriptora3.Valor = StringDecoder.DecodeString("/İ") Then
                        lvi.SubItems.Add(StringDecoder.DecodeString(""))
                    Else
                        lvi.SubItems.Add(Frm.CComboDescriptora3.Valor)
                    End If
                    lvi.SubItems.Add(Frm.CCajaPeriodo3.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo3.Hasta)
                    lvi.SubItems.Add(Frm.CCajaTextoDocumentoSociedad3.Texto)
                    lvi.SubItems.Add(IIf(Frm.CCajaPeriodoCheck3.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    lvi.SubItems.Add(Frm.CCajaPeriodoCheck3.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck3.Hasta)
                    ' Tag holds the row's zero-based position at the moment it is added, for
                    ' example 3 when three rows already exist; removing rows later does not
                    ' renumber it.
                    lvi.Tag = CListview1.ListView1.Items.Count
                    lvi.Selected = True
                    lvi.Focused = True
                    CListview1.ListView1.Items.Add(lvi)
                    ' The count label is refreshed only after the row is in the list, so it
                    ' includes the new item.
                    CListview1.UpdateCountLabel()
                    .Close()
                    Frm = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills the form from the first selected row, shows it with ModoEditar True and, on OK,
    ''' overwrites that same row in place. A row must be selected, because SelectedItems.Item(0) is
    ''' read before the dialog opens.
    ''' </summary>
    Private Sub Editar() Handles CListview1.EvtEditar
        Dim Frm As New AuditorStaffCaptureForm
        With Frm
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .ModoEditar = True
            With CListview1.ListView1.SelectedItems.Item(0)
                ' SetDocument receives the type parsed from cell 1 together with the document text
                ' from cell 0.
                Frm.CCajaTextoDocumento1.SetDocument(CInt(.SubItems.Item(1).Text), .Text)
                Frm.CCajaTextoROACa1.Texto = .SubItems.Item(2).Text
                Frm.CCajaTextoNombre.Texto = .SubItems.Item(3).Text
                Frm.CCajaTextoApellidos.Texto = .SubItems.Item(4).Text
                ' The reverse of the placeholder mapping: the placeholder cell selects the
                ' sentinel in the combo and any other text is used as SelectedValue. It runs for
                ' all three groups, including group one, which Insertar stores without mapping.
                Select Case .SubItems.Item(6).Text
                    Case StringDecoder.DecodeString("")
                        Frm.CComboDescriptora1.ComboBox1.SelectedValue = StringDecoder.DecodeString("/İ")
                    Case Else
                        Frm.CComboDescriptora1.ComboBox1.SelectedValue = .SubItems.Item(6).Text
                End Select
                ' Every period cell written here or in LoadDeclarations contains the separator,
                ' even on padded rows, so the split always yields an element 1.
                Frm.CCajaPeriodo1.Desde = Split(.SubItems.Item(7).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodo1.Hasta = Split(.SubItems.Item(7).Text, StringDecoder.DecodeString("#įȡ"))(1)
                Frm.CCajaTextoDocumentoSociedad1.Texto = .SubItems.Item(8).Text
                ' The checkbox is set from the stored flag text, and on save IsRangeChecked turns
                ' it back into a flag.
                Frm.CCajaPeriodoCheck1.CheckBox1.Checked = (.SubItems.Item(9).Text = StringDecoder.DecodeString("Y"))
                Frm.CCajaPeriodoCheck1.Desde = Split(.SubItems.Item(10).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodoCheck1.Hasta = Split(.SubItems.Item(10).Text, StringDecoder.DecodeString("#įȡ"))(1)
                Select Case .SubItems.Item(11).Text
                    Case StringDecoder.DecodeString("")
                        Frm.CComboDescriptora2.ComboBox1.SelectedValue = StringDecoder.DecodeString("/İ")
                    Case Else
                        Frm.CComboDescriptora2.ComboBox1.SelectedValue = .SubItems.Item(11).Text
                End Select
                Frm.CCajaPeriodo2.Desde = Split(.SubItems.Item(12).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodo2.Hasta = Split(.SubItems.Item(12).Text, StringDecoder.DecodeString("#įȡ"))(1)
                Frm.CCajaTextoDocumentoSociedad2.Texto = .SubItems.Item(13).Text
                Frm.CCajaPeriodoCheck2.CheckBox1.Checked = (.SubItems.Item(14).Text = StringDecoder.DecodeString("Y"))
                Frm.CCajaPeriodoCheck2.Desde = Split(.SubItems.Item(15).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodoCheck2.Hasta = Split(.SubItems.Item(15).Text, StringDecoder.DecodeString("#įȡ"))(1)
                Select Case .SubItems.Item(16).Text
                    Case StringDecoder.DecodeString("")
                        Frm.CComboDescriptora3.ComboBox1.SelectedValue = StringDecoder.DecodeString("/İ")
                    Case Else
                        Frm.CComboDescriptora3.ComboBox1.SelectedValue = .SubItems.Item(16).Text
                End Select
                Frm.CCajaPeriodo3.Desde = Split(.SubItems.Item(17).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodo3.Hasta = Split(.SubItems.Item(17).Text, StringDecoder.DecodeString("#įȡ"))(1)
                Frm.CCajaTextoDocumentoSociedad3.Texto = .SubItems.Item(18).Text
                Frm.CCajaPeriodoCheck3.CheckBox1.Checked = (.SubItems.Item(19).Text = StringDecoder.DecodeString("Y"))
                Frm.CCajaPeriodoCheck3.Desde = Split(.SubItems.Item(20).Text, StringDecoder.DecodeString("#įȡ"))(0)
                Frm.CCajaPeriodoCheck3.Hasta = Split(.SubItems.Item(20).Text, StringDecoder.DecodeString("#įȡ"))(1)
            End With
            ' ShowDialog blocks until the form closes, so DialogResult is read only after the user
            ' has finished.
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    ' Writing into the existing item keeps its Tag and position, so no row is
                    ' added or removed by an edit.
                    With CListview1.ListView1.SelectedItems.Item(0)
                        .Text = Frm.CCajaTextoDocumento1.Texto
                        .SubItems.Item(1).Text = CStr(Frm.CCajaTextoDocumento1.TipoDocumento)
                        .SubItems.Item(2).Text = Frm.CCajaTextoROACa1.Texto
                        .SubItems.Item(3).Text = Frm.CCajaTextoNombre.Texto
                        .SubItems.Item(4).Text = Frm.CCajaTextoApellidos.Texto
                        ' The joined name is rebuilt from the edited boxes so it matches cells 3
                        ' and 4.
                        .SubItems.Item(5).Text = Frm.CCajaTextoApellidos.Texto & StringDecoder.DecodeString("!") & Frm.CCajaTextoNombre.Texto
                        .SubItems.Item(6).Text = CStr(Frm.CComboDescriptora1.Valor)
                        .SubItems.Item(7).Text = Frm.CCajaPeriodo1.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo1.Hasta
                        .SubItems.Item(8).Text = Frm.CCajaTextoDocumentoSociedad1.Texto
                        .SubItems.Item(9).Text = IIf(Frm.CCajaPeriodoCheck1.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                        .SubItems.Item(10).Text = Frm.CCajaPeriodoCheck1.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck1.Hasta
                        ' Same sentinel-to-placeholder mapping as Insertar, so saved rows look the
                        ' same however they were made.
                        If Frm.CComboDescriptora2.Valor = StringDecoder.DecodeString("/İ") Then
                            .SubItems.Item(11).Text = StringDecoder.DecodeString("")
                        Else
                            .SubItems.Item(11).Text = CStr(Frm.CComboDescriptora2.Valor)
                        End If
                        .SubItems.Item(12).Text = Frm.CCajaPeriodo2.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo2.Hasta
                        .SubItems.Item(13).Text = Frm.CCajaTextoDocumentoSociedad2.Texto
                        .SubItems.Item(14).Text = IIf(Frm.CCajaPeriodoCheck2.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                        .SubItems.Item(15).Text = Frm.CCajaPeriodoCheck2.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck2.Hasta
                        If Frm.CComboDescriptora3.Valor = StringDecoder.DecodeString("/İ") Then
                            .SubItems.Item(16).Text = StringDecoder.DecodeString("")
                        Else
                            .SubItems.Item(16).Text = CStr(Frm.CComboDescriptora3.Valor)
                        End If
                        .SubItems.Item(17).Text = Frm.CCajaPeriodo3.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodo3.Hasta
                        .SubItems.Item(18).Text = Frm.CCajaTextoDocumentoSociedad3.Texto
                        .SubItems.Item(19).Text = IIf(Frm.CCajaPeriodoCheck3.IsRangeChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                        .SubItems.Item(20).Text = Frm.CCajaPeriodoCheck3.Desde & StringDecoder.DecodeString("#įȡ") & Frm.CCajaPeriodoCheck3.Hasta
                        .Selected = True
                        .Focused = True
                    End With
                    ' The form is closed and released only on OK; other results just leave the
                    ' With block.
                    .Close()
                    Frm = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the stored record whose key joins cell 0 and cell 2 with
    ''' a decoded separator. The row is removed only after DeleteByPair returns, so if that call
    ''' throws, or no row is selected, the exception is caught and the list stays as it was.
    ''' </summary>
    Private Sub Eliminar() Handles CListview1.EvtEliminar
        Select Case MessageBox.Show(StringDecoder.DecodeString(""), _
                                    StringDecoder.DecodeString(""), _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                Try
                    Dim Indice As Object = CListview1.ListView1.SelectedItems.Item(0).Text
                    Dim sql As Object = CListview1.ListView1.SelectedItems.Item(0).SubItems.Item(2).Text
                    ' Cell 2 is the same column LoadDeclarations fills from the stored record, so
                    ' the key is built from values the store supplied.
                    AppGlobals.Declaracion.DeleteByPair(CStr(Indice & StringDecoder.DecodeString(";") & sql))
                    CListview1.ListView1.SelectedItems.Item(0).Remove()
                    CListview1.UpdateCountLabel()
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Deletes every stored row in one DeleteAllRows call before clearing the list, and does
    ''' nothing when the user answers No.
    ''' </summary>
    Private Sub EliminarTodo() Handles CListview1.EvtEliminarTodo
        Select Case MessageBox.Show(StringDecoder.DecodeString(""), _
                                    StringDecoder.DecodeString(""), _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                AppGlobals.Declaracion.DeleteAllRows()
                With CListview1
                    .ListView1.Items.Clear()
                    CListview1.UpdateCountLabel()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Clears and shows the list without touching stored records, and resets the count label.
    ''' </summary>
    Public Sub ResetView()
        CListview1.Visible = True
        CListview1.ListView1.Items.Clear()
        CListview1.UpdateCountLabel()
    End Sub


    ''' <summary>
    ''' Items.Add appends to whatever rows the list already holds, and ResetView is what empties it.
    ''' </summary>
    Public Sub LoadDeclarations()
        Dim Tabla As DataTable = AppGlobals.Declaracion.GetRecordsByIdD()
        ' Select calls run against the copy Tabla2, so the table being looped over is only read.
        Dim Tabla2 As DataTable = Tabla.Copy
        Dim Repetir As Boolean = False
        Dim Repetir2 As Boolean = False
        ' p counts the rows of the current Sql value still to be consumed; 0 means the next row
        ' starts a new list item.
        Dim p As Integer = 0
        Dim lvi As ListViewItem = Nothing
        Dim dr As DataRow
        Dim indice As String
        With Tabla
            For Each dr In .Rows
                With CListview1.ListView1
                    Dim Agregar As Boolean = False
                    Select Case p
                        Case 0 'Siguiente Cesión
                            indice = dr.Item("Sql").ToString
                            ' Counts how many rows match this row's Sql value through a filter
                            ' built around it. Matching rows must come one after another in Tabla,
                            ' because the loop treats the following rows as this item's
                            ' continuation.
                            p = Tabla2.Select(StringDecoder.DecodeString("") & indice & StringDecoder.DecodeString("&")).Length
                            ' Repetir means a second row fills group two, and Repetir2 means a
                            ' third row fills group three.
                            Repetir = p >= 2
                            Repetir2 = p >= 3
                            lvi = New ListViewItem(dr.Item(StringDecoder.DecodeString("")).ToString)
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                            ' Cell 2 comes from a named column and is later half of Eliminar's
                            ' delete key.
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("VŌɃ͂")))
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")).ToString)
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")).ToString)
                            ' Only this path trims the joined name; Insertar and Editar store the
                            ' join untrimmed.
                            lvi.SubItems.Add((dr.Item(StringDecoder.DecodeString("")).ToString & StringDecoder.DecodeString("!") & dr.Item(StringDecoder.DecodeString("")).ToString).Trim)
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                            ' The stored field is used directly as the IIf condition, so it is
                            ' read as a Boolean.
                            lvi.SubItems.Add(IIf(dr.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                            lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                            ' The first row is consumed, so p = 0 here means this Sql value has
                            ' only one row.
                            p -= 1
                            If p = 0 Then
                                ' Pads groups two and three with five cells each, putting the
                                ' separator in cells 12, 15, 17 and 20 so Editar's splits succeed:
                                ' 11 cells plus 10 placeholders makes 21.
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                Agregar = True
                            End If
                        ' A continuation row of the current item, reached only while p is above 0.
                        Case Else
                            If Repetir Then
                                ' The second row of a Sql value becomes group two, cells 11 to 15.
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(IIf(dr.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                                p -= 1
                                ' With three rows, Repetir is cleared so the third row reaches the
                                ' Else branch below; with two rows, group three is padded and the
                                ' item is finished. For example, three rows take p from 3 to 2 on
                                ' the first row and to 1 on the second, and the third fills cells
                                ' 16 to 20.
                                If Repetir2 Then
                                    Repetir = False
                                Else
                                    lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                    lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                    lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                    lvi.SubItems.Add(StringDecoder.DecodeString(""))
                                    lvi.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                                    Agregar = True
                                End If
                            Else
                                ' The third row fills group three and completes the item.
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")))
                                lvi.SubItems.Add(IIf(dr.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                                lvi.SubItems.Add(dr.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & dr.Item(StringDecoder.DecodeString("")))
                                Agregar = True
                            End If
                    End Select
                    ' p is reset to 0 on every add, so the next row always starts a new item with
                    ' a fresh count.
                    If Agregar Then
                        lvi.Tag = .Items.Count
                        lvi.Selected = True
                        lvi.Focused = True
                        .Items.Add(lvi)
                        p = 0
                    End If
                End With
            Next
        End With
        ' The count label is updated once after the loop rather than for each added row.
        CListview1.UpdateCountLabel()
    End Sub
End Class
