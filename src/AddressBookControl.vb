' Lets the user keep a list of address records in CListview1 and handles the insert, edit, delete
' and delete-all requests that control raises. Insert and edit open an AddressForm as a modal
' dialog, then copy its fields into or out of one ListViewItem. Each item has twelve columns in a
' fixed order: two address lines, city, postal code, state, country value, country text, landline,
' mobile, two flag markers and the Id. Delete and delete-all ask for confirmation and call
' AppGlobals.Declaracion before changing the list. LoadRecords fills the list from a DataTable in
' the same column order, and every path that changes the item count ends with UpdateCountLabel.
Partial Public Class AddressBookControl

    ''' <summary>
    ''' Label text that insert and edit copy into the dialog's caption and its own label.
    ''' </summary>
    Property Titulo() As String
        Get
            Return Me.lblTitulo.Text
        End Get
        Set(ByVal value As String)
            Me.lblTitulo.Text = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Twelve width/header pairs define the columns that alta, modificacion and LoadRecords
        ' fill by position; columns 5 and 11 get width 0, so the country value and the Id stay in
        ' the item without being shown.
        CListview1.LoadColumns(250, StringDecoder.DecodeString(""), 150, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 150, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString("TŢ˯Ͳ"), 100, StringDecoder.DecodeString("BŪɨͮ"), 100, StringDecoder.DecodeString("HǷɵͫѭ"), 75, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""))

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Alta de descriptora
    Private Sub alta() Handles CListview1.EvtInsertar
        Dim lst As ListView
        Dim it As ListViewItem
        Dim E As AddressForm
        E = New AddressForm
        With E
            .Text = Me.Titulo
            .lblTitulo.Text = Me.Titulo

            ' False opens the dialog empty for a new record; modificacion sets True and fills the
            ' fields first.
            .ModoEditar = False

            .ShowDialog()
            ' Only OK adds an item; any other result leaves the list unchanged.
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    'Añadimos
                    lst = CListview1.ListView1
                    ' The item text is column 0 and each SubItems.Add fills the next column, so
                    ' the order of these calls must match LoadColumns and the indexes read back in
                    ' modificacion and eliminacion.
                    it = New ListViewItem(E.CCajaTextoDomicilio1.Texto)
                    it.SubItems.Add(E.CCajaTextoDomicilio2.Texto)
                    it.SubItems.Add(E.CCajaTextoCiudad.Texto)
                    it.SubItems.Add(E.CCajaTextoCp.Texto)
                    it.SubItems.Add(E.CCajaTextoEstado.Texto)
                    ' The combo's value goes to hidden column 5 so modificacion can select it
                    ' again, and its visible text goes to column 6.
                    it.SubItems.Add(E.CComboDescriptoraPais.Valor)
                    it.SubItems.Add(E.CComboDescriptoraPais.Texto)
                    it.SubItems.Add(E.CCajaTextoFijo.Texto)
                    it.SubItems.Add(E.CCajaTextoMovil.Texto)
                    ' IIf returns Object, hence ToString; a checked box stores the marker that
                    ' modificacion later compares against to restore the check.
                    it.SubItems.Add(IIf(E.chksocial.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    it.SubItems.Add(IIf(E.chknotificaciones.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    it.SubItems.Add(E.CEtiquetaId.Texto)

                    'El tag con contador.
                    it.Tag = CListview1.ListView1.Items.Count
                    it.Selected = True
                    it.Focused = True
                    ' The Tag set above is the item count before this Add, so an empty list gives
                    ' the first item Tag 0 and the next one 1.
                    lst.Items.Add(it)

                    CListview1.UpdateCountLabel()


                    'liberamos Espacio
                    lst = Nothing
                    ' The new item lives only in the list; nothing here writes it through
                    ' AppGlobals.Declaracion.
                    E.Close()
                    E = Nothing
            End Select

        End With
    End Sub

    'Modificación
    Private Sub modificacion() Handles CListview1.EvtEditar
        Dim it As ListViewItem

        Dim E As AddressForm
        E = New AddressForm
        With E
            .Text = Me.Titulo
            .lblTitulo.Text = Me.Titulo

            .ModoEditar = True
            ' SelectedItems(0) needs at least one selected item; with several selected, only the
            ' first is edited.
            it = CListview1.ListView1.SelectedItems(0)

            E.CCajaTextoDomicilio1.Texto = it.Text
            E.CCajaTextoDomicilio2.Texto = it.SubItems(1).Text
            E.CCajaTextoCiudad.Texto = it.SubItems(2).Text
            E.CCajaTextoCp.Texto = it.SubItems(3).Text
            E.CCajaTextoEstado.Texto = it.SubItems(4).Text
            ' The country is restored from its value in hidden column 5, so column 6 is not read
            ' here.
            E.CComboDescriptoraPais.ComboBox1.SelectedValue = it.SubItems(5).Text
            E.CCajaTextoFijo.Texto = it.SubItems(7).Text
            E.CCajaTextoMovil.Texto = it.SubItems(8).Text
            ' A check is restored only when the column holds exactly the marker written by alta or
            ' LoadRecords.
            E.chksocial.Checked = it.SubItems(9).Text = StringDecoder.DecodeString("Y")
            E.chknotificaciones.Checked = it.SubItems(10).Text = StringDecoder.DecodeString("Y")
            E.CEtiquetaId.Texto = it.SubItems(11).Text
            ' The reference is dropped here and the item is read again from SelectedItems(0) once
            ' the dialog returns OK.
            it = Nothing

            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    it = CListview1.ListView1.SelectedItems(0)
                    it.Text = E.CCajaTextoDomicilio1.Texto
                    it.SubItems(1).Text = E.CCajaTextoDomicilio2.Texto
                    it.SubItems(2).Text = E.CCajaTextoCiudad.Texto
                    it.SubItems(3).Text = E.CCajaTextoCp.Texto
                    it.SubItems(4).Text = E.CCajaTextoEstado.Texto
                    it.SubItems(5).Text = E.CComboDescriptoraPais.Valor
                    it.SubItems(6).Text = E.CComboDescriptoraPais.Texto
                    it.SubItems(7).Text = E.CCajaTextoFijo.Texto
                    it.SubItems(8).Text = E.CCajaTextoMovil.Texto
                    it.SubItems(9).Text = IIf(E.chksocial.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    it.SubItems(10).Text = IIf(E.chknotificaciones.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    it.SubItems(11).Text = E.CEtiquetaId.Texto

                    it.Selected = True
                    it.Focused = True

                    'Liberamos espacio
                    it = Nothing
                    E.Close()
                    E = Nothing
            End Select
        End With
    End Sub

    'Eliminación
    Private Sub eliminacion() Handles CListview1.EvtEliminar
        Dim r As DialogResult
        Dim Err As Exception
        ' Only Yes proceeds; No leaves both the store and the list untouched.
        r = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case r
            Case Windows.Forms.DialogResult.Yes
                Try
                    Dim Id As Object
                    ' The Id comes from hidden column 11; CInt throws on text that is not a
                    ' number, which lands in the Catch below.
                    Id = CListview1.ListView1.SelectedItems(0).SubItems(11).Text
                    AppGlobals.Declaracion.DeleteMatchingId(CInt(Id))

                    ' Removal comes after DeleteMatchingId, so if the conversion or that call
                    ' throws, the row stays in the list and the error message is shown instead.
                    CListview1.ListView1.SelectedItems(0).Remove()
                    CListview1.UpdateCountLabel()
                Catch ex As Exception
                    Err = ex
                    MessageBox.Show(Err.Message, StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
        End Select
    End Sub

    Private Sub eliminacionestodos() Handles CListview1.EvtEliminarTodo
        Dim r As DialogResult
        Dim Err As Exception
        r = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case r
            Case Windows.Forms.DialogResult.Yes
                Try
                    ' The store is cleared first, as in a single delete, so a failure there keeps
                    ' the list intact.
                    AppGlobals.Declaracion.ClearRows()
                    CListview1.ListView1.Items.Clear()
                    CListview1.UpdateCountLabel()
                Catch ex As Exception
                    Err = ex
                    MessageBox.Show(Err.Message, StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Empties only the list, not AppGlobals.Declaracion, and makes the list control visible.
    ''' </summary>
    Public Sub ClearList()
        CListview1.Visible = True
        CListview1.ListView1.Items.Clear()
        CListview1.UpdateCountLabel()
    End Sub

    Public Sub LoadRecords()
        Dim dtDescobjects As DataTable
        ' Rows are appended to whatever the list already holds; ClearList empties it first.
        dtDescobjects = AppGlobals.Declaracion.GetRecordsByIdB()

        Dim dr As DataRow
        Dim lst As System.Windows.Forms.ListView
        Dim it As ListViewItem

        With dtDescobjects
            For Each dr In .Rows

                lst = CListview1.ListView1
                ' Columns are filled in the same order as alta, so the indexes used by
                ' modificacion and eliminacion also hold for loaded rows.
                it = New ListViewItem(dr(StringDecoder.DecodeString("")).ToString)

                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("TŢɫͲ")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))

                ' IIf takes each flag field as a Boolean condition and writes the same marker alta
                ' uses.
                it.SubItems.Add(IIf(dr(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                it.SubItems.Add(IIf(dr(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                it.SubItems.Add(dr(StringDecoder.DecodeString("")))
                'El tag con contador.
                it.Tag = CListview1.ListView1.Items.Count

                it.Selected = True
                it.Focused = True
                lst.Items.Add(it)
                lst = Nothing
            Next
        End With

        ' The count label is refreshed once after the loop rather than once per row.
        CListview1.UpdateCountLabel()

    End Sub
End Class
