Imports System.Reflection
Imports System.Collections.Generic

' Data pages: each list job through the page's RecordListControl links and the dialog it opens.
' Modal forms are answered by a Timer: one action per newly shown modal form, in order.
Public Class PagesTests

    Private Shared cur As Timer

    Private Shared Sub OnModals(ByVal log As List(Of String), ByVal ParamArray acts() As Action(Of Form))
        Dim i As Integer = 0
        Dim last As Form = Nothing
        If cur IsNot Nothing Then cur.Stop()
        Dim t As New Timer With {.Interval = 40}
        cur = t
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If f Is last OrElse Not f.Modal OrElse Not f.Visible Then Return
                               last = f
                               log.Add(f.GetType().Name & ":" & f.Text)
                               ' a modal nobody expected is cancelled (and logged), so a failing test does not hang
                               Dim act As Action(Of Form) = If(i < acts.Length, acts(i), Sub(x) x.DialogResult = DialogResult.Cancel)
                               i += 1
                               ' run after the tick: the action may open a nested modal loop
                               f.BeginInvoke(New MethodInvoker(Sub() act(f)))
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Host(ByVal page As Control) As Form
        Dim f As New Form With {.Size = New Drawing.Size(1000, 700), .ShowInTaskbar = False}
        page.Dock = DockStyle.Fill
        f.Controls.Add(page)
        f.Show()
        Return f
    End Function

    Private Shared Sub Done(ByVal h As Form)
        If cur IsNot Nothing Then cur.Stop()
        h.Close()
    End Sub

    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        CType(f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f), Button).PerformClick()
    End Sub

    Private Shared ReadOnly Accept As Action(Of Form) = Sub(f) Press(f, "btnAceptar")
    Private Shared ReadOnly Cancel As Action(Of Form) = Sub(f) Press(f, "btnCancelar")
    Private Shared ReadOnly Answer As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No

    ' Add: the dialog opens, accepting it empty shows its validation error and keeps it open, cancel adds nothing.
    ' Edit: the dialog opens filled from the selected row (returns what read finds there).
    ' Delete / delete all: the question is asked; "No" keeps the row. Returns the log of the modal forms.
    Private Shared Function RunListJobs(ByVal page As Control, ByVal lst As RecordListControl, ByVal columns As Integer, ByVal read As Func(Of Form, String)) As List(Of String)
        Dim log As New List(Of String)
        Dim h As Form = Host(page)
        Try
            If read IsNot Nothing Then
                OnModals(log, Accept, Answer, Cancel)
                ClickLink(lst.lnkInsertar)
                Assert.Equal(0, lst.ListView1.Items.Count)
            End If
            Dim it As New ListViewItem("1")
            For c As Integer = 1 To columns - 1
                it.SubItems.Add(CStr(c + 1))
            Next
            lst.ListView1.Items.Add(it)
            it.Selected = True
            If read IsNot Nothing Then
                OnModals(log, Sub(f)
                                  log.Add("read:" & read(f))
                                  Cancel(f)
                              End Sub)
                ClickLink(lst.lnkEditar)
            End If
            OnModals(log, Answer)
            ClickLink(lst.lnkEliminar)
            OnModals(log, Answer)
            ClickLink(lst.lnkEliminarTodo)
            Assert.Equal(1, lst.ListView1.Items.Count)
        Finally
            Done(h)
        End Try
        Return log
    End Function

    Private Shared Sub AssertJobs(ByVal log As List(Of String), ByVal dialog As String, ByVal read As String)
        Dim all As String = String.Join(" | ", log)
        Assert.True(log.Count = 7, all)
        Assert.True(log(0).StartsWith(dialog & ":") AndAlso Not log(1).StartsWith(dialog & ":") AndAlso log(2).StartsWith(dialog & ":"), all)
        Assert.True(log(3).StartsWith(dialog & ":") AndAlso log(4) = "read:" & read, all)
        Assert.False(log(5).StartsWith(dialog & ":") OrElse log(6).StartsWith(dialog & ":"), all)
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
        ' delete all, answered Yes, fails on the unloaded model: the page says so and keeps its row
        p = New AddressBookControl
        p.CListview1.ListView1.Items.Add("1")
        Dim log As New List(Of String)
        Dim h As Form = Host(p)
        Try
            OnModals(log, Sub(f) f.DialogResult = DialogResult.Yes, Sub(f) f.DialogResult = DialogResult.OK)
            ClickLink(p.CListview1.lnkEliminarTodo)
        Finally
            Done(h)
        End Try
        Assert.True(log.Count = 2 AndAlso log(1).StartsWith("MessageBoxForm:"), String.Join(" | ", log))
    End Sub

    <Fact>
    Public Sub RegistrationsAbroad()
        Dim p As New RecordsPanel
        AssertJobs(RunListJobs(p, p.CListview1, 5, Function(f) CType(f, DeclarationEditForm).CCajaTextoAutoridad.Texto), "DeclarationEditForm", "2")
    End Sub

    ' Transparency: the edit link opens the dialog with the page's data; an empty required address is refused.
    <Fact>
    Public Sub Transparency()
        Dim p As New SummaryPanel
        p.ResetFields()
        Dim log As New List(Of String)
        Dim h As Form = Host(p)
        Try
            OnModals(log, Sub(f)
                              Dim d = CType(f, DeclarationForm)
                              log.Add("read:" & d.CCajaTextoInternet.Texto)
                              d.CCajaTextoInternet.Texto = ""
                              Accept(f)
                          End Sub, Answer, Cancel)
            ClickLink(p.lnkModificar)
        Finally
            Done(h)
        End Try
        Dim all As String = String.Join(" | ", log)
        ' (the text box upper-cases; the page's "NA" validity date is refused by the date box when the dialog closes)
        Assert.True(log.Count >= 4 AndAlso log(0).StartsWith("DeclarationForm:") AndAlso log(1) = "read:" & p.CEtiquetaInternet.Texto.ToUpper() AndAlso _
                    Not log(2).StartsWith("DeclarationForm:") AndAlso log(3).StartsWith("DeclarationForm:"), all)
    End Sub

    ' The rules the dialogs' input boxes rest on, on ordinary input: a date box with no bounds takes a valid date; a
    ' number box takes a second digit after a 1; a web box takes a typed address (upper-cased as it is typed) that ends
    ' in its domain; in decimal mode the separator is taken and a minus after digits refused; a company code with a
    ' letter inside is invalid, one that starts with its letter is valid.
    <Fact>
    Public Sub InputRules()
        RunOnUi(Sub()
                    Dim fecha As New DateTextBox, numero As New NumericTextBox, web As New ValidatedTextBox With {.Validar = ValidatedTextBox.ValidationType.Web}
                    Dim h As New Form With {.ShowInTaskbar = False}
                    h.Controls.AddRange({fecha, numero, web})
                    h.Show()
                    Dim avisos = OnDialog(Of Form)(Sub(f) f.DialogResult = DialogResult.OK, True)
                    ' a key pressed at the end of the number box's text
                    Dim pulsar = Function(texto As String, c As Char) As KeyPressEventArgs
                                     numero.Texto = texto
                                     numero.TextBox1.SelectionStart = texto.Length
                                     Dim tecla As New KeyPressEventArgs(c)
                                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(numero.TextBox1, New Object() {tecla})
                                     Return tecla
                                 End Function
                    fecha.Fecha = "01/02/2020"
                    fecha.ValidateDate()
                    Assert.Equal("01/02/2020", fecha.Fecha)
                    For Each tipo In {NumericTextBox.NumberType.Entero, NumericTextBox.NumberType.Decimales}
                        numero.TipoNumero = tipo
                        Dim tecla = pulsar("1", "2"c)
                        Assert.Equal("1", numero.Texto)
                        Assert.False(tecla.Handled)
                    Next
                    ' decimal mode: the separator is taken once; a minus after digits is refused
                    Assert.False(pulsar("1", ","c).Handled)
                    Assert.True(pulsar("12", "-"c).Handled)
                    ' typed, as the user does: the box upper-cases each key
                    For Each c As Char In "http://www.auditores.es"
                        Dim m As Message = Message.Create(web.TextBox1.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
                        GetType(TextBox).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(web.TextBox1, New Object() {m})
                    Next
                    Assert.Equal("HTTP://WWW.AUDITORES.ES", web.Texto)
                    GetType(Control).GetMethod("OnValidating", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(web.TextBox1, New Object() {New ComponentModel.CancelEventArgs()})
                    Assert.Empty(avisos)
                    Assert.False(CodeValidator.CheckByRule(0, "1A3456789"))
                    Assert.True(CodeValidator.CheckByRule(0, "B12345674"))
                End Sub)
    End Sub

    ' The staff, network, report and billing dialogs hold a DocumentInputBox, whose list of document types stops at a blank
    ' column name (DocumentInputBox.my_Formato), so their add and edit stop while the dialog is built; Reports' add stops
    ' before that at QueryBuilder.BuildFilterTable (hidden table name). Delete and delete all are wired:
    <Fact>
    Public Sub StaffNetworkAndReportsDeleteJobs()
        Dim pages As New List(Of Tuple(Of Control, RecordListControl, Integer))
        Dim a As New DeclarationListControl : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(a, a.CListview1, 21))
        Dim n As New TaskListControl : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(n, n.CListview1, 17))
        Dim r As New RecordPanel : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(r, r.CListview1, 8))
        Dim d As New DeclarationsControl : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(d, d.CListview1, 44))
        Dim b As New DocumentListControl : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(b, b.CListview1, 12))
        Dim w As New WorkEntryListControl : pages.Add(Tuple.Create(Of Control, RecordListControl, Integer)(w, w.CListview1, 9))
        For Each p In pages
            Dim log = RunListJobs(p.Item1, p.Item2, p.Item3, Nothing)
            Assert.True(log.Count = 2, p.Item1.GetType().Name & ": " & String.Join(" | ", log))
        Next
        ' the network page, emptied for a new declaration: its descriptor link opens the descriptor dialog
        Dim seen As New List(Of String)
        Dim red As New RecordPanel
        Dim hr As Form = Host(red)
        red.ClearFields()
        OnModals(seen, Sub(f) f.DialogResult = DialogResult.Cancel)
        ClickLink(red.lnkModificar)
        Done(hr)
        Assert.Equal({"DescriptorDateDialog:"}, seen.Select(Function(x) x.Substring(0, x.IndexOf(":") + 1)))
    End Sub

End Class
