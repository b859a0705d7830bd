Imports System.Reflection
Imports System.Collections.Generic

' Data pages: each list job through the page's RecordListControl links and the dialog it opens.
' Modal forms are answered by a Timer: one action per newly shown modal form, in order.
Public Class PagesTests

    Private Shared Sub OnModals(ByVal log As List(Of String), ByVal ParamArray acts() As Action(Of Form))
        Dim i As Integer = 0
        Dim last As Form = Nothing
        Dim t As New Timer With {.Interval = 40}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If f Is last OrElse Not f.Modal OrElse Not f.Visible Then Return
                               last = f
                               log.Add(f.GetType().Name & ":" & f.Text)
                               If i >= acts.Length Then f.DialogResult = DialogResult.Cancel : Return
                               i += 1
                               acts(i - 1)(f)
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Click(ByVal l As LinkLabel)
        Dim lk As LinkLabel.Link = If(l.Links.Count > 0, l.Links(0), New LinkLabel.Link())
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(l, New Object() {New LinkLabelLinkClickedEventArgs(lk)})
    End Sub

    Private Shared Function Host(ByVal page As Control) As Form
        Dim f As New Form With {.Size = New Drawing.Size(1000, 700), .ShowInTaskbar = False}
        page.Dock = DockStyle.Fill
        f.Controls.Add(page)
        f.Show()
        Return f
    End Function

    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        CType(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Private Shared ReadOnly Accept As Action(Of Form) = Sub(f) Press(f, "btnAceptar")
    Private Shared ReadOnly Cancel As Action(Of Form) = Sub(f) Press(f, "btnCancelar")
    Private Shared ReadOnly Answer As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No

    ' Add: the dialog opens, accepting it empty shows its validation error and keeps it open, cancel adds nothing.
    ' Edit: the dialog opens filled from the selected row. Delete / delete all: the question is asked; "No" keeps the rows.
    Private Shared Function RunListJobs(ByVal page As Control, ByVal lst As RecordListControl, ByVal columns As Integer, ByVal read As Func(Of Form, String), Optional ByVal sep As String = "", Optional ByVal pairs() As Integer = Nothing) As List(Of String)
        Dim log As New List(Of String)
        Dim h As Form = Host(page)
        Try
            OnModals(log, Accept, Answer, Cancel)
            Click(lst.lnkInsertar)
            Assert.Equal(0, lst.ListView1.Items.Count)
            Dim it As New ListViewItem("1")
            For c As Integer = 1 To columns - 1
                it.SubItems.Add(CStr(c + 1))
            Next
            If pairs IsNot Nothing Then
                For Each c As Integer In pairs
                    it.SubItems(c).Text = "R0001" & sep & "x"
                Next
            End If
            lst.ListView1.Items.Add(it)
            it.Selected = True
            OnModals(log, Sub(f)
                              log.Add("read:" & read(f))
                              Cancel(f)
                          End Sub)
            Click(lst.lnkEditar)
            OnModals(log, Answer)
            Click(lst.lnkEliminar)
            OnModals(log, Answer)
            Click(lst.lnkEliminarTodo)
            Assert.Equal(1, lst.ListView1.Items.Count)
        Finally
            h.Close()
        End Try
        Return log
    End Function

    Private Shared Sub AssertJobs(ByVal log As List(Of String), ByVal dialog As String, ByVal read As String, Optional ByVal withEdit As Boolean = True)
        Assert.StartsWith(dialog & ":", log(0))
        Assert.False(log(1).StartsWith(dialog & ":"), log(1))
        Assert.StartsWith(dialog & ":", log(2))
        Dim n As Integer = 3
        If withEdit Then
            Assert.StartsWith(dialog & ":", log(3))
            Assert.Equal("read:" & read, log(4))
            n = 5
        End If
        Assert.Equal(n + 2, log.Count)
    End Sub

    <Fact>
    Public Sub OfficesAtHome()
        Dim p As New AddressListControl
        AssertJobs(RunListJobs(p, p.CListview1, 22, Function(f) CType(f, AddressEditForm).CCajaTextoVia.Texto), "AddressEditForm", "3")
    End Sub

    <Fact>
    Public Sub OfficesAbroad()
        Dim p As New AddressBookControl
        AssertJobs(RunListJobs(p, p.CListview1, 12, Function(f) CType(f, AddressForm).CCajaTextoCiudad.Texto), "AddressForm", "3")
    End Sub

    <Fact>
    Public Sub RegistrationsAbroad()
        Dim p As New RecordsPanel
        AssertJobs(RunListJobs(p, p.CListview1, 5, Function(f) CType(f, DeclarationEditForm).CCajaTextoAutoridad.Texto), "DeclarationEditForm", "2")
    End Sub

    <Fact>
    Public Sub AuditorStaff()
        Dim p As New DeclarationListControl
        Dim log = RunListJobs(p, p.CListview1, 21, Function(f) CType(f, AuditorStaffCaptureForm).CCajaTextoNombre.Texto, StringDecoder.DecodeString("#įȡ"), {7, 10, 12, 15, 17, 20})
        AssertJobs(log, "AuditorStaffCaptureForm", "4")
    End Sub

    <Fact>
    Public Sub NonAuditorStaff()
        ' The page has no edit job (nothing handles EvtEditar there).
        Dim p As New TaskListControl
        AssertJobs(RunListJobs(p, p.CListview1, 17, Function(f) ""), "EntryDialog", "", False)
    End Sub

    <Fact>
    Public Sub Reports()
        Dim p As New DeclarationsControl
        ' Edit splits the signer and co-auditor columns on another hidden separator than add joins them with.
        Dim log = RunListJobs(p, p.CListview1, 44, Function(f) CType(f, ReportEntryForm).CCajaTextoDenominacion.Texto, StringDecoder.DecodeString("/ġ"), {21, 23, 24, 25, 26, 27})
        AssertJobs(log, "ReportEntryForm", "3")
    End Sub

    <Fact>
    Public Sub Network()
        Dim p As New RecordPanel
        p.CEtiquetaInfoCodigo.Texto = "1"
        AssertJobs(RunListJobs(p, p.CListview1, 8, Function(f) CType(f, PersonDialog).CCajaTextoNombre.Texto), "PersonDialog", "3")
    End Sub

    ' A staff entry that passes the dialog's validation is added to the list.
    <Fact>
    Public Sub AuditorStaffAcceptedAddsRow()
        Dim p As New DeclarationListControl
        Dim log As New List(Of String)
        Dim h As Form = Host(p)
        Try
            OnModals(log, Sub(f)
                              Dim d = CType(f, AuditorStaffCaptureForm)
                              Dim t As New DataTable
                              t.Columns.Add("Codigo") : t.Columns.Add("Valor")
                              t.Rows.Add("-1", "") : t.Rows.Add("5", "Socio")
                              d.CComboDescriptora1.ComboBox1.DataSource = t
                              d.CComboDescriptora1.Valor = "5"
                              d.CCajaTextoDocumento1.Texto = "12345678Z"
                              d.CCajaTextoROACa1.Texto = "R1234"
                              d.CCajaTextoNombre.Texto = "Ana"
                              d.CCajaTextoApellidos.Texto = "Ruiz"
                              d.CCajaPeriodo1.Desde = "01/01/2018"
                              d.CCajaPeriodo1.Hasta = "31/12/2018"
                              Accept(f)
                          End Sub)
            Click(p.CListview1.lnkInsertar)
            Assert.Single(log)
            Assert.Equal(1, p.CListview1.ListView1.Items.Count)
            Dim it = p.CListview1.ListView1.Items(0)
            Assert.Equal("12345678Z", it.Text)
            Assert.Equal("R1234", it.SubItems(2).Text)
            Assert.Equal("5", it.SubItems(6).Text)
        Finally
            h.Close()
        End Try
    End Sub

End Class
