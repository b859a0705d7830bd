<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressForm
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
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDomicilio1 = New System.Windows.Forms.Label()
        Me.CCajaTextoDomicilio1 = New ValidatedTextBox()
        Me.lblDomicilio2 = New System.Windows.Forms.Label()
        Me.CCajaTextoDomicilio2 = New ValidatedTextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.CCajaTextoCiudad = New ValidatedTextBox()
        Me.lblCp = New System.Windows.Forms.Label()
        Me.CCajaTextoCp = New ValidatedTextBox()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.CCajaTextoEstado = New ValidatedTextBox()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.CComboDescriptoraPais = New RequiredSelector()
        Me.lblFijo = New System.Windows.Forms.Label()
        Me.CCajaTextoFijo = New ValidatedTextBox()
        Me.lblMovil = New System.Windows.Forms.Label()
        Me.CCajaTextoMovil = New ValidatedTextBox()
        Me.chksocial = New System.Windows.Forms.CheckBox()
        Me.chknotificaciones = New System.Windows.Forms.CheckBox()
        Me.CEtiquetaId = New CaptionControl()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(15, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(959, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Oficina en el extranjero"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDomicilio1
        '
        Me.lblDomicilio1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDomicilio1.ForeColor = System.Drawing.Color.DimGray
        Me.lblDomicilio1.Location = New System.Drawing.Point(16, 14)
        Me.lblDomicilio1.Name = "lblDomicilio1"
        Me.lblDomicilio1.Size = New System.Drawing.Size(196, 17)
        Me.lblDomicilio1.TabIndex = 1
        Me.lblDomicilio1.Text = "Domicilio"
        '
        'CCajaTextoDomicilio1
        '
        Me.CCajaTextoDomicilio1.Location = New System.Drawing.Point(216, 10)
        Me.CCajaTextoDomicilio1.Name = "CCajaTextoDomicilio1"
        Me.CCajaTextoDomicilio1.Obligatorio = True
        Me.CCajaTextoDomicilio1.ObligatorioMensaje = "Indique el domicilio."
        Me.CCajaTextoDomicilio1.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDomicilio1.TabIndex = 2
        Me.CCajaTextoDomicilio1.Tamaño = 100
        Me.CCajaTextoDomicilio1.Texto = ""
        Me.CCajaTextoDomicilio1.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblDomicilio2
        '
        Me.lblDomicilio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDomicilio2.ForeColor = System.Drawing.Color.DimGray
        Me.lblDomicilio2.Location = New System.Drawing.Point(16, 45)
        Me.lblDomicilio2.Name = "lblDomicilio2"
        Me.lblDomicilio2.Size = New System.Drawing.Size(196, 17)
        Me.lblDomicilio2.TabIndex = 3
        Me.lblDomicilio2.Text = "Domicilio (continuación)"
        '
        'CCajaTextoDomicilio2
        '
        Me.CCajaTextoDomicilio2.Location = New System.Drawing.Point(216, 41)
        Me.CCajaTextoDomicilio2.Name = "CCajaTextoDomicilio2"
        Me.CCajaTextoDomicilio2.Obligatorio = False
        Me.CCajaTextoDomicilio2.ObligatorioMensaje = ""
        Me.CCajaTextoDomicilio2.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDomicilio2.TabIndex = 4
        Me.CCajaTextoDomicilio2.Tamaño = 100
        Me.CCajaTextoDomicilio2.Texto = ""
        Me.CCajaTextoDomicilio2.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCiudad
        '
        Me.lblCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCiudad.ForeColor = System.Drawing.Color.DimGray
        Me.lblCiudad.Location = New System.Drawing.Point(16, 76)
        Me.lblCiudad.Name = "lblCiudad"
        Me.lblCiudad.Size = New System.Drawing.Size(196, 17)
        Me.lblCiudad.TabIndex = 5
        Me.lblCiudad.Text = "Ciudad"
        '
        'CCajaTextoCiudad
        '
        Me.CCajaTextoCiudad.Location = New System.Drawing.Point(216, 72)
        Me.CCajaTextoCiudad.Name = "CCajaTextoCiudad"
        Me.CCajaTextoCiudad.Obligatorio = True
        Me.CCajaTextoCiudad.ObligatorioMensaje = "Indique la ciudad."
        Me.CCajaTextoCiudad.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoCiudad.TabIndex = 6
        Me.CCajaTextoCiudad.Tamaño = 50
        Me.CCajaTextoCiudad.Texto = ""
        Me.CCajaTextoCiudad.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCp
        '
        Me.lblCp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCp.ForeColor = System.Drawing.Color.DimGray
        Me.lblCp.Location = New System.Drawing.Point(16, 107)
        Me.lblCp.Name = "lblCp"
        Me.lblCp.Size = New System.Drawing.Size(196, 17)
        Me.lblCp.TabIndex = 7
        Me.lblCp.Text = "Código postal"
        '
        'CCajaTextoCp
        '
        Me.CCajaTextoCp.Location = New System.Drawing.Point(216, 103)
        Me.CCajaTextoCp.Name = "CCajaTextoCp"
        Me.CCajaTextoCp.Obligatorio = False
        Me.CCajaTextoCp.ObligatorioMensaje = ""
        Me.CCajaTextoCp.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoCp.TabIndex = 8
        Me.CCajaTextoCp.Tamaño = 10
        Me.CCajaTextoCp.Texto = ""
        Me.CCajaTextoCp.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblEstado
        '
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.DimGray
        Me.lblEstado.Location = New System.Drawing.Point(16, 138)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(196, 17)
        Me.lblEstado.TabIndex = 9
        Me.lblEstado.Text = "Estado / Región"
        '
        'CCajaTextoEstado
        '
        Me.CCajaTextoEstado.Location = New System.Drawing.Point(216, 134)
        Me.CCajaTextoEstado.Name = "CCajaTextoEstado"
        Me.CCajaTextoEstado.Obligatorio = False
        Me.CCajaTextoEstado.ObligatorioMensaje = ""
        Me.CCajaTextoEstado.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoEstado.TabIndex = 10
        Me.CCajaTextoEstado.Tamaño = 50
        Me.CCajaTextoEstado.Texto = ""
        Me.CCajaTextoEstado.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblPais
        '
        Me.lblPais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPais.ForeColor = System.Drawing.Color.DimGray
        Me.lblPais.Location = New System.Drawing.Point(16, 169)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(196, 17)
        Me.lblPais.TabIndex = 11
        Me.lblPais.Text = "País"
        '
        'CComboDescriptoraPais
        '
        Me.CComboDescriptoraPais.Descriptora = RequiredSelector.DescriptorType.PaisExtranjero
        Me.CComboDescriptoraPais.Location = New System.Drawing.Point(216, 165)
        Me.CComboDescriptoraPais.Name = "CComboDescriptoraPais"
        Me.CComboDescriptoraPais.Obligatorio = True
        Me.CComboDescriptoraPais.ObligatorioMensaje = "Seleccione el país."
        Me.CComboDescriptoraPais.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraPais.TabIndex = 12
        Me.CComboDescriptoraPais.Valor = Nothing
        '
        'lblFijo
        '
        Me.lblFijo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFijo.ForeColor = System.Drawing.Color.DimGray
        Me.lblFijo.Location = New System.Drawing.Point(16, 200)
        Me.lblFijo.Name = "lblFijo"
        Me.lblFijo.Size = New System.Drawing.Size(196, 17)
        Me.lblFijo.TabIndex = 13
        Me.lblFijo.Text = "Teléfono fijo"
        '
        'CCajaTextoFijo
        '
        Me.CCajaTextoFijo.Location = New System.Drawing.Point(216, 196)
        Me.CCajaTextoFijo.Name = "CCajaTextoFijo"
        Me.CCajaTextoFijo.Obligatorio = False
        Me.CCajaTextoFijo.ObligatorioMensaje = ""
        Me.CCajaTextoFijo.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoFijo.TabIndex = 14
        Me.CCajaTextoFijo.Tamaño = 20
        Me.CCajaTextoFijo.Texto = ""
        Me.CCajaTextoFijo.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblMovil
        '
        Me.lblMovil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMovil.ForeColor = System.Drawing.Color.DimGray
        Me.lblMovil.Location = New System.Drawing.Point(16, 231)
        Me.lblMovil.Name = "lblMovil"
        Me.lblMovil.Size = New System.Drawing.Size(196, 17)
        Me.lblMovil.TabIndex = 15
        Me.lblMovil.Text = "Teléfono móvil"
        '
        'CCajaTextoMovil
        '
        Me.CCajaTextoMovil.Location = New System.Drawing.Point(216, 227)
        Me.CCajaTextoMovil.Name = "CCajaTextoMovil"
        Me.CCajaTextoMovil.Obligatorio = False
        Me.CCajaTextoMovil.ObligatorioMensaje = ""
        Me.CCajaTextoMovil.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoMovil.TabIndex = 16
        Me.CCajaTextoMovil.Tamaño = 20
        Me.CCajaTextoMovil.Texto = ""
        Me.CCajaTextoMovil.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'chksocial
        '
        Me.chksocial.AutoSize = True
        Me.chksocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksocial.ForeColor = System.Drawing.Color.DimGray
        Me.chksocial.Location = New System.Drawing.Point(16, 258)
        Me.chksocial.Name = "chksocial"
        Me.chksocial.Size = New System.Drawing.Size(245, 17)
        Me.chksocial.TabIndex = 17
        Me.chksocial.Text = "Domicilio social"
        Me.chksocial.UseVisualStyleBackColor = True
        '
        'chknotificaciones
        '
        Me.chknotificaciones.AutoSize = True
        Me.chknotificaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chknotificaciones.ForeColor = System.Drawing.Color.DimGray
        Me.chknotificaciones.Location = New System.Drawing.Point(16, 288)
        Me.chknotificaciones.Name = "chknotificaciones"
        Me.chknotificaciones.Size = New System.Drawing.Size(245, 17)
        Me.chknotificaciones.TabIndex = 18
        Me.chknotificaciones.Text = "Domicilio a efectos de notificaciones"
        Me.chknotificaciones.UseVisualStyleBackColor = True
        '
        'CEtiquetaId
        '
        Me.CEtiquetaId.FuenteTexto = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaId.Location = New System.Drawing.Point(216, 318)
        Me.CEtiquetaId.Name = "CEtiquetaId"
        Me.CEtiquetaId.Size = New System.Drawing.Size(245, 25)
        Me.CEtiquetaId.TabIndex = 19
        Me.CEtiquetaId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaId.Texto = ""
        Me.CEtiquetaId.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CEtiquetaId)
        Me.Panel1.Controls.Add(Me.chknotificaciones)
        Me.Panel1.Controls.Add(Me.chksocial)
        Me.Panel1.Controls.Add(Me.CCajaTextoMovil)
        Me.Panel1.Controls.Add(Me.lblMovil)
        Me.Panel1.Controls.Add(Me.CCajaTextoFijo)
        Me.Panel1.Controls.Add(Me.lblFijo)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraPais)
        Me.Panel1.Controls.Add(Me.lblPais)
        Me.Panel1.Controls.Add(Me.CCajaTextoEstado)
        Me.Panel1.Controls.Add(Me.lblEstado)
        Me.Panel1.Controls.Add(Me.CCajaTextoCp)
        Me.Panel1.Controls.Add(Me.lblCp)
        Me.Panel1.Controls.Add(Me.CCajaTextoCiudad)
        Me.Panel1.Controls.Add(Me.lblCiudad)
        Me.Panel1.Controls.Add(Me.CCajaTextoDomicilio2)
        Me.Panel1.Controls.Add(Me.lblDomicilio2)
        Me.Panel1.Controls.Add(Me.CCajaTextoDomicilio1)
        Me.Panel1.Controls.Add(Me.lblDomicilio1)
        Me.Panel1.Location = New System.Drawing.Point(15, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 353)
        Me.Panel1.TabIndex = 1
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(710, 433)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 20
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(830, 433)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 21
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'AddressForm
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(984, 483)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddressForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formulario"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDomicilio1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDomicilio1 As ValidatedTextBox
    Friend WithEvents lblDomicilio2 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDomicilio2 As ValidatedTextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoCiudad As ValidatedTextBox
    Friend WithEvents lblCp As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoCp As ValidatedTextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoEstado As ValidatedTextBox
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraPais As RequiredSelector
    Friend WithEvents lblFijo As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFijo As ValidatedTextBox
    Friend WithEvents lblMovil As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoMovil As ValidatedTextBox
    Friend WithEvents chksocial As System.Windows.Forms.CheckBox
    Friend WithEvents chknotificaciones As System.Windows.Forms.CheckBox
    Friend WithEvents CEtiquetaId As CaptionControl
End Class
