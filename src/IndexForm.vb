''' <summary>
''' Main list of saved models, which drives the rest of the interface through its events. On load it
''' creates the shared AppGlobals.Declaracion and fills the list view from its data view, tagging
''' each item with its row's Id. New walks a chain of dialogs (mode, name, taxpayer data and, in
''' mode 2, a workbook to export) and stops at the first one declined. Open loads the selected model
''' and raises EvtMostrarDatos. Delete, backup and restore act on Declaracion, and delete and
''' restore then reload the list. EvtLimpiar is raised before New and Open so that listeners reset
''' first.
''' </summary>
Public Class IndexForm

    Public Event EvtCargarDatos(ByVal roac As Object, ByVal documento As Object, ByVal tipoDocumento As Object, ByVal nombreCompleto As Object, ByVal dato5 As Object, ByVal dato6 As Object, ByVal desde As Object, ByVal hasta As Object)
    Public Event EvtMostrarDatos()
    Public Event EvtLimpiar()

    Private Sub IndexForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declaracion must exist before ReloadModelList and the button handlers run, because they
        ' all go through it.
        AppGlobals.Declaracion = New QueryBuilder
        ReloadModelList()
    End Sub

    ''' <summary>
    ''' Carga la lista de modelos guardados
    ''' </summary>
    Public Sub ReloadModelList()
        ' Columns are rebuilt on every reload because they come from the view's own table, so a
        ' column added to the view appears here with no change.
        lvModelos.Items.Clear()
        lvModelos.Columns.Clear()
        Try
            Dim dvModelos As DataView = AppGlobals.Declaracion.GetDataView()
            For Each dcColumna As DataColumn In dvModelos.Table.Columns
                lvModelos.Columns.Add(dcColumna.Caption, 150)
            Next
            For Each drvModelo As DataRowView In dvModelos
                ' Column 0 becomes the item text and columns 1 to n-1 become subitems, matching
                ' the headers added above; a view with one column gives items without subitems.
                Dim lviModelo As New ListViewItem(drvModelo(0).ToString)
                For i As Integer = 1 To dvModelos.Table.Columns.Count - 1
                    lviModelo.SubItems.Add(drvModelo(i).ToString)
                Next
                ' The view must contain an "Id" column; this Tag is the key that Open and Delete
                ' pass back to Declaracion.
                lviModelo.Tag = drvModelo("Id")
                lvModelos.Items.Add(lviModelo)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, AppGlobals.TITULOMDI, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        RaiseEvent EvtLimpiar()
        Try
            Dim frmModo As New ExportChoiceForm
            frmModo.ShowDialog()
            ' ExportChoiceForm reports the chosen mode through AppGlobals.ModoModelo, where 0
            ' means no choice was made.
            If AppGlobals.ModoModelo = 0 Then Exit Sub

            Dim frmNombre As New ModelNameDialog3
            frmNombre.ShowDialog()
            ' Nothing in NombreModelo means the name dialog was left without a name.
            If AppGlobals.NombreModelo Is Nothing Then Exit Sub

            Dim frmDatos As New TaxpayerDataDialog
            ' TaxpayerDataDialog must return Yes, not OK, for the flow to continue.
            If frmDatos.ShowDialog() <> DialogResult.Yes Then Exit Sub

            ' Only mode 2 asks for a workbook and runs the export; other nonzero modes go straight
            ' to EvtCargarDatos.
            If AppGlobals.ModoModelo = 2 Then
                Dim dlgLibro As New OpenFileDialog
                dlgLibro.Filter = "Libros de Excel (*.xls;*.xlsx)|*.xls;*.xlsx"
                If dlgLibro.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim ModeloExcel As New AuditExcelWriter
                ModeloExcel.ExportWorkbook(dlgLibro.FileName)
            End If

            With frmDatos
                ' Name and surname are joined with ":" into one argument, and the fifth and sixth
                ' arguments are passed as Nothing.
                RaiseEvent EvtCargarDatos(.CCajaTextoROACa1.Texto, .CCajaTextoDocumento1.Texto, .CCajaTextoDocumento1.TipoDocumento, .CCajaTextoNombre.Texto & ":" & .CCajaTextoApellidos.Texto, Nothing, Nothing, .CCajaPeriodo1.Desde, .CCajaPeriodo1.Hasta)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, AppGlobals.TITULOMDI, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrir.Click
        If lvModelos.SelectedItems.Count = 0 Then Exit Sub
        RaiseEvent EvtLimpiar()
        Try
            ' CInt fails if the Tag is not numeric, and the Catch reports it before
            ' EvtMostrarDatos is raised.
            AppGlobals.Declaracion.LoadTables(CInt(lvModelos.SelectedItems(0).Tag))
            AppGlobals.CurrentId = AppGlobals.Declaracion.Id
            AppGlobals.NombreModelo = AppGlobals.Declaracion.GetCurrentField()
            RaiseEvent EvtMostrarDatos()
        Catch ex As Exception
            MessageBox.Show(ex.Message, AppGlobals.TITULOMDI, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If lvModelos.SelectedItems.Count = 0 Then Exit Sub
        Try
            AppGlobals.Declaracion.RenumberIds(CInt(lvModelos.SelectedItems(0).Tag))
        Catch ex As Exception
            MessageBox.Show(ex.Message, AppGlobals.TITULOMDI, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reloaded even after an error, so the list reflects whatever state the store was left in.
        ReloadModelList()
    End Sub

    Private Sub btnCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopia.Click
        AppGlobals.Declaracion.BackupDatabase()
    End Sub

    Private Sub btnRestaurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestaurar.Click
        AppGlobals.Declaracion.RestoreDatabase()
        ' Restoring can change which models are stored, so the list is rebuilt.
        ReloadModelList()
    End Sub

End Class
