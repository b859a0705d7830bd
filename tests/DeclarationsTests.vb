' Each test starts a dialog handler with Dialogos before showing the start page, because loading
' the page already opens modal dialogs. It then clicks one of the page's buttons and checks three
' things: the recorded dialog texts, the AppGlobals values, and the files the job leaves behind.
' Dialogos polls Application.OpenForms from a WinForms timer, so it can answer modal forms while
' their own message loop runs inside Show or PerformClick. The copy and restore tests compare
' Modelos.mdf in Application.StartupPath byte for byte with a temporary file, which ElegirArchivo
' types into the file dialog.
Imports System.Data.Odbc
Imports System.IO

' Trabajos de la portada (IndexForm): lista, nuevo, abrir, eliminar, copia y restauración de modelos.
' El esquema del modelo se lee con nombres ocultos, así que cada trabajo termina en el control de errores
' del propio programa; las pruebas comprueban hasta dónde llega cada uno.
Public Class DeclarationsTests

    ' Muestra la portada en una ventana; su carga crea AppGlobals.Declaracion y pide la lista.
    Private Shared Function AbrirPortada() As IndexForm
        Dim ventana As New Form
        Dim portada As New IndexForm With {.Dock = DockStyle.Fill}
        ventana.Controls.Add(portada)
        ventana.Show()
        ' DoEvents lets queued messages run before the test inspects the page and its AppGlobals.
        Application.DoEvents()
        Return portada
    End Function

    ' Atiende los diálogos modales de la prueba: InstallErrorForm se oculta (al cerrarse termina el programa),
    ' los demás reciben la acción. Devuelve "Tipo: texto" de cada diálogo visto.
    Private Shared Function Dialogos(ByVal accion As Action(Of Form)) As List(Of String)
        Dim vistos As New List(Of String)
        ' Forms already handled are remembered, so a dialog that is still open on a later tick,
        ' for example while it closes, is neither recorded nor acted on twice.
        Dim tratados As New List(Of Form)
        ' A WinForms timer ticks on the UI thread, so it keeps firing inside the nested message
        ' loop of a modal ShowDialog and can act on that dialog; a dialog waits about 100 ms
        ' before being answered.
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' ToList takes a snapshot because the action may close forms
                                   ' and change OpenForms during the loop; Exit For handles at
                                   ' most one dialog per tick, so a dialog opened on top of
                                   ' another is picked up on a later tick.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' Non-modal or hidden forms, such as the host window made
                                       ' by AbrirPortada, are skipped.
                                       If Not f.Modal OrElse Not f.Visible OrElse tratados.Contains(f) Then Continue For
                                       tratados.Add(f)
                                       Dim texto As String = If(TypeOf f Is InstallErrorForm, CType(f, InstallErrorForm).lbMensajeError.Text, TextoDe(f))
                                       vistos.Add(f.GetType().Name & ": " & texto)
                                       If TypeOf f Is InstallErrorForm Then f.Hide() Else accion(f)
                                       Exit For
                                   Next
                               End Sub
        reloj.Start()
        ' The list is returned while still empty and fills as dialogs appear, so callers read it
        ' only after the actions that raise them; tests call vistos.Clear() to drop what the page
        ' load produced.
        Return vistos
    End Function

    ' En el diálogo de archivos de Mono: escribe la ruta y pulsa Guardar/Abrir.
    Private Shared Sub ElegirArchivo(ByVal f As Form, ByVal ruta As String)
        Dim controles = Todos(f)
        ' The first combo box with drop-down style is taken as the file name box, and the button
        ' is found by its English caption, so this depends on the layout and language of that
        ' dialog.
        controles.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
        controles.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' Depth first, each parent before its children, so First in ElegirArchivo picks the earliest
    ''' match in that order.
    ''' </summary>
    Private Shared Function Todos(ByVal raiz As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each c As Control In raiz.Controls
            lista.Add(c)
            lista.AddRange(Todos(c))
        Next
        Return lista
    End Function

    <Fact>
    Public Sub Lista_ConectaConModelosMdfYTerminaEnElFormularioDeError()
        RunOnUi(Sub()
                    Dim vistos = Dialogos(Sub(f) f.Close())
                    Dim portada = AbrirPortada()
                    Assert.NotNull(AppGlobals.Declaracion)
                    ' Id is read as a ConnectionState2, so this checks that the connection reached
                    ' Conectado even though listing the models then fails.
                    Assert.Equal(QueryBuilder.ConnectionState2.Conectado, CType(AppGlobals.Declaracion.Id, QueryBuilder.ConnectionState2))
                    Assert.StartsWith("InstallErrorForm: ", vistos(0))
                    Assert.Empty(portada.lvModelos.Items)
                End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_RecorreExportChoiceYModelNameHastaTaxpayerData()
        RunOnUi(Sub()
                    ' ExportChoiceForm gets the direct button, and ModelNameDialog3 gets the name
                    ' Prueba with its check box ticked; every other dialog is closed, so the last
                    ' entry recorded is the error that stops the chain.
                    Dim vistos = Dialogos(Sub(f)
                                              If TypeOf f Is ExportChoiceForm Then
                                                  CType(f, ExportChoiceForm).btnDirecto.PerformClick()
                                              ElseIf TypeOf f Is ModelNameDialog3 Then
                                                  With CType(f, ModelNameDialog3)
                                                      .CCajaTexto1.Texto = "Prueba"
                                                      .CheckBox1.Checked = True
                                                      .btnAceptar.PerformClick()
                                                  End With
                                              Else
                                                  f.Close()
                                              End If
                                          End Sub)
                    Dim portada = AbrirPortada()
                    portada.btnNuevo.PerformClick()
                    ' ModoModelo and NombreModelo show which choices reached AppGlobals before the
                    ' later error.
                    Assert.Equal(1, AppGlobals.ModoModelo)
                    Assert.Equal("Prueba", AppGlobals.NombreModelo)
                    ' TaxpayerDataDialog no llega a crearse: DocumentInputBox rellena su combo con un nombre de columna oculto.
                    Assert.Equal("MessageBoxForm: Column '' does not belong to table .", vistos.Last())
                End Sub)
    End Sub

    <Fact>
    Public Sub Abrir_LlamaLoadTablesYTerminaEnSuError()
        RunOnUi(Sub()
                    Dim vistos = Dialogos(Sub(f) f.Close())
                    Dim portada = AbrirPortada()
                    Dim mostrado As Boolean = False
                    AddHandler portada.EvtMostrarDatos, Sub() mostrado = True
                    ' Adding and selecting an item gives the button a selection, since the list
                    ' read from the database stays empty.
                    portada.lvModelos.Items.Add(New ListViewItem("1") With {.Tag = 1}).Selected = True
                    vistos.Clear()
                    portada.btnAbrir.PerformClick()
                    ' LoadTables se detiene en _Conexion.GetSchema: el System.Data de Mono no trae los metadatos ODBC.
                    Assert.Equal({"MessageBoxForm: Value cannot be null." & vbLf & "Parameter name: xmlStream"}, vistos)
                    ' CurrentId still at -1 and EvtMostrarDatos never raised show that the job
                    ' stopped before any model was loaded.
                    Assert.Equal(-1, AppGlobals.CurrentId)
                    Assert.False(mostrado)
                End Sub)
    End Sub

    <Fact>
    Public Sub Eliminar_EjecutaElSqlDeRenumberIds()
        RunOnUi(Sub()
                    Dim vistos = Dialogos(Sub(f) f.Close())
                    Dim portada = AbrirPortada()
                    ' Same selection as in the Abrir test; clearing vistos leaves only the dialogs
                    ' raised by the click.
                    portada.lvModelos.Items.Add(New ListViewItem("1") With {.Tag = 1}).Selected = True
                    vistos.Clear()
                    portada.btnEliminar.PerformClick()
                    ' sin error de SQL; solo habla la lista que se vuelve a pedir, sin el esquema oculto
                    Assert.Equal({"MessageBoxForm: Object reference not set to an instance of an object"}, vistos)
                End Sub)
    End Sub

    <Fact>
    Public Sub Copia_CopiaModelosMdfAlArchivoElegido()
        RunOnUi(Sub()
                    ' A new Guid name makes the destination a file that does not exist yet, so
                    ' File.Exists proves that the copy wrote it.
                    Dim destino = Path.Combine(Path.GetTempPath(), "Copia_" & Guid.NewGuid().ToString("N") & ".mdf")
                    Dim vistos = Dialogos(Sub(f)
                                              ' The file dialog is recognised by its class name
                                              ' DialogForm and filled by ElegirArchivo; every
                                              ' other modal form gets Yes, which also closes it.
                                              If f.GetType().Name = "DialogForm" Then ElegirArchivo(f, destino) Else f.DialogResult = DialogResult.Yes
                                          End Sub)
                    Dim portada = AbrirPortada()
                    portada.btnCopia.PerformClick()
                    Assert.True(File.Exists(destino))
                    ' Equal bytes prove the whole file was copied, not just created.
                    Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, "Modelos.mdf")), File.ReadAllBytes(destino))
                    Assert.Contains(vistos, Function(v) v.Contains("Proceso finalizado."))
                End Sub)
    End Sub

    <Fact>
    Public Sub Restaurar_ReemplazaModelosMdfPorElArchivoElegido()
        RunOnUi(Sub()
                    ' The source sits in its own new temporary folder, and the two tables make it
                    ' a real SQLite file with content; the Using closes the connection before the
                    ' page runs the restore.
                    Dim origen = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName, "Origen.mdf")
                    Using cn As New OdbcConnection("Driver=SQLite3;Database=" & origen)
                        cn.Open()
                        Call New OdbcCommand("CREATE TABLE Modelos (ID INTEGER PRIMARY KEY)", cn).ExecuteNonQuery()
                        Call New OdbcCommand("CREATE TABLE MODELO (ID INTEGER PRIMARY KEY)", cn).ExecuteNonQuery()
                    End Using
                    Dim vistos = Dialogos(Sub(f)
                                              If f.GetType().Name = "DialogForm" Then ElegirArchivo(f, origen) Else f.DialogResult = DialogResult.Yes
                                          End Sub)
                    Dim portada = AbrirPortada()
                    portada.btnRestaurar.PerformClick()
                    Assert.Contains(vistos, Function(v) v.Contains("Proceso finalizado."))
                    ' Once this passes, Modelos.mdf in StartupPath holds the two-table database
                    ' built above, for every test that runs afterwards.
                    Assert.Equal(File.ReadAllBytes(origen), File.ReadAllBytes(Path.Combine(Application.StartupPath, "Modelos.mdf")))
                End Sub)
    End Sub

End Class
