''' <summary>
''' Adds or edits a link between an audited document and a linked document, together with the linked
''' company name and three pairs of hour values from COtroTipoDeTrabajo1. ModoEditar must be set
''' before the form loads, because Load uses it to lock the audited document and hide both picker
''' buttons. When either document box loses focus, its company name is looked up through
''' AppGlobals.Declaracion.GetFieldValue. An empty result means the document was not found: for the
''' audited document the entry is cleared, and for the linked document the company and hours must be
''' typed by hand. Accept saves through ReplaceByKeyPair when editing or InsertAmountRecord when
''' adding, and only does so when every field passes validation.
''' </summary>
Public Class DocumentLinkForm
    ''' <summary>
    ''' Read only in Load and in Accept, so changing it after the form is shown has no effect on
    ''' which controls are locked.
    ''' </summary>
    Public ModoEditar As Boolean
    Private Sub DocumentLinkForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' In edit mode the audited document is part of the existing record's key, so it can be
        ' neither changed nor required.
        Me.CCajaTextoDocumentoAuditada.Enabled = Not ModoEditar
        Me.CCajaTextoDocumentoAuditada.Obligatorio = Not ModoEditar
        Me.CCajaTextoDocumentoAuditada.TabStop = Not ModoEditar

        Select Case ModoEditar
            Case True

                Me.btnOpcion1.Visible = False
                Me.btnOpcion2.Visible = False

                ' Keeps the linked document as it was on opening, so Accept can still build the
                ' old key (audited text plus original linked text) after the user changes the
                ' linked document.
                Me.CCajaTextoDocumentoVinculada.TextBox1.Tag = Me.CCajaTextoDocumentoVinculada.Texto
                Me.CCajaTextoDocumentoVinculada.Enabled = Not Me.CheckBox1.Checked
                Me.CCajaTextoDocumentoVinculada.Obligatorio = Not Me.CheckBox1.Checked
                Me.CCajaTextoDocumentoVinculada.TabStop = Not Me.CheckBox1.Checked
                Me.CCajaTextoEmpresaVinculada.Obligatorio = Not Me.CheckBox1.Checked
                Me.CCajaTextoEmpresaVinculada.Enabled = Not Me.CheckBox1.Checked
                Me.CCajaTextoEmpresaVinculada.TabStop = Not Me.CheckBox1.Checked
            Case Else
        End Select

    End Sub

    Private Sub CCajaTextoDocumentoAuditada_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCajaTextoDocumentoAuditada.Leave

        ' An unknown document clears the box and puts focus back on it, so the user cannot leave
        ' it holding a document that was not found.
        Dim RazonSocial As String = AppGlobals.Declaracion.GetFieldValue(Me.CCajaTextoDocumentoAuditada.Texto, Me.CCajaTextoDocumentoAuditada.TipoDocumento)
        Select Case RazonSocial
            Case ""
                Me.CCajaTextoDocumentoAuditada.Texto = ""
                Me.CEtiquetaRazonSocial.Texto = ""
                Me.CCajaTextoDocumentoAuditada.Focus()
            Case Else
                Me.CEtiquetaRazonSocial.Texto = RazonSocial
        End Select

    End Sub

    Private Sub CCajaTextoDocumentoVinculada_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCajaTextoDocumentoVinculada.Leave
        ' Looks up the company only after an edit, so leaving the box unchanged keeps any company
        ' name typed by hand.
        If Me.CCajaTextoDocumentoVinculada.IsTextChanged() = True Then
            Dim RazonSocial As String = AppGlobals.Declaracion.GetFieldValue(Me.CCajaTextoDocumentoVinculada.Texto, Me.CCajaTextoDocumentoVinculada.TipoDocumento)
            Select Case RazonSocial
                ' Not found: the company and the hour section become editable and required.
                Case ""
                    Me.CCajaTextoEmpresaVinculada.Texto = ""
                    Me.CCajaTextoEmpresaVinculada.Obligatorio = True
                    Me.CCajaTextoEmpresaVinculada.Enabled = True
                    Me.COtroTipoDeTrabajo1.Enabled = True
                    Me.COtroTipoDeTrabajo1.Obligatorio = True
                ' Found: the company is filled in and locked, and the hour inputs are cleared and
                ' no longer required.
                Case Else
                    Me.CCajaTextoEmpresaVinculada.Texto = RazonSocial
                    Me.CCajaTextoEmpresaVinculada.Obligatorio = False
                    Me.CCajaTextoEmpresaVinculada.Enabled = False
                    Me.COtroTipoDeTrabajo1.Enabled = False
                    Me.COtroTipoDeTrabajo1.Obligatorio = False
                    Me.COtroTipoDeTrabajo1.ResetInputs()
            End Select
        End If

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' Each part is empty when its control is valid, so the joined text is empty only if all
        ' four controls pass.
        Dim mensaje As String = Me.CCajaTextoDocumentoAuditada.GetErrorMessage() & Me.CCajaTextoDocumentoVinculada.GetErrorMessage() & Me.CCajaTextoEmpresaVinculada.GetErrorMessage() & Me.COtroTipoDeTrabajo1.GetRequiredMessage()
        Select Case mensaje
            Case ""
                Try
                    Select Case Me.ModoEditar
                        Case True
                            ' The final argument is True when the hour section was disabled, that
                            ' is, when the company came from lookup.
                            AppGlobals.Declaracion.ReplaceByKeyPair(Me.CCajaTextoDocumentoAuditada.Texto & "" & Me.CCajaTextoDocumentoVinculada.TextBox1.Tag, Me.CCajaTextoDocumentoAuditada.Texto, Me.CCajaTextoDocumentoAuditada.TipoDocumento, Me.CCajaTextoDocumentoVinculada.Texto, Me.CCajaTextoDocumentoVinculada.TipoDocumento, Me.CCajaTextoEmpresaVinculada.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto, Not Me.COtroTipoDeTrabajo1.Enabled)
                        Case Else
                            AppGlobals.Declaracion.InsertAmountRecord(Me.CCajaTextoDocumentoAuditada.Texto, Me.CCajaTextoDocumentoAuditada.TipoDocumento, Me.CCajaTextoDocumentoVinculada.Texto, Me.CCajaTextoDocumentoVinculada.TipoDocumento, Me.CCajaTextoEmpresaVinculada.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto, Me.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto, Not Me.COtroTipoDeTrabajo1.Enabled)
                    End Select

                    ' Stores that same lookup flag in the checkbox, which Load reads when the form
                    ' is opened again in edit mode.
                    Me.CheckBox1.Checked = Not Me.COtroTipoDeTrabajo1.Enabled
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Me.CCajaTextoDocumentoAuditada.Focus()
                End Try
            Case Else
                System.Windows.Forms.MessageBox.Show(mensaje, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Me.CCajaTextoDocumentoAuditada.Focus()
        End Select

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Cancel saves nothing.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOpcion1_Click(sender As Object, e As EventArgs) Handles btnOpcion1.Click

        Dim buscador = New ItemPickerForm("rhdocumento")
        With buscador
            .columnas = {0, "Documento", 150, "Razon Social", 460, ""}
            .datos = AppGlobals.Declaracion.BuildSummaryTable()
            .ShowDialog()


            Select Case .DialogResult

                Case Windows.Forms.DialogResult.Yes
                    Me.CCajaTextoDocumentoAuditada.Focus()

                    Me.CCajaTextoDocumentoAuditada.SetDocument(.Tipo, .Codigo)
                    Me.CEtiquetaRazonSocial.Refresh()
                    Me.CCajaTextoDocumentoVinculada.Focus()
            End Select
        End With

    End Sub

    Private Sub btnOpcion2_Click(sender As Object, e As EventArgs) Handles btnOpcion2.Click
        Dim buscador = New ItemPickerForm("rhempresa")
        With buscador
            .columnas = {0, "Documento", 150, "Razon Social", 460, ""}
            .datos = AppGlobals.Declaracion.BuildSummaryTable()
            .ShowDialog()


            Select Case .DialogResult

                Case Windows.Forms.DialogResult.Yes
                    ' The lookup for the linked document then runs on Leave, but only if
                    ' SetDocument counts as a text change for IsTextChanged.
                    Me.CCajaTextoDocumentoVinculada.Focus()

                    Me.CCajaTextoDocumentoVinculada.SetDocument(.Tipo, .Codigo)
                    Me.CEtiquetaRazonSocial.Refresh()
                    Me.CCajaTextoDocumentoAuditada.Focus()

            End Select
        End With
    End Sub
End Class
