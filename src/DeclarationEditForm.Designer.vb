<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeclarationEditForm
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
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.lblNumeroInscripcion = New System.Windows.Forms.Label()
        Me.lblAutoridad = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CComboDescriptora1 = New RequiredSelector()
        Me.CCajaTextoNumero = New ValidatedTextBox()
        Me.CCajaTextoAutoridad = New ValidatedTextBox()
        Me.CEtiquetaID = New CaptionControl()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(610, 329)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 10
        Me.btnCancelar.Text = "Ca&ncelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(490, 329)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 9
        Me.btnAceptar.Text = "&Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(9, 21)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(715, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Editar Certificación"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPais
        '
        Me.lblPais.AutoSize = True
        Me.lblPais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPais.ForeColor = System.Drawing.Color.DimGray
        Me.lblPais.Location = New System.Drawing.Point(29, 33)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(37, 13)
        Me.lblPais.TabIndex = 2
        Me.lblPais.Text = "País:"
        '
        'lblNumeroInscripcion
        '
        Me.lblNumeroInscripcion.AutoSize = True
        Me.lblNumeroInscripcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroInscripcion.ForeColor = System.Drawing.Color.DimGray
        Me.lblNumeroInscripcion.Location = New System.Drawing.Point(29, 111)
        Me.lblNumeroInscripcion.Name = "lblNumeroInscripcion"
        Me.lblNumeroInscripcion.Size = New System.Drawing.Size(137, 13)
        Me.lblNumeroInscripcion.TabIndex = 6
        Me.lblNumeroInscripcion.Text = "Nº Inscripción certificación:"
        '
        'lblAutoridad
        '
        Me.lblAutoridad.AutoSize = True
        Me.lblAutoridad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoridad.ForeColor = System.Drawing.Color.DimGray
        Me.lblAutoridad.Location = New System.Drawing.Point(29, 71)
        Me.lblAutoridad.Name = "lblAutoridad"
        Me.lblAutoridad.Size = New System.Drawing.Size(135, 13)
        Me.lblAutoridad.TabIndex = 4
        Me.lblAutoridad.Text = "Autoridad certificadora:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(187, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Indique el nº de inscripcion de la certi"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CComboDescriptora1)
        Me.Panel1.Controls.Add(Me.CCajaTextoNumero)
        Me.Panel1.Controls.Add(Me.CCajaTextoAutoridad)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblAutoridad)
        Me.Panel1.Controls.Add(Me.lblNumeroInscripcion)
        Me.Panel1.Controls.Add(Me.lblPais)
        Me.Panel1.Location = New System.Drawing.Point(13, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 217)
        Me.Panel1.TabIndex = 1
        '
        'CComboDescriptora1
        '
        Me.CComboDescriptora1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CComboDescriptora1.Descriptora = RequiredSelector.DescriptorType.PaisExtranjero
        Me.CComboDescriptora1.Location = New System.Drawing.Point(190, 31)
        Me.CComboDescriptora1.Name = "CComboDescriptora1"
        Me.CComboDescriptora1.Obligatorio = True
        Me.CComboDescriptora1.ObligatorioMensaje = ""
        Me.CComboDescriptora1.Size = New System.Drawing.Size(504, 27)
        Me.CComboDescriptora1.TabIndex = 3
        Me.CComboDescriptora1.Valor = Nothing
        '
        'CCajaTextoNumero
        '
        Me.CCajaTextoNumero.Location = New System.Drawing.Point(190, 103)
        Me.CCajaTextoNumero.Name = "CCajaTextoNumero"
        Me.CCajaTextoNumero.Obligatorio = True
        Me.CCajaTextoNumero.ObligatorioMensaje = ""
        Me.CCajaTextoNumero.Size = New System.Drawing.Size(258, 25)
        Me.CCajaTextoNumero.TabIndex = 7
        Me.CCajaTextoNumero.Tamaño = 20
        Me.CCajaTextoNumero.Texto = ""
        Me.CCajaTextoNumero.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoAutoridad
        '
        Me.CCajaTextoAutoridad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoAutoridad.Location = New System.Drawing.Point(190, 68)
        Me.CCajaTextoAutoridad.Name = "CCajaTextoAutoridad"
        Me.CCajaTextoAutoridad.Obligatorio = True
        Me.CCajaTextoAutoridad.ObligatorioMensaje = ""
        Me.CCajaTextoAutoridad.Size = New System.Drawing.Size(494, 25)
        Me.CCajaTextoAutoridad.TabIndex = 5
        Me.CCajaTextoAutoridad.Tamaño = 255
        Me.CCajaTextoAutoridad.Texto = ""
        Me.CCajaTextoAutoridad.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CEtiquetaID
        '
        Me.CEtiquetaID.FuenteTexto = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaID.Location = New System.Drawing.Point(13, 329)
        Me.CEtiquetaID.Name = "CEtiquetaID"
        Me.CEtiquetaID.Size = New System.Drawing.Size(139, 22)
        Me.CEtiquetaID.TabIndex = 9
        Me.CEtiquetaID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaID.Texto = ""
        Me.CEtiquetaID.Visible = False
        '
        'DeclarationEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(741, 385)
        Me.Controls.Add(Me.CEtiquetaID)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeclarationEditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editar Certificación"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents lblNumeroInscripcion As System.Windows.Forms.Label
    Friend WithEvents lblAutoridad As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CCajaTextoNumero As ValidatedTextBox
    Friend WithEvents CCajaTextoAutoridad As ValidatedTextBox
    Friend WithEvents CComboDescriptora1 As RequiredSelector
    Friend WithEvents CEtiquetaID As CaptionControl
End Class
