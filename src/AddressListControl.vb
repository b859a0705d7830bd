''' <summary>
''' Shows a list of addresses and lets the user add, edit and delete them through an AddressEditForm
''' dialog. Each row keeps twenty-two values in a fixed order: the street-type code as the item
''' text, then sub-items 1 to 21 from street-type text through province code and text, postcode,
''' phones and two flags, to the record id at 21. InsertarDatos, LoadItems and Editar must all keep
''' that order, because Editar and Eliminar read cells by index. Deletions go to
''' AppGlobals.Declaracion first and to the list second. LoadItems rebuilds the whole list from the
''' DataTable that AppGlobals.Declaracion returns.
''' </summary>
Public Class AddressListControl
    ''' <summary>
    ''' Stored only in lblTitulo.Text; the add and edit dialogs copy it into their caption and their
    ''' own title label.
    ''' </summary>
    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        With CListview1
            ' The column headers and widths are set here once, after InitializeComponent, so that
            ' CListview1 already exists.
            .LoadColumns(0, StringDecoder.DecodeString(""), 75, StringDecoder.DecodeString(""), 250, StringDecoder.DecodeString("Uǯɠ"), 75, StringDecoder.DecodeString(""), 75, _
                            StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 75, StringDecoder.DecodeString(""), 75, StringDecoder.DecodeString(""), 75, _
                           StringDecoder.DecodeString(""), 75, StringDecoder.DecodeString(""), 75, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 0, _
                           StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, _
                           StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString("BŪɨͮ"), 100, _
                           StringDecoder.DecodeString("HǷɵͫѭ"), 75, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""))
        End With

    End Sub

    ''' <summary>
    ''' Runs when CListview1 raises EvtInsertar; each accepted dialog appends one row and nothing is
    ''' written to AppGlobals.Declaracion here.
    ''' </summary>
    Private Sub InsertarDatos() Handles CListview1.EvtInsertar
        ' The dialog reopens after every accepted address, so several can be entered in a row;
        ' only a result other than Yes ends the loop and the method.
        Do
            'Llamado a la ventana de inserción
            Dim f As New AddressEditForm

            With f
                .Text = Titulo
                .lblTitulo.Text = Titulo
                ' False tells the form it is creating a new address, while Editar sets it to True.
                .ModoEditar = False
                .ShowDialog()
                ' ShowDialog blocks until the form closes, so DialogResult holds the user's final
                ' choice.
                If .DialogResult = DialogResult.Yes Then

                    ' The street-type code becomes the item text at index 0, and the Add calls
                    ' that follow must keep the sub-item order that Editar reads back.
                    Dim NuevoElemento As New ListViewItem(.CComboDescriptoraTipoVia.Valor.ToString)

                    NuevoElemento.SubItems.Add(.CComboDescriptoraTipoVia.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoVia.Texto)
                    NuevoElemento.SubItems.Add(.cbNumeracion.Text)
                    NuevoElemento.SubItems.Add(.UcCajaTextoNumericoCasa.Texto)

                    NuevoElemento.SubItems.Add(.CCajaTextoCalificador.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoBloque.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoPortal.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoEscalera.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoPlanta.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoPuerta.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoComplementarios.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoLocalidad.Texto)
                    NuevoElemento.SubItems.Add(.CComboDescriptoraProvincia.Valor)
                    NuevoElemento.SubItems.Add(.CComboDescriptoraProvincia.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoCp.Texto)

                    NuevoElemento.SubItems.Add(.CCajaTextoMunicipio.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoFijo.Texto)
                    NuevoElemento.SubItems.Add(.CCajaTextoMovil.Texto)
                    ' The same decoded marker is written for a checked box and tested against in
                    ' Editar; any other value reads back as unchecked.
                    NuevoElemento.SubItems.Add(IIf(.chksocial.Checked = True, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    NuevoElemento.SubItems.Add(IIf(.chkNotificaciones.Checked = True, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    NuevoElemento.SubItems.Add(.CEtiquetaId.Texto)

                    ' Count is read before the Add, so the first row gets Tag 0, the second 1, and
                    ' so on.
                    NuevoElemento.Tag = CListview1.ListView1.Items.Count
                    NuevoElemento.Selected = True
                    NuevoElemento.Focused = True

                    ' Selected and Focused are set before the Add, so the new row is taken into
                    ' the control already selected.
                    CListview1.ListView1.Items.Add(NuevoElemento)
                    ' The count label is refreshed after each Add so that it matches the rows
                    ' shown.
                    CListview1.UpdateCountLabel()
                    .Close()
                    f = Nothing
                Else
                    Exit Sub
                End If

            End With
        Loop
    End Sub

    ''' <summary>
    ''' Runs on EvtEditar; at least one row must be selected, and only the first selected row is
    ''' read and overwritten.
    ''' </summary>
    Private Sub Editar() Handles CListview1.EvtEditar
        Dim f As New AddressEditForm
        With f
            .Text = Titulo
            .lblTitulo.Text = Titulo
            ' The form is filled from the row before ShowDialog so the user sees the current
            ' values.
            .ModoEditar = True

            ' This is the selected row itself, not a copy, so the writes below change it in place.
            Dim NuevoElemento As ListViewItem = CListview1.ListView1.SelectedItems(0)

            ' The combos get the stored codes through SelectedValue, so the text cells at 1 and 14
            ' are not copied into the form.
            .CComboDescriptoraTipoVia.ComboBox1.SelectedValue = NuevoElemento.Text
            .CCajaTextoVia.Texto = NuevoElemento.SubItems(2).Text
            .cbNumeracion.Text = NuevoElemento.SubItems(3).Text
            .UcCajaTextoNumericoCasa.Texto = NuevoElemento.SubItems(4).Text

            .CCajaTextoCalificador.Texto = NuevoElemento.SubItems(5).Text
            .CCajaTextoBloque.Texto = NuevoElemento.SubItems(6).Text
            .CCajaTextoPortal.Texto = NuevoElemento.SubItems(7).Text
            .CCajaTextoEscalera.Texto = NuevoElemento.SubItems(8).Text
            .CCajaTextoPlanta.Texto = NuevoElemento.SubItems(9).Text
            .CCajaTextoPuerta.Texto = NuevoElemento.SubItems(10).Text
            .CCajaTextoComplementarios.Texto = NuevoElemento.SubItems(11).Text
            .CCajaTextoLocalidad.Texto = NuevoElemento.SubItems(12).Text
            ' Index 13 holds the province code; 14, its text, is skipped, and the postcode is read
            ' from 15.
            .CComboDescriptoraProvincia.ComboBox1.SelectedValue = NuevoElemento.SubItems(13).Text
            .CCajaTextoCp.Texto = NuevoElemento.SubItems(15).Text

            .CCajaTextoMunicipio.Texto = NuevoElemento.SubItems(16).Text
            .CCajaTextoFijo.Texto = NuevoElemento.SubItems(17).Text
            .CCajaTextoMovil.Texto = NuevoElemento.SubItems(18).Text
            ' A box is checked only when its cell equals the marker that InsertarDatos and
            ' LoadItems write.
            .chksocial.Checked = NuevoElemento.SubItems(19).Text = StringDecoder.DecodeString("Y")
            .chkNotificaciones.Checked = NuevoElemento.SubItems(20).Text = StringDecoder.DecodeString("Y")
            .CEtiquetaId.Texto = NuevoElemento.SubItems(21).Text


            .ShowDialog()
            ' On Yes every cell from 0 to 21, including the id at 21, is rewritten from the form;
            ' any other result leaves the row unchanged.
            If .DialogResult = DialogResult.Yes Then

                ' The selection is read again here and not through NuevoElemento, so it must still
                ' be the same row the form was filled from.
                With CListview1.ListView1.SelectedItems(0)

                    .Text = f.CComboDescriptoraTipoVia.Valor.ToString
                    .SubItems(1).Text = f.CComboDescriptoraTipoVia.Texto
                    .SubItems(2).Text = f.CCajaTextoVia.Texto
                    .SubItems(3).Text = f.cbNumeracion.Text
                    .SubItems(4).Text = f.UcCajaTextoNumericoCasa.Texto

                    .SubItems(5).Text = f.CCajaTextoCalificador.Texto
                    .SubItems(6).Text = f.CCajaTextoBloque.Texto
                    .SubItems(7).Text = f.CCajaTextoPortal.Texto
                    .SubItems(8).Text = f.CCajaTextoEscalera.Texto
                    .SubItems(9).Text = f.CCajaTextoPlanta.Texto
                    .SubItems(10).Text = f.CCajaTextoPuerta.Texto
                    .SubItems(11).Text = f.CCajaTextoComplementarios.Texto
                    .SubItems(12).Text = f.CCajaTextoLocalidad.Texto
                    .SubItems(13).Text = f.CComboDescriptoraProvincia.Valor
                    .SubItems(14).Text = f.CComboDescriptoraProvincia.Texto
                    .SubItems(15).Text = f.CCajaTextoCp.Texto

                    .SubItems(16).Text = f.CCajaTextoMunicipio.Texto
                    .SubItems(17).Text = f.CCajaTextoFijo.Texto
                    .SubItems(18).Text = f.CCajaTextoMovil.Texto
                    .SubItems(19).Text = IIf(f.chksocial.Checked = True, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    .SubItems(20).Text = IIf(f.chkNotificaciones.Checked = True, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    .SubItems(21).Text = f.CEtiquetaId.Texto

                    .Selected = True
                    .Focused = True
                End With

                .Close()
                f = Nothing
            Else
                Exit Sub
            End If
        End With

    End Sub
    ''' <summary>
    ''' Runs on EvtEliminar and acts on the first selected row only after the user answers Yes.
    ''' </summary>
    Private Sub Eliminar() Handles CListview1.EvtEliminar
        Dim opcion As DialogResult

        opcion = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If opcion = DialogResult.Yes Then
            Try

                ' Sub-item 21 holds the record id, and CInt must be able to convert its text.
                Dim Id As Object = CListview1.ListView1.SelectedItems(0).SubItems(21).Text

                ' The record is removed from the store before the row, so if CInt or RemoveById
                ' throws, the row stays visible and matches the store.
                AppGlobals.Declaracion.RemoveById(CInt(Id))

                CListview1.ListView1.SelectedItems(0).Remove()
                CListview1.UpdateCountLabel()
            Catch ex As Exception
                ' Any failure in the conversion, the store call or the row removal is shown in a
                ' message box instead of being passed on.
                MessageBox.Show(ex.Message, StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs on EvtEliminarTodo after a Yes answer and empties both the store and the list.
    ''' </summary>
    Private Sub EliminarTodos() Handles CListview1.EvtEliminarTodo
        Dim opcion As DialogResult

        opcion = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If opcion = DialogResult.Yes Then
            Try
                ' The table is reset first, so if it throws, Clear is skipped and the rows stay on
                ' screen.
                AppGlobals.Declaracion.ResetTable()

                CListview1.ListView1.Items.Clear()
                CListview1.UpdateCountLabel()
            Catch ex As Exception
                MessageBox.Show(ex.Message, StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try


        End If
    End Sub
    ''' <summary>
    ''' Makes the list visible and empties it without touching AppGlobals.Declaracion, then
    ''' refreshes the count label.
    ''' </summary>
    Public Sub ResetList()

        CListview1.Visible = True

        CListview1.ListView1.Items.Clear()

        CListview1.UpdateCountLabel()

    End Sub

    ''' <summary>
    ''' Replaces every row with one per DataRow returned by GetRecordsByIdA; an empty table leaves
    ''' an empty list with its count updated.
    ''' </summary>
    Public Sub LoadItems()
        Dim tabla As DataTable
        Dim Fila As DataRow

        CListview1.ListView1.Items.Clear()

        ' The rows come from GetRecordsByIdA, and their order is the order shown in the list.
        tabla = AppGlobals.Declaracion.GetRecordsByIdA()

        For Each Fila In tabla.Rows

            With CListview1.ListView1
                ' Columns are read by name in the same order InsertarDatos writes, so Editar and
                ' Eliminar find the same cells at the same indexes.
                Dim i As New ListViewItem(Fila.Item(StringDecoder.DecodeString("")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("Uūɠ")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")).ToString)

                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))

                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))

                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("BŪɨÞʰ")).ToString)
                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("HǷɵͫѭʸȩɠʾ")).ToString)
                ' Each flag column must hold a value CBool can convert; true gives the marker that
                ' Editar tests for.
                i.SubItems.Add(IIf(CBool(Fila.Item(StringDecoder.DecodeString(""))), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                i.SubItems.Add(IIf(CBool(Fila.Item(StringDecoder.DecodeString(""))), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)


                i.SubItems.Add(Fila.Item(StringDecoder.DecodeString("")))
                ' Tags count from 0 in load order, in the same way as rows added by InsertarDatos.
                i.Tag = CListview1.ListView1.Items.Count
                i.Selected = True
                i.Focused = True
                .Items.Add(i)

            End With

        Next

        ' The label is refreshed once after the loop, not once per row.
        CListview1.UpdateCountLabel()

    End Sub

End Class
