' A user control that shows a header (a descriptor code with its text, a place and a date) above a
' list of people. Each list row holds, in this order, a document number, a document type, a name,
' five role slots and an address. The list control's insert and edit events open PersonDialog to
' fill in rows, and its delete events remove rows and their entries in AppGlobals.Declaracion.
' LoadEntries builds the rows from two tables in that same store, and ClearFields resets the
' header and the list. Every method depends on the same subitem positions: 1 is the type, 2 the
' name, 3 to 7 the roles and 8 the address.
Imports System.Windows.Forms
Imports System.Data
Public Class RecordPanel


    Public Property Titulo() As String
        Get
            Return Me.lblTitulo.Text
        End Get
        Set(ByVal value As String)
            Me.lblTitulo.Text = value
        End Set
    End Property
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.CListview1.LoadColumns(100, "", 0, "", 300, "", 110, "", 110, "", 110, "", 110, "", 110, "", 400, "")
    End Sub
    ''' <summary>
    ''' Opens the header dialog with the current values and copies its results back only when it
    ''' returns Yes.
    ''' </summary>
    Private Sub cmdModificar(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkModificar.LinkClicked

        Dim frmModi As New DescriptorDateDialog

        With frmModi
            ' Val turns an empty or non-numeric code into 0, so a cleared header passes type 0.
            .Tipo = Val(Me.CEtiquetaInfoCodigo.Texto)
            .Lugar = Me.CEtiquetaLugar.Texto
            .Fecha = Me.CEtiquetafecha.Texto
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.Yes
                    Me.CEtiquetaInfoCodigo.Texto = .CComboDescriptora1.Valor
                    Me.CEtiquetaInfo.Texto = .CComboDescriptora1.Texto
                    Me.CEtiquetaLugar.Texto = .CCajaTextoInternet.Texto
                    Me.CEtiquetafecha.Texto = .CCajaTextoFechaVigencia.Fecha
                    ' The people list is shown only while the code is anything other than "0".
                    Me.CListview1.Visible = Me.CEtiquetaInfoCodigo.Texto <> "0"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' A fresh PersonDialog is shown on each pass, so the user can add several people in a row; any
    ''' answer other than Yes ends the loop.
    ''' </summary>
    Private Sub xagregar() Handles CListview1.EvtInsertar
        Dim frmformulario As PersonDialog
        Dim item As ListViewItem
        Dim num_actores As Integer
        Dim ctrl As Control
        Dim tagText As String

        Do
            frmformulario = New PersonDialog
            With frmformulario
                .tipoRed = Val(CEtiquetaInfoCodigo.Texto)
                .ModoEditar = False
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.Yes

                        item = New ListViewItem(frmformulario.CCajaTextoDocumento1.Texto)
                        item.SubItems.Add(frmformulario.CCajaTextoDocumento1.TipoDocumento)
                        item.SubItems.Add(frmformulario.CCajaTextoNombre.Texto)

                        ' There are five role slots. Each checked box fills one, and the rest are
                        ' padded with blanks so the address lands at subitem 8. For example, two
                        ' checked boxes add two tags and three blanks.
                        num_actores = 5

                        For Each ctrl In frmformulario.GroupBox1.Controls

                            If TypeOf ctrl Is CheckBox AndAlso CType(ctrl, CheckBox).Checked Then

                                tagText = CType(ctrl, CheckBox).Tag
                                item.SubItems.Add(tagText)
                                num_actores -= 1

                            End If

                        Next
                        For actor As Integer = 1 To num_actores
                            item.SubItems.Add("")
                        Next
                        item.SubItems.Add(frmformulario.CCajaTextoDomicilio.Texto)

                        ' Tag stores the count before the add, which is the row's zero-based
                        ' insertion index.
                        item.Tag = CListview1.ListView1.Items.Count
                        item.Selected = True
                        item.Focused = True

                        CListview1.ListView1.Items.Add(item)

                        Me.CListview1.UpdateCountLabel()
                        frmformulario.Close()
                        frmformulario = Nothing
                    Case Else
                        Exit Do
                End Select
            End With
        Loop
    End Sub
    ''' <summary>
    ''' Edits the first selected row, so a row must be selected before this event fires.
    ''' </summary>
    Private Sub modificar() Handles CListview1.EvtEditar
        Dim frmformulario As New PersonDialog
        Dim item As ListViewItem
        Dim ctrl As Control
        Dim tagText As String
        Dim posicion As Integer


        With frmformulario
            .tipoRed = Val(CEtiquetaInfoCodigo.Texto)


            .Text = Titulo

            .lblTitulo.Text = Titulo

            .ModoEditar = True

            item = CListview1.ListView1.SelectedItems(0)
            ' The type text in subitem 1 is converted with CType and must hold an integer.
            frmformulario.CCajaTextoDocumento1.SetDocument(CType(item.SubItems.Item(1).Text, Integer), CStr(item.Text))

            frmformulario.CCajaTextoNombre.Texto = item.SubItems.Item(2).Text

            ' Each role slot holds a number from 1 to 5 that names the checkbox to tick. A blank
            ' slot gives Val 0, which matches no case.
            Select Case Val(item.SubItems.Item(3).Text)
                Case 5 : frmformulario.chk5.Checked = True
                Case 1 : frmformulario.chk1.Checked = True
                Case 2 : frmformulario.chk2.Checked = True
                Case 3 : frmformulario.chk3.Checked = True
                Case 4 : frmformulario.chk4.Checked = True
            End Select
            Select Case Val(item.SubItems.Item(4).Text)
                Case 5 : frmformulario.chk5.Checked = True
                Case 1 : frmformulario.chk1.Checked = True
                Case 2 : frmformulario.chk2.Checked = True
                Case 3 : frmformulario.chk3.Checked = True
                Case 4 : frmformulario.chk4.Checked = True
            End Select
            Select Case Val(item.SubItems.Item(5).Text)
                Case 5 : frmformulario.chk5.Checked = True
                Case 1 : frmformulario.chk1.Checked = True
                Case 2 : frmformulario.chk2.Checked = True
                Case 3 : frmformulario.chk3.Checked = True
                Case 4 : frmformulario.chk4.Checked = True
            End Select
            Select Case Val(item.SubItems.Item(6).Text)
                Case 5 : frmformulario.chk5.Checked = True
                Case 1 : frmformulario.chk1.Checked = True
                Case 2 : frmformulario.chk2.Checked = True
                Case 3 : frmformulario.chk3.Checked = True
                Case 4 : frmformulario.chk4.Checked = True
            End Select
            Select Case Val(item.SubItems.Item(7).Text)
                Case 5 : frmformulario.chk5.Checked = True
                Case 1 : frmformulario.chk1.Checked = True
                Case 2 : frmformulario.chk2.Checked = True
                Case 3 : frmformulario.chk3.Checked = True
                Case 4 : frmformulario.chk4.Checked = True
            End Select
            frmformulario.CCajaTextoDomicilio.Texto = item.SubItems.Item(8).Text

            ' The row is fetched again after the dialog closes and is changed only on Yes; any
            ' other answer leaves it as it was.
            item = Nothing

            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.Yes

                    item = CListview1.ListView1.SelectedItems(0)
                    item.Text = frmformulario.CCajaTextoDocumento1.Texto
                    item.SubItems.Item(1).Text = frmformulario.CCajaTextoDocumento1.TipoDocumento
                    item.SubItems.Item(2).Text = frmformulario.CCajaTextoNombre.Texto
                    ' All five slots are blanked first, then refilled from slot 3 onwards in the
                    ' order the checked boxes appear in GroupBox1.
                    item.SubItems.Item(3).Text = ""
                    item.SubItems.Item(4).Text = ""
                    item.SubItems.Item(5).Text = ""
                    item.SubItems.Item(6).Text = ""
                    item.SubItems.Item(7).Text = ""
                    item.SubItems.Item(8).Text = frmformulario.CCajaTextoDomicilio.Texto
                    posicion = 3
                    For Each ctrl In frmformulario.GroupBox1.Controls
                        If TypeOf ctrl Is CheckBox AndAlso CType(ctrl, CheckBox).Checked Then

                            tagText = CType(ctrl, CheckBox).Tag

                            item.SubItems.Item(posicion).Text = tagText
                            posicion += 1

                        End If
                    Next
                    item.Selected = True
                    item.Focused = True
                    item = Nothing


                    frmformulario.Close()
                    frmformulario = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' After the user confirms, the row's entries are removed from the store before the row itself
    ''' is removed.
    ''' </summary>
    Private Sub eliminar() Handles CListview1.EvtEliminar
        If MessageBox.Show("¿Usted de desea eliminar esta declaración?", "Eliminar", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim songs = CListview1.ListView1.SelectedItems(0).Text
                For i As Integer = 0 To 4
                    Dim genre = CListview1.ListView1.SelectedItems(0).SubItems(3 + i).Text
                    If genre <> "" Then
                        ' Each key is the document joined to a role with a dot. Document "123"
                        ' with roles "1" and "4" removes "123.1" and "123.4".
                        AppGlobals.Declaracion.RemoveByPairNoAccept(songs & "." & genre)

                    End If
                Next

                ' Errors are caught and ignored, so with no selected row nothing is removed.
                CListview1.ListView1.SelectedItems(0).Remove()
                Me.CListview1.UpdateCountLabel()
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub eliminartodo() Handles CListview1.EvtEliminarTodo
        If MessageBox.Show("¿Usted de desea eliminar toda la relación de esta declaración?", "Eliminar", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Clears the store's rows first and then the list, so the two stay empty together.
            AppGlobals.Declaracion.ClearRowsOnly()
            Me.CListview1.ListView1.Items.Clear()
            Me.CListview1.UpdateCountLabel()
        End If

    End Sub

    Public Sub ClearFields()

        ' Empties every CaptionControl inside Panel1 first, then the four header labels by name.
        For Each lCajas As Control In Me.Panel1.Controls
            If TypeOf lCajas Is CaptionControl Then
                CType(lCajas, CaptionControl).Texto = String.Empty
            End If
        Next
        Me.CEtiquetaInfoCodigo.Texto = ""
        Me.CEtiquetaInfo.Texto = ""
        Me.CEtiquetaLugar.Texto = ""
        Me.CEtiquetafecha.Texto = ""

        ' The list is made visible again here, unlike the header dialog, which hides it for code
        ' "0".
        Me.CListview1.Visible = True
        Me.CListview1.ListView1.Items.Clear()
        Me.CListview1.UpdateCountLabel()
    End Sub

    ''' <summary>
    ''' Appends one row for each person row from GetRecordsByIdF and does not clear the existing
    ''' items first. The roles come from GetRecordsByIdG rows whose codigodiax matches the person's
    ''' des value.
    ''' </summary>
    Public Sub LoadEntries()


        Dim dt As DataTable = AppGlobals.Declaracion.GetRecordsByIdG()
        Dim dtd As DataTable = AppGlobals.Declaracion.GetRecordsByIdF()


        For Each f As DataRow In dtd.Rows

            Dim ops As ListViewItem = Nothing
            With CListview1.ListView1
                ops = New ListViewItem(f("doc").ToString)
                ops.SubItems.Add(f("tdoc").ToString)
                ops.SubItems.Add(f("nom").ToString)
                Dim dr() As DataRow
                ' CType to String fails if des is DBNull.
                Dim des As String = CType(f("des"), String)
                Dim d As Integer
                d = 5
                ' Single quotes are doubled for the filter expression, so O'Neil becomes
                ' 'O''Neil'.
                dr = dt.Select("codigodiax='" & Replace(des, "'", "''") & "'")
                For u As Integer = 0 To dr.Length - 1

                    ' MEN goes through text into an Integer, so a non-numeric value throws here.
                    ' The number is then stored back as text.
                    Dim dr2 As Integer = dr(u)("MEN").ToString()
                    ops.SubItems.Add(dr2)
                    ' d counts the slots still free, starting from five. Three matching role rows
                    ' leave d at 2, so two blanks are added next.
                    d -= 1
                Next
                For v As Integer = 1 To d
                    ops.SubItems.Add("")
                Next
                ops.SubItems.Add(f("dir").ToString)
                ' As in xagregar, Tag is the index the row will take once it is added.
                ops.Tag = CListview1.ListView1.Items.Count
                ops.Selected = True
                ops.Focused = True
            End With
            CListview1.ListView1.Items.Add(ops)

        Next
        ' The count label is updated once, after all rows are in.
        Me.CListview1.UpdateCountLabel()

    End Sub


End Class
