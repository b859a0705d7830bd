''' <summary>
''' Dialog that validates three input controls, then either updates an existing declaration row or
''' adds a new one through AppGlobals.Declaracion, depending on ModoEditar. A successful save closes
''' with DialogResult.Yes; failures keep the dialog open.
''' </summary>
Public Class DeclarationEditForm

#Region "Constructor"

    Public Sub New()
        '
        ' Requerido por el Diseñador de Windows Forms
        '
        Call Me.InitializeComponent()
    End Sub

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' False means add; when true, CEtiquetaID must already hold an integer ID, or CInt throws and
    ''' the catch shows its message.
    ''' </summary>
    Public ModoEditar As Boolean = False

#End Region

#Region "Eventos"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' Each control's error text is concatenated, so an empty result means all three passed.
        Dim ComprobarMensaje As String = Me.CComboDescriptora1.GetErrorMessage() + Me.CCajaTextoAutoridad.GetErrorMessage() + Me.CCajaTextoNumero.GetErrorMessage()
        If ComprobarMensaje = "" Then
            Try
                If ModoEditar = True Then
                    AppGlobals.Declaracion.UpdateRowNames(CInt(Me.CEtiquetaID.Texto), CStr(Me.CComboDescriptora1.Valor), Me.CCajaTextoAutoridad.Texto, Me.CCajaTextoNumero.Texto)
                Else
                    ' The new record's key is written back to the ID label, where it stays
                    ' readable after the form closes.
                    Me.CEtiquetaID.Texto = CStr(AppGlobals.Declaracion.AddLongKeyRecord(CStr(Me.CComboDescriptora1.Valor), Me.CCajaTextoAutoridad.Texto, Me.CCajaTextoNumero.Texto))
                End If
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The form stays open for correction.
                Me.CComboDescriptora1.Focus()
            End Try
        Else
            System.Windows.Forms.MessageBox.Show(ComprobarMensaje, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.CComboDescriptora1.Focus()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
