' Lists work-declaration documents in a ListView and shows hours and amount totals beneath it. The
' list control's insert, edit, delete and delete-all events open a DeclarationEditorForm or a
' confirmation box, copy values between the dialog and the row's columns, and then call
' CarImportes. The totals are always read from AppGlobals.Declaracion rather than summed from the
' visible rows. LoadItems fills the list from that store's table, and ResetView empties only the
' view and its labels, not the store.
Imports System.Windows.Forms

Public Class WorkEntryListControl

#Region "Propiedades"

    ''' <summary>
    ''' The title text also becomes the caption and heading of every editor dialog opened from this
    ''' control.
    ''' </summary>
    Public Property Titulo() As String
        Get
            Return Me.lblTitulo.Text
        End Get
        Set(ByVal value As String)
            Me.lblTitulo.Text = value
        End Set
    End Property
#End Region

    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CListview1.LoadColumns(120, "Num Doc", 0, "Tipo", 250, "Cliente", 100, "Horas", 100, "Importe", _
                              100, "Horas 0", 100, "Importe 0", 100, "Horas 1", 100, "Importe 1")

    End Sub

#Region "procedimientos Click listview"

    Private Sub EvtInsertar() Handles CListview1.EvtInsertar
        ' The guard reads the row count of the list on the main form's UsrInformes1 control, not
        ' this control's own list.
        Dim numlineas As Integer = My.Forms.MainForm.UsrInformes1.CListview1.ListView1.Items.Count
        Dim ii As Integer = 0

        ' With ii at zero, this stops with a warning when that other list has no rows.
        If numlineas <= ii Then
            MessageBox.Show("El cliente ya existe en el registro", "Consulta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Each accepted dialog adds a row and then opens a fresh dialog, so several documents can
        ' be entered in a row. Only a non-OK result leaves the loop.
        Do
            Dim yy As New DeclarationEditorForm()

            With yy
                .Text = Me.Titulo
                .lblTitulo.Text = Me.Titulo
                .ModoEditar = False
                .ShowDialog()
                Select Case .DialogResult


                    Case Windows.Forms.DialogResult.OK
                        ' The row text is the document number; the eight subitems follow the
                        ' column order set in the constructor.
                        Dim ocl As New ListViewItem(yy.CCajaTextoDocumento1.Texto)

                        ocl.SubItems.Add(yy.CCajaTextoDocumento1.TipoDocumento)
                        ocl.SubItems.Add(yy.CEtiquetaRazonSocial.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto)
                        ocl.SubItems.Add(yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto)
                        ocl.Selected = True
                        ocl.Focused = True
                        Me.CListview1.ListView1.Items.Add(ocl)
                        Me.CListview1.UpdateCountLabel()
                        yy.Close()
                        yy = Nothing
                        Me.CarImportes()

                    Case Else
                        Exit Sub

                End Select
            End With
        Loop
    End Sub

    ''' <summary>
    ''' Requires a selected row, because SelectedItems.Item(0) throws on an empty selection.
    ''' </summary>
    Private Sub EvtEditar() Handles CListview1.EvtEditar
        Dim yy As New DeclarationEditorForm()
        With yy
            .Text = Me.Titulo
            .ModoEditar = True
            With Me.CListview1.ListView1.SelectedItems.Item(0)
                yy.CCajaTextoDocumento1.SetDocument(.SubItems.Item(1).Text, .Text)
                yy.CEtiquetaRazonSocial.Texto = .SubItems.Item(2).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto = .SubItems.Item(3).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto = .SubItems.Item(4).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto = .SubItems.Item(5).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto = .SubItems.Item(6).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto = .SubItems.Item(7).Text
                yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto = .SubItems.Item(8).Text
                ' Runs after the fields are filled, so the dialog opens with totals matching the
                ' copied values.
                yy.COtroTipoDeTrabajo1.RecalculateTotals()

            End With
            .ShowDialog()
            ' On any result other than OK, the row is left unchanged.
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    With Me.CListview1.ListView1.SelectedItems
                        With .Item(0)
                            .Text = yy.CCajaTextoDocumento1.Texto
                            .SubItems.Item(1).Text = yy.CCajaTextoDocumento1.TipoDocumento
                            .SubItems.Item(2).Text = yy.CEtiquetaRazonSocial.Texto
                            .SubItems.Item(3).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto
                            .SubItems.Item(4).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto
                            .SubItems.Item(5).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto
                            .SubItems.Item(6).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto
                            .SubItems.Item(7).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto
                            .SubItems.Item(8).Text = yy.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto
                            .Selected = True
                            .Focused = True
                        End With
                    End With
                    yy.Close()
                    yy = Nothing
                    Me.CarImportes()

            End Select
        End With
    End Sub

    Private Sub EvtEliminar() Handles CListview1.EvtEliminar
        Dim yudis As DialogResult
        Dim stry As String

        yudis = System.Windows.Forms.MessageBox.Show("¿ Está seguro de eliminar el Documento", _
            "Declaración Trabajos", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Select Case yudis
            Case Windows.Forms.DialogResult.Yes
                Try
                    ' The row text, which is the document number, is the key used to remove the
                    ' record. If no row is selected, the exception is caught and its message is
                    ' shown.
                    stry = Me.CListview1.ListView1.SelectedItems.Item(0).Text
                    ' The store is updated before the row is removed, so a failure here leaves the
                    ' row visible.
                    AppGlobals.Declaracion.RemoveByName(stry)
                    Me.CListview1.ListView1.SelectedItems.Item(0).Remove()
                    Me.CarImportes()
                    Me.CListview1.UpdateCountLabel()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub EvtEliminarTodo() Handles CListview1.EvtEliminarTodo

        Dim yudis As DialogResult
        yudis = System.Windows.Forms.MessageBox.Show("¿ Está seguro de eliminar todos los documentos", _
            "Declaración Trabajos", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case yudis
            Case Windows.Forms.DialogResult.Yes
                ' The store is cleared before the view, and the totals are then recomputed from
                ' the store.
                AppGlobals.Declaracion.ClearFiltered()
                Me.CListview1.ListView1.Items.Clear()
                Me.CarImportes()
                Me.CListview1.UpdateCountLabel()
        End Select
    End Sub

#End Region


    ''' <summary>
    ''' Only the view is reset. The records in AppGlobals.Declaracion remain, so a later CarImportes
    ''' call would show their totals again.
    ''' </summary>
    Public Sub ResetView()
        Me.CListview1.Visible = True
        Me.CListview1.ListView1.Items.Clear()
        Me.CListview1.UpdateCountLabel()
        Me.CEtiquetaImporte.Texto = ""
        Me.CEtiquetaHoras.Texto = ""
    End Sub

    ''' <summary>
    ''' Rows are appended to whatever the list already holds, so ResetView is the step that empties
    ''' it first.
    ''' </summary>
    Public Sub LoadItems()
        Dim rr As System.Data.DataRow

        Dim otabla As DataTable
        Dim nitem As ListViewItem
        ' The totals are taken from the store, so refreshing them before the rows are added still
        ' gives the final figures.
        Me.CarImportes()
        otabla = AppGlobals.Declaracion.GetRecordsByIdI()
        With otabla
            ' Each row yields ten subitems after NumDoc, covering the Horas and Importe pairs from
            ' Horas through Importe2.
            For Each rr In .Rows
                With Me.CListview1.ListView1
                    nitem = New ListViewItem(rr.Item("NumDoc").ToString)
                    nitem.SubItems.Add(rr.Item("Tipo").ToString)
                    nitem.SubItems.Add(rr.Item("Cliente").ToString)
                    nitem.SubItems.Add(rr.Item("Horas").ToString)
                    nitem.SubItems.Add(rr.Item("Importe").ToString)
                    nitem.SubItems.Add(rr.Item("Horas0").ToString)
                    nitem.SubItems.Add(rr.Item("Importe0").ToString)
                    nitem.SubItems.Add(rr.Item("Horas1").ToString)
                    nitem.SubItems.Add(rr.Item("Importe1").ToString)
                    nitem.SubItems.Add(rr.Item("Horas2").ToString)
                    nitem.SubItems.Add(rr.Item("Importe2").ToString)

                    ' The count is read before the add, so the tags run 0, 1, 2… in table order.
                    nitem.Tag = Me.CListview1.ListView1.Items.Count
                    nitem.Selected = True
                    nitem.Focused = True
                    .Items.Add(nitem)
                End With
            Next
        End With
        Me.CListview1.UpdateCountLabel()

    End Sub

    Private Sub CarImportes()
        ' With comma grouping, a total of 1234 formats as "1,234.0" and zero formats as "0.0".
        Me.CEtiquetaHoras.Texto = Format(AppGlobals.Declaracion.SumThreeLongTotals, "###,###,###,##0.0")
        ' The amount format keeps two decimals, so 1234.5 shows as "1,234.50".
        Me.CEtiquetaImporte.Texto = Format(AppGlobals.Declaracion.SumThreeDecimalValues, "###,###,###,##0.00")
    End Sub
End Class
