''' <summary>
''' Shows a list in which each row holds a key document with its own fields, followed by up to three
''' repeated blocks of four fields, and keeps the list in step with AppGlobals.Declaracion. The
''' constructor sets up the columns. AddEntry builds a row from EntryDialog's controls, and LoadRows
''' folds consecutive stored records that share a key into one row, both in the same column order.
''' Deleting one row or all rows removes records from Declaracion before removing list items. Each
''' list change ends with UpdateCountLabel so the count label matches the items, and Reset clears
''' only the list.
''' </summary>
Public Class TaskListControl

    ''' <summary>
    ''' Reads and writes the label's text directly, so the caption shown above the list and this
    ''' value never differ; AddEntry copies it into the dialog's title and label.
    ''' </summary>
    Public Property Titulo() As String
        Get
            Return Me.lblTitulo.Text
        End Get
        Set(ByVal s As String)
            Me.lblTitulo.Text = s
        End Set
    End Property

    Public Sub New()
        Me.InitializeComponent()
        With Me.CListview1
            ' Passes seventeen numbers, matching the seventeen cells each row fills: the key text,
            ' eight fields of the first block, and four each for the second and third blocks.
            .LoadColumns(100, StringDecoder.DecodeString("Mŋɇ"), 0, StringDecoder.DecodeString("Mŋɇ"), 0, StringDecoder.DecodeString("Mŋɇ"), 0, StringDecoder.DecodeString("Mŋɇ"), 250, StringDecoder.DecodeString("Mŋɇ"), 75, StringDecoder.DecodeString("Mŋɇ"), 150, StringDecoder.DecodeString("Mŋɇ"), 100, StringDecoder.DecodeString("Mŋɇ"), 170, StringDecoder.DecodeString("Mŋɇ"), 75, StringDecoder.DecodeString("Mŋɇ"), 150, StringDecoder.DecodeString("Mŋɇ"), 100, StringDecoder.DecodeString("Mŋɇ"), 170, StringDecoder.DecodeString("Mŋɇ"), 75, StringDecoder.DecodeString("Mŋɇ"), 150, StringDecoder.DecodeString("Mŋɇ"), 100, StringDecoder.DecodeString("Mŋɇ"), 170, StringDecoder.DecodeString(""))
        End With
    End Sub


    Private Sub AddEntry() Handles CListview1.EvtInsertar

        ' Opens the dialog in insert mode; when it returns anything other than OK, no row is added
        ' and the form is left to be collected.
        Dim frm As New EntryDialog
        With frm
            .Text = Me.Titulo
            .lblTitulo.Text = Me.Titulo
            .ModoEditar = False
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                With Me.CListview1.ListView1
                    Dim lvti As New ListViewItem(frm.CCajaTextoDocumento1.Texto)
                    lvti.SubItems.Add(CStr(frm.CCajaTextoDocumento1.TipoDocumento))
                    lvti.SubItems.Add(frm.CCajaTextoNombre.Texto)
                    lvti.SubItems.Add(frm.CCajaTextoApellidos.Texto)
                    ' The combined column joins the surname and name parts with a decoded
                    ' separator, and the hidden parts are still stored separately next to it.
                    lvti.SubItems.Add(frm.CCajaTextoApellidos.Texto + StringDecoder.DecodeString("!") + frm.CCajaTextoNombre.Texto)
                    lvti.SubItems.Add(frm.CComboDescriptora1.Valor)
                    lvti.SubItems.Add(frm.CCajaPeriodo1.Desde + StringDecoder.DecodeString("#įȡ") + frm.CCajaPeriodo1.Hasta)
                    lvti.SubItems.Add(frm.CCajaTextoDocumentoSociedad1.Texto)
                    lvti.SubItems.Add(frm.UcCajaTextoNumericoHoras1.Texto + StringDecoder.DecodeString("#ĭȡ") + frm.UcCajaTextoNumericoTareas1.Texto)

                    ' When the second descriptor holds one particular sentinel value, an empty
                    ' cell is written in its place, so the row shows a blank rather than that
                    ' value. The third block below does the same.
                    If frm.CComboDescriptora2.Valor = StringDecoder.DecodeString("/İ") Then
                        lvti.SubItems.Add(StringDecoder.DecodeString(""))
                    Else
                        lvti.SubItems.Add(frm.CComboDescriptora2.Valor)
                    End If

                    lvti.SubItems.Add(frm.CCajaPeriodo2.Desde + StringDecoder.DecodeString("#įȡ") + frm.CCajaPeriodo2.Hasta)
                    lvti.SubItems.Add(frm.CCajaTextoDocumentoSociedad2.Texto)
                    lvti.SubItems.Add(frm.UcCajaTextoNumericoHoras2.Texto + StringDecoder.DecodeString("#ĭȡ") + frm.UcCajaTextoNumericoTareas2.Texto)

                    If frm.CComboDescriptora3.Valor = StringDecoder.DecodeString("/İ") Then
                        lvti.SubItems.Add(StringDecoder.DecodeString(""))
                    Else
                        lvti.SubItems.Add(frm.CComboDescriptora3.Valor)
                    End If

                    lvti.SubItems.Add(frm.CCajaPeriodo3.Desde + StringDecoder.DecodeString("#įȡ") + frm.CCajaPeriodo3.Hasta)
                    lvti.SubItems.Add(frm.CCajaTextoDocumentoSociedad3.Texto)
                    lvti.SubItems.Add(frm.UcCajaTextoNumericoHoras3.Texto + StringDecoder.DecodeString("#ĭȡ") + frm.UcCajaTextoNumericoTareas3.Texto)

                    ' The Tag is read before the add, so it equals the item's zero-based position
                    ' at insertion, for example 3 when three rows already exist.
                    lvti.Tag = Me.CListview1.ListView1.Items.Count
                    lvti.Selected = True
                    lvti.Focused = True
                    .Items.Add(lvti)
                    Me.CListview1.UpdateCountLabel()
                End With
                frm.Close()
                frm = Nothing
            End If
        End With
    End Sub


    Private Sub DeleteSelected() Handles CListview1.EvtEliminar

        ' The store's record is deleted first, so the list item disappears only after DeleteByKey
        ' returns. If nothing is selected, SelectedItems(0) throws, and the empty Catch leaves
        ' both the store and the list unchanged.
        If MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim strSelected As String = Me.CListview1.ListView1.SelectedItems(0).Text
                AppGlobals.Declaracion.DeleteByKey(CStr(strSelected))
                Me.CListview1.ListView1.SelectedItems.Item(0).Remove()
                Me.CListview1.UpdateCountLabel()
            Catch ex As Exception

            End Try
        End If
    End Sub


    Private Sub DeleteAll() Handles CListview1.EvtEliminarTodo

        If MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Clears the related records in the store and then the list, so the two stay matched
            ' even though nothing is selected.
            AppGlobals.Declaracion.DeleteAllRelated()
            Me.CListview1.ListView1.Items.Clear()
            Me.CListview1.UpdateCountLabel()
        End If
    End Sub


    ''' <summary>
    ''' Leaves the store untouched: calling LoadRows afterwards rebuilds the rows from the stored
    ''' records.
    ''' </summary>
    Public Sub Reset()

        Me.CListview1.Visible = True
        Me.CListview1.ListView1.Items.Clear()
        Me.CListview1.UpdateCountLabel()
    End Sub


    ''' <summary>
    ''' Assumes records with the same key come one after another in dt. filasRep counts the rows
    ''' still owed to the current item, and existe and existe2 record whether a second or third row
    ''' follows.
    ''' </summary>
    Public Sub LoadRows()
        Dim dt As DataTable = AppGlobals.Declaracion.GetRecordsByIdE()
        Dim dtCopy As DataTable = dt.Copy()
        Dim lvti As ListViewItem
        Dim filasRep As Integer = 0
        Dim existe As Boolean = False
        Dim existe2 As Boolean = False
        With Me.CListview1.ListView1
            For Each drNifs As DataRow In dt.Rows
                Select Case filasRep
                    Case 0
                        Dim strNif As String = drNifs(StringDecoder.DecodeString("")).ToString
                        'buscamos los repetidos start
                        filasRep = dtCopy.Select(StringDecoder.DecodeString("") + strNif + StringDecoder.DecodeString("&")).Length
                        existe = filasRep >= 2
                        existe2 = filasRep >= 3
                        'buscamos los repetidos end
                        lvti = New ListViewItem(drNifs(StringDecoder.DecodeString("")).ToString())
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")).ToString())
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")).ToString())
                        lvti.SubItems.Add((drNifs(StringDecoder.DecodeString("")).ToString() + StringDecoder.DecodeString("!") + drNifs(StringDecoder.DecodeString("")).ToString()).Trim())
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#ĭȡ") & drNifs(StringDecoder.DecodeString("")))
                        ' With a single match, filasRep becomes 0, the second and third blocks are
                        ' filled with empty placeholders, and the item is added at once. Otherwise
                        ' Continue For keeps the item open for the next row.
                        filasRep -= 1
                        If filasRep = 0 Then
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#ĭȡ"))
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#ĭȡ"))
                            Exit Select
                        End If
                        Continue For
                    Case Else
                        ' The second row of a group fills block two. With only two matches, block
                        ' three gets placeholders and the item is added. With three, existe is
                        ' cleared so the third row skips this branch.
                        If existe Then
                            lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                            lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & drNifs(StringDecoder.DecodeString("")))
                            lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                            lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#ĭȡ") & drNifs(StringDecoder.DecodeString("")))
                            filasRep -= 1
                            If existe2 Then
                                existe = False
                                Continue For
                            End If
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#įȡ"))
                            lvti.SubItems.Add(StringDecoder.DecodeString(""))
                            lvti.SubItems.Add(StringDecoder.DecodeString("#ĭȡ"))
                            Exit Select
                        End If
                        ' Reached on the third row of a group, which fills block three and falls
                        ' through to add the item. Because filasRep is then reset to 0, any fourth
                        ' row with the same key starts a new item.
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")))
                        lvti.SubItems.Add(drNifs(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#ĭȡ") & drNifs(StringDecoder.DecodeString("")))

                End Select
                ' As in AddEntry, the Tag is the item's position at insertion, and every added
                ' item is left selected and focused.
                lvti.Tag = Me.CListview1.ListView1.Items.Count
                lvti.Selected = True
                lvti.Focused = True
                .Items.Add(lvti)
                filasRep = 0

            Next
        End With
        Me.CListview1.UpdateCountLabel()
    End Sub

End Class
