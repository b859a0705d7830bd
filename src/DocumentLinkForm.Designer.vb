<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentLinkForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentLinkForm))
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlfisica = New System.Windows.Forms.Panel
        Me.btnOpcion2 = New System.Windows.Forms.Button
        Me.btnOpcion1 = New System.Windows.Forms.Button
        Me.CCajaTextoEmpresaVinculada = New ValidatedTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CCajaTextoDocumentoVinculada = New DocumentInputBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.COtroTipoDeTrabajo1 = New FeeHoursPanel
        Me.CEtiquetaRazonSocial = New CaptionControl
        Me.CCajaTextoDocumentoAuditada = New DocumentInputBox
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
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
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(16, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(941, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Trabajo Anterior"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 22)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Documento"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 23)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Razón Social"
        '
        'pnlfisica
        '
        Me.pnlfisica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlfisica.BackColor = System.Drawing.Color.White
        Me.pnlfisica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlfisica.Controls.Add(Me.btnOpcion2)
        Me.pnlfisica.Controls.Add(Me.btnOpcion1)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoEmpresaVinculada)
        Me.pnlfisica.Controls.Add(Me.Label2)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoDocumentoVinculada)
        Me.pnlfisica.Controls.Add(Me.Label1)
        Me.pnlfisica.Controls.Add(Me.GroupBox3)
        Me.pnlfisica.Controls.Add(Me.CEtiquetaRazonSocial)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoDocumentoAuditada)
        Me.pnlfisica.Controls.Add(Me.Label10)
        Me.pnlfisica.Controls.Add(Me.Label12)
        Me.pnlfisica.Location = New System.Drawing.Point(17, 81)
        Me.pnlfisica.Name = "pnlfisica"
        Me.pnlfisica.Size = New System.Drawing.Size(940, 344)
        Me.pnlfisica.TabIndex = 1
        '
        'btnOpcion2
        '
        Me.btnOpcion2.Image = CType(resources.GetObject("btnOpcion2.Image"), System.Drawing.Image)
        Me.btnOpcion2.Location = New System.Drawing.Point(425, 85)
        Me.btnOpcion2.Name = "btnOpcion2"
        Me.btnOpcion2.Size = New System.Drawing.Size(33, 22)
        Me.btnOpcion2.TabIndex = 145
        Me.btnOpcion2.UseVisualStyleBackColor = True
        '
        'btnOpcion1
        '
        Me.btnOpcion1.Image = CType(resources.GetObject("btnOpcion1.Image"), System.Drawing.Image)
        Me.btnOpcion1.Location = New System.Drawing.Point(425, 13)
        Me.btnOpcion1.Name = "btnOpcion1"
        Me.btnOpcion1.Size = New System.Drawing.Size(33, 22)
        Me.btnOpcion1.TabIndex = 144
        Me.btnOpcion1.UseVisualStyleBackColor = True
        '
        'CCajaTextoEmpresaVinculada
        '
        Me.CCajaTextoEmpresaVinculada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoEmpresaVinculada.Location = New System.Drawing.Point(159, 115)
        Me.CCajaTextoEmpresaVinculada.Name = "CCajaTextoEmpresaVinculada"
        Me.CCajaTextoEmpresaVinculada.Obligatorio = True
        Me.CCajaTextoEmpresaVinculada.ObligatorioMensaje = "Debe rellenar la Empresa Vinculada."
        Me.CCajaTextoEmpresaVinculada.Size = New System.Drawing.Size(746, 20)
        Me.CCajaTextoEmpresaVinculada.TabIndex = 5
        Me.CCajaTextoEmpresaVinculada.Tamaño = 255
        Me.CCajaTextoEmpresaVinculada.Texto = ""
        Me.CCajaTextoEmpresaVinculada.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 23)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "Empresa Vinculada"
        '
        'CCajaTextoDocumentoVinculada
        '
        Me.CCajaTextoDocumentoVinculada.ComboVisible = True
        Me.CCajaTextoDocumentoVinculada.Location = New System.Drawing.Point(160, 85)
        Me.CCajaTextoDocumentoVinculada.Name = "CCajaTextoDocumentoVinculada"
        Me.CCajaTextoDocumentoVinculada.Obligatorio = True
        Me.CCajaTextoDocumentoVinculada.ObligatorioMensaje = "Debe rellenar el Documento Vinculado."
        Me.CCajaTextoDocumentoVinculada.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumentoVinculada.TabIndex = 4
        Me.CCajaTextoDocumentoVinculada.Tamaño = 255
        Me.CCajaTextoDocumentoVinculada.Texto = ""
        Me.CCajaTextoDocumentoVinculada.TipoDocumentoMostrar = DocumentInputBox.DocumentType.CifAndId
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 22)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "Doc. Vinculado"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.COtroTipoDeTrabajo1)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(926, 146)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Días de Trabajo"
        '
        'COtroTipoDeTrabajo1
        '
        Me.COtroTipoDeTrabajo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.COtroTipoDeTrabajo1.Location = New System.Drawing.Point(7, 19)
        Me.COtroTipoDeTrabajo1.MensajeControlInterno = ""
        Me.COtroTipoDeTrabajo1.Name = "COtroTipoDeTrabajo1"
        Me.COtroTipoDeTrabajo1.Obligatorio = True
        Me.COtroTipoDeTrabajo1.ObligatorioMensaje = ""
        Me.COtroTipoDeTrabajo1.Size = New System.Drawing.Size(919, 115)
        Me.COtroTipoDeTrabajo1.TabIndex = 7
        '
        'CEtiquetaRazonSocial
        '
        Me.CEtiquetaRazonSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CEtiquetaRazonSocial.FuenteTexto = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaRazonSocial.Location = New System.Drawing.Point(159, 44)
        Me.CEtiquetaRazonSocial.Name = "CEtiquetaRazonSocial"
        Me.CEtiquetaRazonSocial.Size = New System.Drawing.Size(746, 21)
        Me.CEtiquetaRazonSocial.TabIndex = 3
        Me.CEtiquetaRazonSocial.TabStop = False
        Me.CEtiquetaRazonSocial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaRazonSocial.Texto = ""
        '
        'CCajaTextoDocumentoAuditada
        '
        Me.CCajaTextoDocumentoAuditada.ComboVisible = True
        Me.CCajaTextoDocumentoAuditada.Location = New System.Drawing.Point(160, 13)
        Me.CCajaTextoDocumentoAuditada.Name = "CCajaTextoDocumentoAuditada"
        Me.CCajaTextoDocumentoAuditada.Obligatorio = True
        Me.CCajaTextoDocumentoAuditada.ObligatorioMensaje = "Debe rellenar el Documento."
        Me.CCajaTextoDocumentoAuditada.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumentoAuditada.TabIndex = 2
        Me.CCajaTextoDocumentoAuditada.Tamaño = 255
        Me.CCajaTextoDocumentoAuditada.Texto = ""
        Me.CCajaTextoDocumentoAuditada.TipoDocumentoMostrar = DocumentInputBox.DocumentType.CifAndId
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(843, 440)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 9
        Me.btnCancelar.Text = "CANCELAR"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(723, 440)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 8
        Me.btnAceptar.Text = "ACEPTAR"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(31, 440)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox1.TabIndex = 52
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Resultado en Blanco"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'DocumentLinkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(969, 486)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.pnlfisica)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocumentLinkForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Indicar Trabajo Anterior"
        Me.pnlfisica.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlfisica As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents CCajaTextoDocumentoAuditada As DocumentInputBox
    Friend WithEvents CEtiquetaRazonSocial As CaptionControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents COtroTipoDeTrabajo1 As FeeHoursPanel
    Friend WithEvents CCajaTextoDocumentoVinculada As DocumentInputBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoEmpresaVinculada As ValidatedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOpcion2 As System.Windows.Forms.Button
    Friend WithEvents btnOpcion1 As System.Windows.Forms.Button
End Class
