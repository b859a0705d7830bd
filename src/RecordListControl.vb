''' <summary>
''' A user control that wraps ListView1 with link labels and a context menu, and turns user actions
''' into four parameterless events for the host: insert, edit, delete and delete all. Edit and
''' delete are raised only while items are selected, and delete all only while the list has items.
''' Double-click and the menu's delete entry go through the same checks. The host defines columns
''' through LoadColumns, or through Col_Anchos plus SetColumnHeaders. The width array left in
''' ColumnasAncho also decides which columns the user may resize, and UpdateCountLabel refreshes the
''' record count label on request.
''' </summary>
Public Class RecordListControl

    Public Delegate Sub InsertRequestedHandler()
    Public Event EvtInsertar As InsertRequestedHandler

    Public Delegate Sub EditRequestedHandler()
    Public Event EvtEditar As EditRequestedHandler

    Public Delegate Sub DeleteRequestedHandler()
    Public Event EvtEliminar As DeleteRequestedHandler

    Public Delegate Sub DeleteAllRequestedHandler()
    Public Event EvtEliminarTodo As DeleteAllRequestedHandler

    ''' <summary>
    ''' Set by the right-click handler to the item under the pointer and only read there.
    ''' </summary>
    Dim lvItem As ListViewItem
    ''' <summary>
    ''' Per-column widths indexed like ListView1.Columns; Nothing means no widths are applied and
    ''' every column stays resizable.
    ''' </summary>
    Dim ColumnasAncho() As Integer = Nothing

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shadows the inherited member; the getter always returns the fixed text and the setter
    ''' discards the value.
    ''' </summary>
    Shadows Property Titulo() As String
        Get
            Return "List View"
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the insert link; while it is hidden, the user cannot raise EvtInsertar
    ''' through it.
    ''' </summary>
    Property Link_Insertar() As Boolean
        Get
            Return lnkInsertar.Visible
        End Get
        Set(ByVal value As Boolean)
            lnkInsertar.Visible = value
        End Set
    End Property

    Property Link_Editar() As Boolean
        Get
            Return lnkEditar.Visible
        End Get
        Set(ByVal value As Boolean)
            lnkEditar.Visible = value
        End Set
    End Property

    Property Link_Eliminar() As Boolean
        Get
            Return lnkEliminar.Visible
        End Get
        Set(ByVal value As Boolean)
            lnkEliminar.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Same visibility toggle for the delete-all link and its EvtEliminarTodo.
    ''' </summary>
    Property Link_EliminarTodod() As Boolean
        Get
            Return lnkEliminarTodo.Visible
        End Get
        Set(ByVal value As Boolean)
            lnkEliminarTodo.Visible = value
        End Set
    End Property

    Private Sub RecordListControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        ' A column whose stored width is 0 is locked: the drag is cancelled and the current width
        ' kept, so a column loaded with width 0 stays hidden. Any nonzero entry allows normal
        ' resizing.
        If ColumnasAncho IsNot Nothing Then
            If Not ColumnasAncho(e.ColumnIndex) = 0 Then
                Return
            End If
            e.Cancel = True
            e.NewWidth = Me.ListView1.Columns(e.ColumnIndex).Width
        End If

    End Sub

    Private Sub ListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                ' The menu appears only when the pointer is over an item and a selection exists,
                ' so menu actions have a selected item to act on.
                lvItem = Me.ListView1.GetItemAt(e.X, e.Y)
                If lvItem IsNot Nothing Then
                    If Me.ListView1.SelectedIndices.Count > 0 Then
                        ContextMenu1.Show(ListView1, New Drawing.Point(e.X, e.Y))
                    End If
                End If
        End Select
    End Sub

    'Eventos para esconder el Menú contextual
    Private Sub ContextMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Each of these handlers closes ContextMenu1 whenever it runs; none has a Handles clause
        ' in this class.
        ContextMenu1.Hide()
    End Sub
    Private Sub ContextMenu_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)
        ContextMenu1.Hide()
    End Sub
    Private Sub ContextMenu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ContextMenu1.Hide()
    End Sub
    Private Sub ContextMenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ContextMenu1.Hide()
    End Sub

    Private Sub ContextMenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ContextMenu1.Hide()
    End Sub
    Private Sub ContextMenu_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ContextMenu1.Hide()
    End Sub
    Private Sub ContextMenu_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ContextMenu1.Hide()
    End Sub

    Private Sub EditarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarToolStripMenuItem.Click
        ' Raises EvtEditar without a selection check, relying on the menu being shown only with a
        ' selection (see ListView1_MouseUp).
        RaiseEvent EvtEditar()
    End Sub

    ''' <summary>
    ''' Stores the caller's array reference, not a copy; assign it before SetColumnHeaders, with at
    ''' least one entry per column.
    ''' </summary>
    Property Col_Anchos() As Integer()
        Set(ByVal value As Integer())
            ColumnasAncho = value
        End Set
        Get
            Return ColumnasAncho
        End Get
    End Property

    Sub SetColumnHeaders(ByVal Titulos() As String)
        ' Appends after any existing columns; AutoResize with None leaves each new column at its
        ' default width until the width pass below.
        For Each columna As String In Titulos
            Dim ch As New ColumnHeader()
            ch.Text = columna
            ch.AutoResize(ColumnHeaderAutoResizeStyle.None)
            ListView1.Columns.Add(ch)
        Next

        If ColumnasAncho IsNot Nothing Then
            ' Widths are applied to every column in ListView1 by index, including columns added
            ' earlier, so the array must cover them all.
            For Each ch As ColumnHeader In ListView1.Columns
                ch.Width = Me.ColumnasAncho(ch.Index)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Expects width/title pairs with each width before its title, e.g. LoadColumns(120, "Name", 0,
    ''' "Id"): 120 goes to ColumnasAncho(0) and "Name" to Titulos(0), cont becomes 1, then 0 goes to
    ''' ColumnasAncho(1) and "Id" to Titulos(1).
    ''' </summary>
    Sub LoadColumns(ByVal ParamArray Parametros As Object())
        Dim tmp As Object
        Dim Titulos() As String
        ' One slot per pair: four arguments give upper bound 1, so two columns. This also replaces
        ' any array set through Col_Anchos.
        ReDim Titulos((Parametros.Length / 2) - 1)
        ReDim ColumnasAncho((Parametros.Length / 2) - 1)
        Dim cont As Integer
        cont = 0
        For Each tmp In Parametros
            ' Only boxed Int32 values count as widths; anything else, including other numeric
            ' types, is taken as a title and advances the column index.
            If tmp.GetType().ToString() = "System.Int32" Then
                ColumnasAncho(cont) = Convert.ToInt32(tmp)
            Else
                Titulos(cont) = tmp.ToString
                cont += 1
            End If
        Next
        SetColumnHeaders(Titulos)
    End Sub

    ''' <summary>
    ''' Empties and removes the first group whose Name equals Clave and returns True; returns False
    ''' when none matches. Returning right after the removal keeps the For Each from continuing over
    ''' the changed collection.
    ''' </summary>
    Function RemoveGroup(ByVal Clave As String) As Boolean
        Dim grupo As ListViewGroup
        For Each grupo In ListView1.Groups
            If grupo.Name = Clave Then
                grupo.Items.Clear()
                ListView1.Groups.Remove(grupo)
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInsertar.LinkClicked
        RaiseEvent EvtInsertar()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditar.LinkClicked
        ' Handlers receive EvtEditar, and below EvtEliminar, only when at least one item is
        ' selected.
        If ListView1.SelectedItems.Count > 0 Then
            RaiseEvent EvtEditar()
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEliminar.LinkClicked
        If ListView1.SelectedItems.Count > 0 Then
            RaiseEvent EvtEliminar()
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEliminarTodo.LinkClicked
        ' Delete all fires only when the list holds at least one item.
        If ListView1.Items.Count > 0 Then
            RaiseEvent EvtEliminarTodo()
        End If
    End Sub

    Private Sub EditarSeleccionado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Double-click reuses the edit link handler so the same selection check applies; that
        ' handler ignores its arguments, so Nothing is passed.
        LinkLabel3_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        ' Routes the menu's delete through the delete link handler and its selection check.
        LinkLabel4_LinkClicked(Nothing, Nothing)
    End Sub

    Sub UpdateCountLabel()
        ' The count is zero-padded to at least two digits and followed by four spaces: 7 items
        ' give "Registros: 07    " and 120 give "Registros: 120    ".
        lblRegistros.Text = "Registros: " & Format(ListView1.Items.Count, "00") & Space(4)
    End Sub

End Class
