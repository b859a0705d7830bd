''' <summary>
''' A user control that shows declaration records as rows in a list view and keeps those rows in
''' step with AppGlobals.Declaracion. Each row holds a description, then authority, number,
''' descriptor value and record id as subitems 1 to 4. Insert and edit events from the list open
''' DeclarationEditForm and copy its fields into a new row or back into the selected row. Delete
''' events remove records through AppGlobals.Declaracion first and then from the list. A link opens
''' EnrollmentDialog, whose checkbox sets both CheckBox1 and whether the list is visible;
''' LoadRecords fills the list and ClearForm empties it.
''' </summary>
Public Class RecordsPanel

    ''' <summary>
    ''' Reads and writes lblTitulo directly with no backing field, and each dialog opened here takes
    ''' this value as its caption and title.
    ''' </summary>
    Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        CListview1.LoadColumns(300, StringDecoder.DecodeString("TŢɫͲ"), 300, StringDecoder.DecodeString(""), 200, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString("KŅ"))
    End Sub

    Private Sub RecordsPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Bound to lnkModificar, not a link of the same name. The dialog gets the checkbox state and
    ''' the current row count, and only a Yes result copies its chkinscripcion value back.
    ''' </summary>
    Private Sub lnkVerTipo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkModificar.LinkClicked
        Dim f As New EnrollmentDialog
        With f
            .Text = Titulo
            .lblTitulo.Text = Titulo
            f.HasAny = CheckBox1.Checked
            f._Cuantos = CListview1.ListView1.Items.Count
            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.Yes
                    CheckBox1.Checked = .chkinscripcion.Checked
                    Me.CListview1.Visible = .chkinscripcion.Checked
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Subitems are added in a fixed order because lnkTipoModificar and lnkEliminar read them back
    ''' by index, with index 4 being the id.
    ''' </summary>
    Private Sub lnkTipoAgregar() Handles CListview1.EvtInsertar
        Dim f As New DeclarationEditForm
        With f
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .ModoEditar = False
            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.Yes
                    Dim item As ListViewItem
                    item = New ListViewItem(f.CComboDescriptora1.Texto)
                    item.SubItems.Add(f.CCajaTextoAutoridad.Texto)
                    item.SubItems.Add(f.CCajaTextoNumero.Texto)
                    item.SubItems.Add(f.CComboDescriptora1.Valor)
                    item.SubItems.Add(f.CEtiquetaID.Texto)

                    ' Tag is the count before the Add, so the first row gets 0 and the third gets
                    ' 2; after deletions, new rows can repeat an existing tag.
                    item.Tag = CListview1.ListView1.Items.Count


                    item.Selected = True
                    item.Focused = True
                    CListview1.ListView1.Items.Add(item)
                    CListview1.UpdateCountLabel()

                    f.Close()
                    f = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Needs a selected row, because SelectedItems(0) throws on an empty selection.
    ''' </summary>
    Private Sub lnkTipoModificar() Handles CListview1.EvtEditar
        Dim f As New DeclarationEditForm
        With f
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .ModoEditar = True

            With CListview1.ListView1.SelectedItems(0)
                f.CCajaTextoAutoridad.Texto = .SubItems(1).Text
                f.CCajaTextoNumero.Texto = .SubItems(2).Text
                f.CComboDescriptora1.ComboBox1.SelectedValue = .SubItems(3).Text
                f.CEtiquetaID.Texto = .SubItems(4).Text
            End With

            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.Yes
                    ' Subitem 4, the id, is shown in the form but is not written back, so the row
                    ' keeps its original id.
                    With CListview1.ListView1.SelectedItems(0)
                        .Text = f.CComboDescriptora1.Texto
                        .SubItems(1).Text = f.CCajaTextoAutoridad.Texto
                        .SubItems(2).Text = f.CCajaTextoNumero.Texto
                        .SubItems(3).Text = f.CComboDescriptora1.Valor
                        .Selected = True
                        .Focused = True
                    End With
                    f.Close()
                    f = Nothing
            End Select
        End With
    End Sub

    Private Sub lnkEliminar() Handles CListview1.EvtEliminar
        Dim r = MessageBox.Show("¿Está seguro que desea eliminar el elemento seleccionado de la lista ?", _
        "Eliminar", _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case r
            Case Windows.Forms.DialogResult.Yes
                Try
                    ' The id text is converted implicitly to Long, so non-numeric text throws into
                    ' the Catch below. The record is deleted before the row is removed, so a
                    ' failure at either step leaves the row visible.
                    Dim id As Long = CListview1.ListView1.SelectedItems(0).SubItems(4).Text
                    AppGlobals.Declaracion.DeleteRowById(id)
                    CListview1.ListView1.SelectedItems(0).Remove()
                    CListview1.UpdateCountLabel()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Eroro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub lnkEliminarTodos() Handles CListview1.EvtEliminarTodo
        Dim r = MessageBox.Show("¿Está seguro que desea eliminar todos los elementos de la lista ?", _
            "Eliminar", _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case r
            Case Windows.Forms.DialogResult.Yes
                Try
                    ' The stored records are cleared before the list, so if ClearRows2 throws, the
                    ' rows stay on screen.
                    AppGlobals.Declaracion.ClearRows2()
                    CListview1.ListView1.Items.Clear()
                    CListview1.UpdateCountLabel()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Eroro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Sub ClearForm()
        ' Only direct children of Panel1 that are CaptionControl have their text cleared; controls
        ' nested deeper keep their values.
        For Each c As Control In Panel1.Controls
            Dim f As CaptionControl
            f = TryCast(c, CaptionControl)
            If f Is Nothing Then Continue For
            f.Texto = String.Empty
        Next
        CheckBox1.Checked = True
        CListview1.Visible = True
        CListview1.ListView1.Items.Clear()
        CListview1.UpdateCountLabel()
    End Sub


    ''' <summary>
    ''' Does not clear the list first, so calling it twice appends every record again unless
    ''' ClearForm runs in between.
    ''' </summary>
    Sub LoadRecords()
        Dim t As DataTable = AppGlobals.Declaracion.GetRecordsByIdC()

        With CListview1.ListView1
            For Each dr As DataRow In t.Rows
                Dim item As New ListViewItem(dr(StringDecoder.DecodeString("TŢɫͲ")).ToString)
                item.SubItems.Add(dr("Autoridad"))
                item.SubItems.Add(dr("Numero"))
                item.SubItems.Add(dr("delcaraciondiid"))
                item.SubItems.Add(dr("declaracionid"))

                ' The tag uses the same before-Add count as inserted rows, so tags continue from
                ' the rows already in the list.
                item.Tag = CListview1.ListView1.Items.Count


                item.Selected = True
                item.Focused = True
                .Items.Add(item)
            Next


        End With

        t = Nothing
        ' The count label is refreshed once after the loop rather than for each row.
        CListview1.UpdateCountLabel()
    End Sub


End Class
