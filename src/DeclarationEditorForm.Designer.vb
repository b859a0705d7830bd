<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeclarationEditorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeclarationEditorForm))
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlfisica = New System.Windows.Forms.Panel
        Me.btnOpcion1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.COtroTipoDeTrabajo1 = New FeeHoursPanel
        Me.CEtiquetaRazonSocial = New CaptionControl
        Me.CCajaTextoDocumento1 = New DocumentInputBox
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.pnlfisica.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(16, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = StringDecoder.DecodeString("")
        Me.lblTitulo.Size = New System.Drawing.Size(946, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 16)
        Me.Label10.Name = StringDecoder.DecodeString("")
        Me.Label10.Size = New System.Drawing.Size(125, 22)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = StringDecoder.DecodeString("")
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 54)
        Me.Label12.Name = StringDecoder.DecodeString("")
        Me.Label12.Size = New System.Drawing.Size(151, 23)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = StringDecoder.DecodeString("")
        '
        'pnlfisica
        '
        Me.pnlfisica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlfisica.BackColor = System.Drawing.Color.White
        Me.pnlfisica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlfisica.Controls.Add(Me.btnOpcion1)
        Me.pnlfisica.Controls.Add(Me.GroupBox3)
        Me.pnlfisica.Controls.Add(Me.CEtiquetaRazonSocial)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoDocumento1)
        Me.pnlfisica.Controls.Add(Me.Label10)
        Me.pnlfisica.Controls.Add(Me.Label12)
        Me.pnlfisica.Location = New System.Drawing.Point(17, 87)
        Me.pnlfisica.Name = StringDecoder.DecodeString("")
        Me.pnlfisica.Size = New System.Drawing.Size(942, 280)
        Me.pnlfisica.TabIndex = 1
        '
        'btnOpcion1
        '
        Me.btnOpcion1.Image = CType(resources.GetObject(StringDecoder.DecodeString("")), System.Drawing.Image)
        Me.btnOpcion1.Location = New System.Drawing.Point(422, 13)
        Me.btnOpcion1.Name = StringDecoder.DecodeString("")
        Me.btnOpcion1.Size = New System.Drawing.Size(33, 22)
        Me.btnOpcion1.TabIndex = 144
        Me.btnOpcion1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.COtroTipoDeTrabajo1)
        Me.GroupBox3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 110)
        Me.GroupBox3.Name = StringDecoder.DecodeString("")
        Me.GroupBox3.Size = New System.Drawing.Size(923, 146)
        Me.GroupBox3.TabIndex = 139
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = StringDecoder.DecodeString("")
        '
        'COtroTipoDeTrabajo1
        '
        Me.COtroTipoDeTrabajo1.Location = New System.Drawing.Point(6, 19)
        Me.COtroTipoDeTrabajo1.MensajeControlInterno = StringDecoder.DecodeString("")
        Me.COtroTipoDeTrabajo1.Name = StringDecoder.DecodeString("")
        Me.COtroTipoDeTrabajo1.Obligatorio = True
        Me.COtroTipoDeTrabajo1.ObligatorioMensaje = StringDecoder.DecodeString("")
        Me.COtroTipoDeTrabajo1.Size = New System.Drawing.Size(914, 115)
        Me.COtroTipoDeTrabajo1.TabIndex = 6
        '
        'CEtiquetaRazonSocial
        '
        Me.CEtiquetaRazonSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CEtiquetaRazonSocial.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaRazonSocial.Location = New System.Drawing.Point(160, 54)
        Me.CEtiquetaRazonSocial.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaRazonSocial.Size = New System.Drawing.Size(754, 21)
        Me.CEtiquetaRazonSocial.TabIndex = 5
        Me.CEtiquetaRazonSocial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaRazonSocial.Texto = StringDecoder.DecodeString("")
        '
        'CCajaTextoDocumento1
        '
        Me.CCajaTextoDocumento1.ComboVisible = True
        Me.CCajaTextoDocumento1.Location = New System.Drawing.Point(160, 13)
        Me.CCajaTextoDocumento1.Name = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.Obligatorio = True
        Me.CCajaTextoDocumento1.ObligatorioMensaje = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumento1.TabIndex = 3
        Me.CCajaTextoDocumento1.Tamaño = 255
        Me.CCajaTextoDocumento1.Texto = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.TipoDocumentoMostrar = DocumentInputBox.DocumentType.CifAndId
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(841, 391)
        Me.btnCancelar.Name = StringDecoder.DecodeString("")
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 8
        Me.btnCancelar.Text = StringDecoder.DecodeString("")
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(721, 391)
        Me.btnAceptar.Name = StringDecoder.DecodeString("")
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 7
        Me.btnAceptar.Text = StringDecoder.DecodeString("")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'DeclarationEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(967, 443)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.pnlfisica)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringDecoder.DecodeString("")
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringDecoder.DecodeString("")
        Me.pnlfisica.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlfisica As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents CCajaTextoDocumento1 As DocumentInputBox
    Friend WithEvents CEtiquetaRazonSocial As CaptionControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents COtroTipoDeTrabajo1 As FeeHoursPanel
    Friend WithEvents btnOpcion1 As System.Windows.Forms.Button
End Class
