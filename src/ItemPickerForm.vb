' Lists the rows of a caller-supplied DataTable and returns the picked row's first two values. The
' caller must set columnas and datos before showing the form, because Load builds the columns and
' then fills the list from them; picking stores Tipo and Codigo and closes with DialogResult.Yes.
Imports System.Windows.Forms

Public Class ItemPickerForm
    Public Codigo As String
    Public Tipo As String
    Public columnas As Object()
    Public datos As DataTable

    Public Sub New(ByVal titulo As String)
        MyBase.New()

        Me.InitializeComponent()
        Me.Text = titulo
        lblTitulo.Text = titulo
    End Sub

    Private Sub ItemPickerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CListview1.LoadColumns(columnas)
        Me.LoadItems()
    End Sub
    Private Sub CListview1_EvtEditar() Handles CListview1.EvtEditar
        Dim fila As ListViewItem = CListview1.ListView1.SelectedItems(0)
        ' Tipo and Codigo come from the first two columns of the picked row.
        Tipo = fila.Text
        Codigo = fila.SubItems(1).Text
        fila = Nothing
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Public Sub LoadItems()
        For Each obj As DataRow In datos.Rows
            Dim FILA As ListViewItem
            With CListview1.ListView1
                ' Only the first three columns of each row are shown, so datos needs at least
                ' three.
                FILA = New ListViewItem(obj(0).ToString)
                FILA.SubItems.Add(obj(1).ToString)
                FILA.SubItems.Add(obj(2).ToString)

                ' The count is read before the add, so each Tag is the item's zero-based position:
                ' with an empty list, the first row gets 0 and the second gets 1.
                FILA.Tag = CListview1.ListView1.Items.Count
                FILA.Selected = True
                FILA.Focused = True
                .Items.Add(FILA)
            End With
        Next obj
        CListview1.UpdateCountLabel()
    End Sub
End Class
