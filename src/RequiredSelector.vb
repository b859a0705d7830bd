''' <summary>
''' A drop-down selector built around ComboBox1 that lists code and text pairs, marks itself as
''' required through its background colour and reports a message when it is required but left empty.
''' Setting Descriptora builds a two-column table (Codigo, Valor) and binds it through CargaCombo.
''' The table usually starts with a blank row whose code is -1 and is then filled from an
''' AppGlobals.Declaracion table or from fixed codes. Valor turns that blank row into "", and
''' HasNoValue and GetErrorMessage build on Valor. EvtCambiado carries Valor whenever the user
''' commits a selection.
''' </summary>
Public Class RequiredSelector
    'Mensaje Obligatorio
    Private _Obligatorio As Boolean = True
    Private _Mensaje As String = ""
    'Descriptora
    Public Enum DescriptorType
        Ninguna = 0
        TipoVia = 1
        TipoNumeracion = 2
        Provincia = 3
        InformacionRed = 4
        Opinion = 5
        TipoInformeCuentas = 6
        TipoTrabajo = 7
        VinculoContractual = 8
        VinculoContractualNA = 9
        PaisExtranjero = 10
        PaisUE = 11
        OficinasProvincia = 12
        TipoEmisoraValores = 13
    End Enum
    ''' <summary>
    ''' The argument is Valor at the moment of the event, so it is "" when the blank row is chosen.
    ''' </summary>
    Public Delegate Sub ValueChangedHandler(ByVal p0 As Object)
    Public Event EvtCambiado As ValueChangedHandler
    Private _Descriptora As DescriptorType = DescriptorType.Ninguna
    Public Property Descriptora() As DescriptorType
        Get
            Return _Descriptora
        End Get
        Set(ByVal value As DescriptorType)
            ' The field is stored before the list is built, so the getter returns the new value
            ' even if loading fails.
            _Descriptora = value
            ' Any exception while building the list skips CargaCombo entirely, so the combo stays
            ' bound to whatever list it had before.
            Try
                'Aðade el valor por defecto
                Dim _tablaAux As New DataTable
                ' Columns added by name alone hold strings, so the -1 code below is stored as
                ' "-1", which is why Valor compares against the string "-1".
                _tablaAux.Columns.Add("Codigo")
                _tablaAux.Columns.Add("Valor")
                Dim auxRow As DataRow
                ' InformacionRed gets no blank row, so its list holds exactly codes 0, 1 and 2,
                ' and Valor never maps a match there to "".
                If value <> DescriptorType.InformacionRed Then
                    auxRow = _tablaAux.NewRow
                    auxRow("Codigo") = -1
                    auxRow("Valor") = ""
                    _tablaAux.Rows.Add(auxRow)
                End If
                'Aðade los valores
                Select Case value
                    Case DescriptorType.TipoVia
                        Dim _tabla As DataTable = AppGlobals.Declaracion.TipoVia
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    ' Reads the same TipoVia table as the case above but shows each Codigo as its
                    ' own display text.
                    Case DescriptorType.TipoNumeracion
                        Dim _tabla As DataTable = AppGlobals.Declaracion.TipoVia
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Codigo")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.Provincia
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadTableCopy
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    ' Fixed codes with empty display text: three entries, 0 to 2.
                    Case DescriptorType.InformacionRed
                        Dim _newRow As DataRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 0
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                        _newRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 1
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                        _newRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 2
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                    ' Fixed codes with empty display text: four entries, 0 to 3, after the blank
                    ' -1 row.
                    Case DescriptorType.Opinion
                        Dim _newRow As DataRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 0
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                        _newRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 1
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                        _newRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 2
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                        _newRow = _tablaAux.NewRow
                        _newRow.Item("Codigo") = 3
                        _newRow.Item("Valor") = ""
                        _tablaAux.Rows.Add(_newRow)
                    Case DescriptorType.TipoEmisoraValores
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadSummary
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.TipoInformeCuentas
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadLookup
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.TipoTrabajo
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadCatalog
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.VinculoContractual
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadStatus
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.VinculoContractualNA
                        Dim _tabla As DataTable = AppGlobals.Declaracion.LoadCategories
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("Texto")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.PaisExtranjero
                        ' Country lists take their display text from the ValorNoImp column rather
                        ' than Texto.
                        Dim _tabla As DataTable = AppGlobals.Declaracion.FetchRegionalTable(QueryBuilder.CountryScope.TodosMenosEspaña).Table
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("ValorNoImp")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.PaisUE
                        Dim _tabla As DataTable = AppGlobals.Declaracion.FetchRegionalTable(QueryBuilder.CountryScope.EuropeosMenosEspaña).Table
                        For Each _DataRow As DataRow In _tabla.Rows
                            Dim _newRow As DataRow = _tablaAux.NewRow
                            _newRow.Item("Codigo") = _DataRow("Codigo")
                            _newRow.Item("Valor") = _DataRow("ValorNoImp")
                            _tablaAux.Rows.Add(_newRow)
                        Next
                    Case DescriptorType.OficinasProvincia
                        ' Only this source has its own Try. If it fails, the rows added so far (at
                        ' least the blank row) are kept and the combo is still bound.
                        Try
                            Dim _tabla As DataTable = AppGlobals.Declaracion.BuildFilterTable
                            For Each _DataRow As DataRow In _tabla.Rows
                                Dim _newRow As DataRow = _tablaAux.NewRow
                                _newRow.Item("Codigo") = _DataRow("Codigo")
                                _newRow.Item("Valor") = _DataRow("Texto")
                                _tablaAux.Rows.Add(_newRow)
                            Next
                        Catch ex As Exception

                        End Try
                End Select
                ' Passes no initial value, so CargaCombo's default of -1 is used to select the
                ' blank row.
                CargaCombo(Me.ComboBox1, _tablaAux)
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Disabling paints the combo light grey. Enabling restores the required or normal colour
    ''' through fondoBlanco.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return Me.ComboBox1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.ComboBox1.Enabled = value
            Select Case (value)
                Case True
                    fondoBlanco()
                Case Else
                    Me.ComboBox1.BackColor = Color.LightGray
            End Select
        End Set
    End Property
    Public ReadOnly Property Texto() As String
        Get
            ' Item(1) is the Valor column, i.e. the display text of the selected row. This needs a
            ' selected item to cast.
            Return CType(Me.ComboBox1.SelectedItem, System.Data.DataRowView).Item(1)
        End Get
    End Property
    Public Property Valor() As Object
        Get
            ' Both no selection and the blank row (stored as "-1") give "". Any other selection
            ' returns the bound Codigo.
            If Me.ComboBox1.SelectedValue Is Nothing OrElse Me.ComboBox1.SelectedValue.ToString = "-1" Then
                Return ""
            End If
            Return Me.ComboBox1.SelectedValue
        End Get
        Set(ByVal value As Object)
            ' Nothing is mapped to -1 so that assigning it selects the blank row.
            If value Is Nothing Then value = -1
            Me.ComboBox1.SelectedValue = value
        End Set
    End Property
    Public Function GetErrorMessage() As String
        ' The message is only produced when the control is required and Valor is empty. For
        ' example, Obligatorio = True with the -1 row selected returns ObligatorioMensaje followed
        ' by vbCr.
        If Me.Obligatorio AndAlso HasNoValue() Then
            ' The trailing vbCr means the results of several controls can be concatenated with
            ' each message on its own line.
            Return Me.ObligatorioMensaje & vbCr
        End If
        Return String.Empty
    End Function
    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value
            ' Recolours at once. Because fondoBlanco ignores Enabled, setting this on a disabled
            ' control replaces its grey.
            fondoBlanco()
        End Set
    End Property
    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal value As String)
            ' The message is stored trimmed, so surrounding spaces never reach GetErrorMessage.
            _Mensaje = value.Trim
        End Set
    End Property
    Public Function HasNoValue() As Boolean
        ' Relies on Valor returning "" for both an absent selection and the blank -1 row.
        If Me.Valor.ToString = "" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' SelectionChangeCommitted fires on user selection, not on programmatic changes to
    ''' SelectedValue, so setting Valor or Descriptora does not raise EvtCambiado.
    ''' </summary>
    Private Sub evtcmb(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
        RaiseEvent EvtCambiado(Me.Valor)
    End Sub
    Private Sub fondoBlanco()
        ' Chooses the required colour or the normal one from the palette based on Obligatorio
        ' only.
        Select Case (Me.Obligatorio)
            Case True
                Me.ComboBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
            Case Else
                Me.ComboBox1.BackColor = ColorPalette.COLOR_FONDO
        End Select
    End Sub
    ''' <summary>
    ''' Each call wraps the table in a new BindingSource. DataSource is assigned before
    ''' DisplayMember and ValueMember, and the initial value is selected last, after the bindings
    ''' exist.
    ''' </summary>
    Private Sub CargaCombo(ByRef cb As System.Windows.Forms.ComboBox, ByVal tabla As System.Data.DataTable, Optional ByVal valor As Object = -1)
        Dim combobs As New BindingSource
        combobs.DataSource = tabla
        With cb
            .DataSource = combobs
            .DisplayMember = "Valor"
            .ValueMember = "Codigo"
            .SelectedValue = valor
        End With
    End Sub
End Class
