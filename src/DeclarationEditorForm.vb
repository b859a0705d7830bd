''' <summary>
''' A dialog that adds or edits one measure record in AppGlobals.Declaracion. The record is keyed by
''' the document in CCajaTextoDocumento1 and holds three number pairs from COtroTipoDeTrabajo1, a
''' Double and an Integer each. The caller sets ModoEditar before showing the form, and Load uses it
''' to lock the document box and hide the picker button when editing. Leaving the document box looks
''' the document up and shows the result in CEtiquetaRazonSocial. Accept validates the input, then
''' replaces or inserts the record and returns DialogResult.Yes; Cancel returns DialogResult.Cancel.
''' </summary>
Public Class DeclarationEditorForm


    ''' <summary>
    ''' Read once in Load, so it must be set before the form is shown; changing it later will not
    ''' relock the document box.
    ''' </summary>
    Public ModoEditar As Boolean

    Private Sub DeclarationEditorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CCajaTextoDocumento1.Enabled = Not ModoEditar

        CCajaTextoDocumento1.Obligatorio = Not ModoEditar

        CCajaTextoDocumento1.TabStop = Not ModoEditar


        ' Only the True case acts; in insert mode the picker button stays visible and focus is
        ' left as is.
        Select Case ModoEditar
            Case True
                btnOpcion1.Visible = False
                COtroTipoDeTrabajo1.Focus()

        End Select
    End Sub

    Private Sub CCajaTextoDocumento1_Salir(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCajaTextoDocumento1.Leave
        Dim Documento As String
        Documento = AppGlobals.Declaracion.GetFieldValue(CCajaTextoDocumento1.Texto, CCajaTextoDocumento1.TipoDocumento)
        ' An empty lookup result is treated as not found.
        If Not Documento = "" Then
            CEtiquetaRazonSocial.Texto = Documento
        Else
            ' When the document is not found, the entry and the label are cleared and focus goes
            ' back to the box.
            CCajaTextoDocumento1.Texto = ""
            CEtiquetaRazonSocial.Texto = ""
            CCajaTextoDocumento1.Focus()
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim Cadena As String
        ' Both messages are joined, so an empty string means both controls passed their checks.
        Cadena = CCajaTextoDocumento1.GetErrorMessage() & COtroTipoDeTrabajo1.GetRequiredMessage()

        If Cadena = "" Then
            Try
                If ModoEditar = True Then
                    ' The document text is passed twice, as both the name to find and the value to
                    ' store. CDbl or CInt throw on text that is not numeric, and the Catch below
                    ' reports it.
                    AppGlobals.Declaracion.ReplaceByName(CCajaTextoDocumento1.Texto, CCajaTextoDocumento1.Texto, CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto), _
                                  CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto), _
                                  CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto), _
                                  CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto), _
                                  CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto), _
                                  CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto))
                Else
                    AppGlobals.Declaracion.InsertMeasureRecord(CCajaTextoDocumento1.Texto, CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto), _
                                CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto), _
                                CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto), _
                                CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto), _
                                CDbl(COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto), _
                                CInt(COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto))

                End If

                ' Setting DialogResult on a modal form ends ShowDialog, so the form closes only
                ' when the save succeeds.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Catch ex As Exception
                ' Any failure, whether a conversion or a store call, is shown and the form stays
                ' open for correction.
                MessageBox.Show(ex.Message, "Control de errores.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CCajaTextoDocumento1.Focus()
            End Try
        Else
            MessageBox.Show(Cadena, "Control de errores.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CCajaTextoDocumento1.Focus()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOpcion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpcion1.Click
        Dim buscador As New ItemPickerForm("")
        With buscador
            .columnas = New Object() {0, "", 150, "", 460, "Buscar..."}
            .datos = AppGlobals.Declaracion.BuildSummaryTable()
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.Yes
                    ' Focusing the document box first means the later move to COtroTipoDeTrabajo1
                    ' raises its Leave event. That runs the lookup and fills the label for the
                    ' picked document.
                    CCajaTextoDocumento1.Focus()
                    CCajaTextoDocumento1.SetDocument(CInt(.Tipo), .Codigo)
                    CEtiquetaRazonSocial.Refresh()
                    COtroTipoDeTrabajo1.Focus()
            End Select
        End With
    End Sub

End Class
