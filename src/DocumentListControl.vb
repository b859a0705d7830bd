''' <summary>
''' A user control that shows document links in a ListView with hour and amount totals, and keeps
''' the list in step with the shared AppGlobals.Declaracion object. The list's insert, edit, delete
''' and delete-all events open a DocumentLinkForm dialog or a confirmation box, then change the
''' selected or new row. Every row has thirteen columns: the item text plus twelve subitems, in a
''' fixed order that Insertar, Editar and LoadItems must all keep. Eliminar also builds a key from
''' two of those columns. After each change, RefrescarTotales reads the totals from
''' AppGlobals.Declaracion rather than adding up the ListView rows.
''' </summary>
Public Class DocumentListControl

    ''' <summary>
    ''' Reads and writes the caption label directly. Insertar and Editar copy it into the dialog's
    ''' window text and title label.
    ''' </summary>
    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa las columnas de la listview
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Columnas del ListView
        CListview1.LoadColumns( _
            110, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
            250, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
            120, StringDecoder.DecodeString(""), 250, StringDecoder.DecodeString(""), _
            100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
            100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
            100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
            0, StringDecoder.DecodeString(""))


    End Sub

    Private Sub Insertar() Handles CListview1.EvtInsertar
        ' Inserting needs at least one row in the other list on MainForm's UsrInformes1. If that
        ' list is empty, a warning is shown and no dialog opens.
        Dim total_inserciones As Integer = My.Forms.MainForm.UsrInformes1.CListview1.ListView1.Items.Count
        If total_inserciones <= 0 Then
            Dim msg As String = StringDecoder.DecodeString("")
            MessageBox.Show(msg, StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' A new dialog is opened on each pass, so several links can be entered in a row. The loop
        ' ends only when the dialog closes with any result other than Yes.
        Do
            Dim frmInsertar As New DocumentLinkForm
            With frmInsertar
                .Text = Titulo
                .lblTitulo.Text = Titulo
                .ModoEditar = False
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.Yes
                        With CListview1.ListView1
                            ' The column order is fixed: 0 audited document text, 1 its type, 2
                            ' company name, 3 linked document type, 4 linked document text, 5
                            ' linked company, 6 to 11 three H/Horas pairs, 12 the checkbox flag.
                            ' Editar reads these back by index, and Eliminar uses columns 0 and 4
                            ' as its key.
                            Dim miLVItem As New ListViewItem(frmInsertar.CCajaTextoDocumentoAuditada.Texto)
                            miLVItem.SubItems.Add(frmInsertar.CCajaTextoDocumentoAuditada.TipoDocumento)
                            miLVItem.SubItems.Add(frmInsertar.CEtiquetaRazonSocial.Texto)
                            miLVItem.SubItems.Add(frmInsertar.CCajaTextoDocumentoVinculada.TipoDocumento)
                            miLVItem.SubItems.Add(frmInsertar.CCajaTextoDocumentoVinculada.Texto)
                            miLVItem.SubItems.Add(frmInsertar.CCajaTextoEmpresaVinculada.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto)
                            miLVItem.SubItems.Add(frmInsertar.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto)
                            ' The flag column holds one decoded value when the box is checked and
                            ' another when it is not. Editar compares against the same "Y"
                            ' decoding to restore the checkbox.
                            miLVItem.SubItems.Add(IIf(frmInsertar.CheckBox1.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))
                            ' The tag is the row count before Add, so it is the zero-based
                            ' position at insertion time: a third row gets 2. Eliminar does not
                            ' renumber tags.
                            miLVItem.Tag = CListview1.ListView1.Items.Count
                            miLVItem.Selected = True
                            miLVItem.Focused = True
                            .Items.Add(miLVItem)
                            CListview1.UpdateCountLabel()
                        End With
                        frmInsertar.Close()
                        frmInsertar = Nothing

                        RefrescarTotales()
                    Case Else
                        ' Cancelling or any result other than Yes leaves the method without adding
                        ' a row.
                        Return
                End Select
            End With
        Loop
    End Sub

    ''' <summary>
    ''' Works on SelectedItems(0), so a row must be selected. With none, the indexer throws before
    ''' the dialog is built.
    ''' </summary>
    Private Sub Editar() Handles CListview1.EvtEditar
        Dim frmedit As New DocumentLinkForm
        With frmedit
            .Text = Titulo
            .lblTitulo.Text = Titulo
            .ModoEditar = True
            With CListview1.ListView1.SelectedItems(0)
                frmedit.CCajaTextoDocumentoAuditada.SetDocument(.SubItems(1).Text, .Text)
                frmedit.CEtiquetaRazonSocial.Texto = .SubItems(2).Text
                frmedit.CCajaTextoDocumentoVinculada.SetDocument(.SubItems(3).Text, .SubItems(4).Text)
                frmedit.CCajaTextoEmpresaVinculada.Texto = .SubItems(5).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto = .SubItems(6).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto = .SubItems(7).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto = .SubItems(8).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto = .SubItems(9).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto = .SubItems(10).Text
                frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto = .SubItems(11).Text
                ' Runs after all six numeric boxes are filled, so the dialog's derived totals
                ' match the loaded values before it is shown.
                frmedit.COtroTipoDeTrabajo1.RecalculateTotals()
                frmedit.CheckBox1.Checked = (.SubItems(12).Text = StringDecoder.DecodeString("Y"))
                ' A checked flag makes the dialog read-only for the work group: the accept button
                ' is hidden and the group is disabled, optional and skipped by Tab.
                frmedit.btnAceptar.Visible = Not frmedit.CheckBox1.Checked
                frmedit.COtroTipoDeTrabajo1.Obligatorio = Not frmedit.CheckBox1.Checked
                frmedit.COtroTipoDeTrabajo1.Enabled = Not frmedit.CheckBox1.Checked
                frmedit.COtroTipoDeTrabajo1.TabStop = Not frmedit.CheckBox1.Checked
            End With
            .ShowDialog()
            Select Case .DialogResult
                ' Only a Yes result writes the fields back, in the same column order used by
                ' Insertar. Any other result leaves the row as it was.
                Case DialogResult.Yes
                    With CListview1.ListView1.SelectedItems(0)
                        .Text = frmedit.CCajaTextoDocumentoAuditada.Texto
                        .SubItems(1).Text = frmedit.CCajaTextoDocumentoAuditada.TipoDocumento
                        .SubItems(2).Text = frmedit.CEtiquetaRazonSocial.Texto
                        .SubItems(3).Text = frmedit.CCajaTextoDocumentoVinculada.TipoDocumento
                        .SubItems(4).Text = frmedit.CCajaTextoDocumentoVinculada.Texto
                        .SubItems(5).Text = frmedit.CCajaTextoEmpresaVinculada.Texto
                        .SubItems(6).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto
                        .SubItems(7).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto
                        .SubItems(8).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto
                        .SubItems(9).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto
                        .SubItems(10).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto
                        .SubItems(11).Text = frmedit.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto
                        .SubItems(12).Text = IIf(frmedit.CheckBox1.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString(""))

                        .Selected = True
                        .Focused = True
                    End With
                    frmedit.Close()
                    frmedit = Nothing
                    RefrescarTotales()
            End Select
        End With
    End Sub

    Private Sub Eliminar() Handles CListview1.EvtEliminar
        Dim result As DialogResult = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case result
            Case DialogResult.Yes
                ' The removal key is the audited document text (column 0) and the linked document
                ' text (column 4), joined by a decoded separator. It must match the key format
                ' AppGlobals.Declaracion uses.
                Dim s As String = CListview1.ListView1.SelectedItems(0).Text & StringDecoder.DecodeString(";") & Me.CListview1.ListView1.SelectedItems(0).SubItems(4).Text
                ' The record is removed from the declaration before the ListView row. This way
                ' RefrescarTotales, which reads the declaration, already reflects the deletion.
                AppGlobals.Declaracion.RemoveByKeyNoAccept(s)
                CListview1.ListView1.SelectedItems(0).Remove()

                RefrescarTotales()
                CListview1.UpdateCountLabel()
        End Select
    End Sub

    Private Sub EliminarTodos() Handles CListview1.EvtEliminarTodo
        Dim result As DialogResult = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case result
            Case DialogResult.Yes
                ' The declaration's secondary data is cleared first, then the visible rows, so the
                ' totals recomputed below match the empty list.
                AppGlobals.Declaracion.ClearSecondary()
                CListview1.ListView1.Items.Clear()

                RefrescarTotales()
                CListview1.UpdateCountLabel()
        End Select
    End Sub

    ''' <summary>
    ''' Clears only the display and sets both total labels to a decoded initial text.
    ''' AppGlobals.Declaracion is left untouched.
    ''' </summary>
    Public Sub ResetView()
        CListview1.Visible = True
        CListview1.ListView1.Items.Clear()
        CListview1.UpdateCountLabel()
        CEtiquetaImporte.Texto = StringDecoder.DecodeString("1")
        CEtiquetaHoras.Texto = StringDecoder.DecodeString("1")
    End Sub

    ''' <summary>
    ''' Fills the list from the declaration's concatenated records, using the same thirteen-column
    ''' order as Insertar. Existing rows are not cleared, so call ResetView first to avoid
    ''' duplicates.
    ''' </summary>
    Public Sub LoadItems()
        RefrescarTotales()
        Dim elems As DataTable = AppGlobals.Declaracion.GetRecordsByIdConcatenated()
        For Each row As DataRow In elems.Rows
            With CListview1.ListView1
                Dim miLVItem As New ListViewItem(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                miLVItem.SubItems.Add(row(StringDecoder.DecodeString("")).ToString)
                ' The last field is used as the IIf condition, so its value must convert to
                ' Boolean. A null or non-boolean value would fail here.
                miLVItem.SubItems.Add(IIf(row(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))
                ' Same tag rule as Insertar: each row's tag is its zero-based position when added.
                miLVItem.Tag = CListview1.ListView1.Items.Count
                miLVItem.Selected = True
                miLVItem.Focused = True
                .Items.Add(miLVItem)
            End With
        Next

        ' The count label is updated once, after all rows are added.
        CListview1.UpdateCountLabel()
    End Sub

    Private Sub RefrescarTotales()
        ' Hours come from SumThreeLongValues and the amount from TotalThreeDecimals. Each is shown
        ' with its own decoded format string, so the labels reflect the declaration, not the
        ' visible rows.
        CEtiquetaHoras.Texto = Format(AppGlobals.Declaracion.SumThreeLongValues(), StringDecoder.DecodeString(""))
        CEtiquetaImporte.Texto = Format(AppGlobals.Declaracion.TotalThreeDecimals(), StringDecoder.DecodeString(""))
    End Sub

End Class
