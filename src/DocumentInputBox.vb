''' <summary>
''' Pairs a combo box of document kinds with a textbox for the document number, and checks the
''' number against the selected kind when the textbox is validated. Setting TipoDocumentoMostrar
''' rebuilds the combo's rows through my_Formato. TipoDocumento and the Validating handler later
''' read the selected row's numeric code back, so that property must be set before a value is chosen
''' or checked. The background colour follows focus and the Obligatorio flag. GetErrorMessage
''' reports an empty required field, and IsTextChanged compares the text with the copy kept in the
''' textbox's Tag when it last got focus.
''' </summary>
Public Class DocumentInputBox
#Region "Propiedades controles"
    ''' <summary>
    ''' Selects the combo row whose value equals the given code and puts the trimmed number in the
    ''' textbox. The code should be one that my_Formato loaded for the current TipoDocumentoMostrar,
    ''' since the combo holds only those rows.
    ''' </summary>
    Public Sub SetDocument(ByVal TipoDocumento As Integer, ByVal Numero As String)

        Me.ComboBox1.SelectedValue = TipoDocumento
        Me.Texto = Numero

    End Sub

    Public Property ComboVisible() As Boolean
        Get
           Return ComboBox1.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.ComboBox1.Visible = Value
            ' When the combo is shown, the textbox starts at x = 74, to its right. When the combo
            ' is hidden, the textbox moves to x = 3 and takes the freed space.
            If Value Then
                Me.TextBox1.Location = New Point(74, 0)
            Else
                Me.TextBox1.Location = New Point(3, 0)
            End If
        End Set
    End Property

    Dim _TipoDocumentomostrar As DocumentType

    Public Property TipoDocumentoMostrar() As DocumentType
        Get
            Return _TipoDocumentomostrar
        End Get
        Set(ByVal value As DocumentType)
            _TipoDocumentomostrar = value
            ' Changing the set of kinds rebuilds the combo's list at once, which replaces any
            ' earlier selection.
            my_Formato(value)
        End Set
    End Property

    ''' <summary>
    ''' defnir tamaño de caracteresk
    ''' </summary>
    Public Property Tamaño() As Integer
        Get
            Return Me.TextBox1.MaxLength
        End Get
        Set(ByVal value As Integer)
            Me.TextBox1.MaxLength = value
        End Set
    End Property
    ''' <summary>
    ''' Fields start as required. Each later change of Obligatorio recolours the textbox straight
    ''' away through my_ListarPropiedades.
    ''' </summary>
    Dim _Obligatorio As Boolean = True
    Public Property Obligatorio() As Boolean
        Get
            Return _Obligatorio
        End Get
        Set(ByVal value As Boolean)
            _Obligatorio = value
            Me.my_ListarPropiedades()
        End Set
    End Property
    Dim _Mensaje As String = ""
    Public Property ObligatorioMensaje() As String
        Get
            Return _Mensaje
        End Get
        Set(ByVal value As String)
            ' The message is stored trimmed. GetErrorMessage adds its own trailing carriage
            ' return.
            _Mensaje = value.Trim
        End Set
    End Property

    Public Property Texto() As String
        Get
            ' Reads and writes are both trimmed, so text made only of spaces counts as empty for
            ' validation and for GetErrorMessage.
            Return Me.TextBox1.Text.Trim
        End Get
        Set(ByVal value As String)
            Me.TextBox1.Text = value.Trim
        End Set
    End Property
#End Region

#Region "Eventos"

    Private Sub TextBox1_Limpiar(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TextBox1.Text = ""
    End Sub

    Public Delegate Sub DocumentTextChangedHandler()

    ''' <summary>
    ''' Parameterless event raised on every change of the inner textbox's text. This includes
    ''' changes made through Texto and the clearing of an invalid number.
    ''' </summary>
    Public Event TextChanged As DocumentTextChangedHandler

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TextChanged()
    End Sub


    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO_FOCUS
        ' Snapshot of the trimmed text taken on focus, which IsTextChanged compares against.
        Me.TextBox1.Tag = Me.Texto
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Me.my_ListarPropiedades()
    End Sub
#End Region

#Region "Metodos"
    Private Sub combo3_documentos_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating
        ' Empty text is not checked here. Only GetErrorMessage deals with a required field that is
        ' empty.
        If (Not Me.Texto = String.Empty) Then
            ' The selected item is a DataRowView over the table built in my_Formato. Column 0
            ' holds the numeric kind code passed to the rule check, and column 1 holds the label
            ' used in the error message.
            Dim tipo As Integer = CInt(CType(Me.ComboBox1.SelectedItem, DataRowView)(0).ToString())
            Dim nombre As String = CType(Me.ComboBox1.SelectedItem, DataRowView)(1).ToString()
            Dim blnResult As Boolean = CodeValidator.CheckByRule(tipo, Me.Texto)
            ' On failure the text is cleared and the caret reset before focus returns, so an
            ' invalid number does not stay in the field. The Validating event itself is not
            ' cancelled.
            If Not blnResult Then
                Dim strMensaje As String = nombre + " no válido."
                MessageBox.Show(strMensaje, "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.TextBox1.Text = String.Empty
                Me.TextBox1.SelectionStart = 0
                Me.TextBox1.Focus()

            End If

        End If
    End Sub

    Public Function GetErrorMessage() As String
        ' Returns the message with a trailing carriage return only when the field is required and
        ' its trimmed text is empty, otherwise an empty string. Results from several controls can
        ' therefore be joined into one list.
        If Me.Obligatorio AndAlso Me.Texto = "" Then
            Return Me.ObligatorioMensaje & vbCr
        Else
            Return String.Empty
        End If
    End Function

    Public ReadOnly Property TipoDocumento() As Integer
        Get
            ' Converts the combo's selected value to the kind code, so it relies on a row being
            ' selected.
            Return CInt(ComboBox1.SelectedValue)
        End Get
    End Property
    ''' <summary>
    ''' Devuelve si se ha modificado el texto en un control
    ''' </summary>
    Public Function IsTextChanged() As Boolean
        ' True when the trimmed text differs from the value stored in Tag on the last GotFocus.
        ' For example, entering and leaving the field without editing it gives False.
        Return Me.TextBox1.Tag <> Me.Texto

    End Function
    Private Sub my_ListarPropiedades()
        ' Sets the resting colour: the required background for required fields, the normal one for
        ' the rest. GotFocus overrides it until focus is lost.
        If Obligatorio Then
            Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO_OBLIGATORIO
        Else
            Me.TextBox1.BackColor = ColorPalette.COLOR_FONDO
        End If
    End Sub

    Private Sub my_Formato(ByVal Tipo As DocumentType)
        ' Builds a two-column table, code then label, holding only the rows allowed for Tipo.
        ' Codes are fixed at 0 to 3, so a row keeps the same code in every subset: Id yields only
        ' code 3, and NifAndNie yields codes 1 and 2.
        Dim dt As New DataTable()
        dt.Columns.Add("Hŧɸ")
        dt.Columns.Add("")
        ' Every case passes the code of the first row it added as the last argument of
        ' BindComboBox. A Tipo outside the six members matches no case, so the combo keeps its
        ' previous binding.
        Select Case Tipo
            Case DocumentType.Todos
                Dim fila0 As DataRow = dt.NewRow()
                fila0("Hŧɸ") = 0
                fila0("") = "@ŋɇ"
                dt.Rows.Add(fila0)
                Dim fila1 As DataRow = dt.NewRow()
                fila1("Hŧɸ") = 1
                fila1("") = "Mŋɇ"
                dt.Rows.Add(fila1)
                Dim fila2 As DataRow = dt.NewRow()
                fila2("Hŧɸ") = 2
                fila2("") = "MŋɄ"
                dt.Rows.Add(fila2)
                Dim fila3 As DataRow = dt.NewRow()
                fila3("Hŧɸ") = 3
                fila3("") = "KŅ"
                dt.Rows.Add(fila3)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 0)
            Case DocumentType.CifAndId
                Dim fila0 As DataRow = dt.NewRow()
                fila0("Hŧɸ") = 0
                fila0("") = "@ŋɇ"
                dt.Rows.Add(fila0)
                Dim fila3 As DataRow = dt.NewRow()
                fila3("Hŧɸ") = 3
                fila3("") = "KŅ"
                dt.Rows.Add(fila3)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 0)
            Case DocumentType.NifNieAndId
                Dim fila1 As DataRow = dt.NewRow()
                fila1("Hŧɸ") = 1
                fila1("") = "Mŋɇ"
                dt.Rows.Add(fila1)
                Dim fila2 As DataRow = dt.NewRow()
                fila2("Hŧɸ") = 2
                fila2("") = "MŋɄ"
                dt.Rows.Add(fila2)
                Dim fila3 As DataRow = dt.NewRow()
                fila3("Hŧɸ") = 3
                fila3("") = "KŅ"
                dt.Rows.Add(fila3)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 1)
            Case DocumentType.NifAndNie
                Dim fila1 As DataRow = dt.NewRow()
                fila1("Hŧɸ") = 1
                fila1("") = "Mŋɇ"
                dt.Rows.Add(fila1)
                Dim fila2 As DataRow = dt.NewRow()
                fila2("Hŧɸ") = 2
                fila2("") = "MŋɄ"
                dt.Rows.Add(fila2)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 1)
            Case DocumentType.Id
                Dim fila3 As DataRow = dt.NewRow()
                fila3("Hŧɸ") = 3
                fila3("") = "KŅ"
                dt.Rows.Add(fila3)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 3)
            Case DocumentType.Cif
                Dim fila0 As DataRow = dt.NewRow()
                fila0("Hŧɸ") = 0
                fila0("") = "@ŋɇ"
                dt.Rows.Add(fila0)
                SystemHelper.BindComboBox(Me.ComboBox1, dt, 0)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Chooses which subset of the four combo rows my_Formato loads. These values are not the codes
    ''' stored in the rows; for example, Id = 4 loads only code 3.
    ''' </summary>
    Public Enum DocumentType
        Todos = 0
        CifAndId = 1
        NifNieAndId = 2
        NifAndNie = 3
        Id = 4
        Cif = 5
    End Enum

End Class
