<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressEditForm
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
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.chksocial = New System.Windows.Forms.CheckBox()
        Me.lbllocalidad = New System.Windows.Forms.Label()
        Me.lbldatos = New System.Windows.Forms.Label()
        Me.lbltelefonomovil = New System.Windows.Forms.Label()
        Me.lbltelefonofijo = New System.Windows.Forms.Label()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.lblCodPostal = New System.Windows.Forms.Label()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.lblpuerta = New System.Windows.Forms.Label()
        Me.lblplanta = New System.Windows.Forms.Label()
        Me.lblescalera = New System.Windows.Forms.Label()
        Me.lblportal = New System.Windows.Forms.Label()
        Me.lblbloque = New System.Windows.Forms.Label()
        Me.lblcalificador = New System.Windows.Forms.Label()
        Me.lblNumCasa = New System.Windows.Forms.Label()
        Me.cbNumeracion = New System.Windows.Forms.ComboBox()
        Me.lblTipoNum = New System.Windows.Forms.Label()
        Me.lblNombreVia = New System.Windows.Forms.Label()
        Me.lblTipoVia = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CComboDescriptoraProvincia = New RequiredSelector()
        Me.CComboDescriptoraTipoVia = New RequiredSelector()
        Me.UcCajaTextoNumericoCasa = New NumericTextBox()
        Me.chkNotificaciones = New System.Windows.Forms.CheckBox()
        Me.CCajaTextoMovil = New ValidatedTextBox()
        Me.CCajaTextoFijo = New ValidatedTextBox()
        Me.CCajaTextoCp = New ValidatedTextBox()
        Me.CCajaTextoMunicipio = New ValidatedTextBox()
        Me.CCajaTextoLocalidad = New ValidatedTextBox()
        Me.CCajaTextoComplementarios = New ValidatedTextBox()
        Me.CCajaTextoPuerta = New ValidatedTextBox()
        Me.CCajaTextoPlanta = New ValidatedTextBox()
        Me.CCajaTextoEscalera = New ValidatedTextBox()
        Me.CCajaTextoPortal = New ValidatedTextBox()
        Me.CCajaTextoBloque = New ValidatedTextBox()
        Me.CCajaTextoCalificador = New ValidatedTextBox()
        Me.CCajaTextoVia = New ValidatedTextBox()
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
        Me.lblTitulo.Text = "Dirección Principal"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(830, 369)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 39
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(710, 369)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 38
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'chksocial
        '
        Me.chksocial.AutoSize = True
        Me.chksocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksocial.ForeColor = System.Drawing.Color.DimGray
        Me.chksocial.Location = New System.Drawing.Point(18, 190)
        Me.chksocial.Name = "chksocial"
        Me.chksocial.Size = New System.Drawing.Size(225, 17)
        Me.chksocial.TabIndex = 35
        Me.chksocial.Text = "Viviendas de Protección Social"
        Me.chksocial.UseVisualStyleBackColor = True
        '
        'lbllocalidad
        '
        Me.lbllocalidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllocalidad.ForeColor = System.Drawing.Color.Black
        Me.lbllocalidad.Location = New System.Drawing.Point(545, 79)
        Me.lbllocalidad.Name = "lbllocalidad"
        Me.lbllocalidad.Size = New System.Drawing.Size(293, 17)
        Me.lbllocalidad.TabIndex = 23
        Me.lbllocalidad.Text = "Localidad"
        '
        'lbldatos
        '
        Me.lbldatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldatos.ForeColor = System.Drawing.Color.Black
        Me.lbldatos.Location = New System.Drawing.Point(184, 79)
        Me.lbldatos.Name = "lbldatos"
        Me.lbldatos.Size = New System.Drawing.Size(225, 17)
        Me.lbldatos.TabIndex = 21
        Me.lbldatos.Text = "Datos Complementarios"
        '
        'lbltelefonomovil
        '
        Me.lbltelefonomovil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltelefonomovil.ForeColor = System.Drawing.Color.Black
        Me.lbltelefonomovil.Location = New System.Drawing.Point(847, 126)
        Me.lbltelefonomovil.Name = "lbltelefonomovil"
        Me.lbltelefonomovil.Size = New System.Drawing.Size(98, 17)
        Me.lbltelefonomovil.TabIndex = 33
        Me.lbltelefonomovil.Text = "Telef. Móvil"
        '
        'lbltelefonofijo
        '
        Me.lbltelefonofijo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltelefonofijo.ForeColor = System.Drawing.Color.Black
        Me.lbltelefonofijo.Location = New System.Drawing.Point(751, 126)
        Me.lbltelefonofijo.Name = "lbltelefonofijo"
        Me.lbltelefonofijo.Size = New System.Drawing.Size(87, 17)
        Me.lbltelefonofijo.TabIndex = 31
        Me.lbltelefonofijo.Text = "Telef. Fijo"
        '
        'lblMunicipio
        '
        Me.lblMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMunicipio.ForeColor = System.Drawing.Color.Black
        Me.lblMunicipio.Location = New System.Drawing.Point(357, 127)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(139, 17)
        Me.lblMunicipio.TabIndex = 29
        Me.lblMunicipio.Text = "Municipio"
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodPostal.ForeColor = System.Drawing.Color.Black
        Me.lblCodPostal.Location = New System.Drawing.Point(264, 127)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(96, 17)
        Me.lblCodPostal.TabIndex = 27
        Me.lblCodPostal.Text = "Cod. Postal"
        '
        'lblProvincia
        '
        Me.lblProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvincia.ForeColor = System.Drawing.Color.Black
        Me.lblProvincia.Location = New System.Drawing.Point(13, 127)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(69, 13)
        Me.lblProvincia.TabIndex = 25
        Me.lblProvincia.Text = "Provincia"
        '
        'lblpuerta
        '
        Me.lblpuerta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpuerta.ForeColor = System.Drawing.Color.Black
        Me.lblpuerta.Location = New System.Drawing.Point(125, 79)
        Me.lblpuerta.Name = "lblpuerta"
        Me.lblpuerta.Size = New System.Drawing.Size(53, 17)
        Me.lblpuerta.TabIndex = 19
        Me.lblpuerta.Text = "Puerta"
        '
        'lblplanta
        '
        Me.lblplanta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblplanta.ForeColor = System.Drawing.Color.Black
        Me.lblplanta.Location = New System.Drawing.Point(76, 79)
        Me.lblplanta.Name = "lblplanta"
        Me.lblplanta.Size = New System.Drawing.Size(53, 17)
        Me.lblplanta.TabIndex = 17
        Me.lblplanta.Text = "Planta"
        '
        'lblescalera
        '
        Me.lblescalera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblescalera.ForeColor = System.Drawing.Color.Black
        Me.lblescalera.Location = New System.Drawing.Point(13, 79)
        Me.lblescalera.Name = "lblescalera"
        Me.lblescalera.Size = New System.Drawing.Size(64, 17)
        Me.lblescalera.TabIndex = 15
        Me.lblescalera.Text = "Escalera"
        '
        'lblportal
        '
        Me.lblportal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblportal.ForeColor = System.Drawing.Color.Black
        Me.lblportal.Location = New System.Drawing.Point(895, 30)
        Me.lblportal.Name = "lblportal"
        Me.lblportal.Size = New System.Drawing.Size(51, 17)
        Me.lblportal.TabIndex = 13
        Me.lblportal.Text = "Portal"
        '
        'lblbloque
        '
        Me.lblbloque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbloque.ForeColor = System.Drawing.Color.Black
        Me.lblbloque.Location = New System.Drawing.Point(840, 30)
        Me.lblbloque.Name = "lblbloque"
        Me.lblbloque.Size = New System.Drawing.Size(58, 17)
        Me.lblbloque.TabIndex = 11
        Me.lblbloque.Text = "Bloque"
        '
        'lblcalificador
        '
        Me.lblcalificador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcalificador.ForeColor = System.Drawing.Color.Black
        Me.lblcalificador.Location = New System.Drawing.Point(745, 17)
        Me.lblcalificador.Name = "lblcalificador"
        Me.lblcalificador.Size = New System.Drawing.Size(86, 26)
        Me.lblcalificador.TabIndex = 9
        Me.lblcalificador.Text = "Calificador"
        '
        'lblNumCasa
        '
        Me.lblNumCasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumCasa.ForeColor = System.Drawing.Color.Black
        Me.lblNumCasa.Location = New System.Drawing.Point(677, 17)
        Me.lblNumCasa.Name = "lblNumCasa"
        Me.lblNumCasa.Size = New System.Drawing.Size(65, 34)
        Me.lblNumCasa.TabIndex = 7
        Me.lblNumCasa.Text = "Número"
        '
        'cbNumeracion
        '
        Me.cbNumeracion.BackColor = System.Drawing.Color.Gainsboro
        Me.cbNumeracion.DisplayMember = "Text"
        Me.cbNumeracion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNumeracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNumeracion.ForeColor = System.Drawing.Color.DimGray
        Me.cbNumeracion.FormattingEnabled = True
        Me.cbNumeracion.Items.AddRange(New Object() {"", "S/N", "BIS", "KILOMETRO"})
        Me.cbNumeracion.Location = New System.Drawing.Point(548, 46)
        Me.cbNumeracion.Name = "cbNumeracion"
        Me.cbNumeracion.Size = New System.Drawing.Size(119, 21)
        Me.cbNumeracion.TabIndex = 6
        Me.cbNumeracion.ValueMember = "Value"
        '
        'lblTipoNum
        '
        Me.lblTipoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoNum.ForeColor = System.Drawing.Color.Black
        Me.lblTipoNum.Location = New System.Drawing.Point(545, 25)
        Me.lblTipoNum.Name = "lblTipoNum"
        Me.lblTipoNum.Size = New System.Drawing.Size(129, 18)
        Me.lblTipoNum.TabIndex = 5
        Me.lblTipoNum.Text = "Tipo Numeración"
        '
        'lblNombreVia
        '
        Me.lblNombreVia.AutoSize = True
        Me.lblNombreVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreVia.ForeColor = System.Drawing.Color.Black
        Me.lblNombreVia.Location = New System.Drawing.Point(187, 30)
        Me.lblNombreVia.Name = "lblNombreVia"
        Me.lblNombreVia.Size = New System.Drawing.Size(154, 13)
        Me.lblNombreVia.TabIndex = 3
        Me.lblNombreVia.Text = "Nombre de la Calle/Vía"
        '
        'lblTipoVia
        '
        Me.lblTipoVia.AutoSize = True
        Me.lblTipoVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoVia.ForeColor = System.Drawing.Color.Black
        Me.lblTipoVia.Location = New System.Drawing.Point(15, 30)
        Me.lblTipoVia.Name = "lblTipoVia"
        Me.lblTipoVia.Size = New System.Drawing.Size(77, 13)
        Me.lblTipoVia.TabIndex = 1
        Me.lblTipoVia.Text = "Tipo de Vía "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CComboDescriptoraProvincia)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraTipoVia)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoCasa)
        Me.Panel1.Controls.Add(Me.chkNotificaciones)
        Me.Panel1.Controls.Add(Me.CCajaTextoMovil)
        Me.Panel1.Controls.Add(Me.chksocial)
        Me.Panel1.Controls.Add(Me.CCajaTextoFijo)
        Me.Panel1.Controls.Add(Me.CCajaTextoCp)
        Me.Panel1.Controls.Add(Me.CCajaTextoMunicipio)
        Me.Panel1.Controls.Add(Me.CCajaTextoLocalidad)
        Me.Panel1.Controls.Add(Me.CCajaTextoComplementarios)
        Me.Panel1.Controls.Add(Me.CCajaTextoPuerta)
        Me.Panel1.Controls.Add(Me.CCajaTextoPlanta)
        Me.Panel1.Controls.Add(Me.CCajaTextoEscalera)
        Me.Panel1.Controls.Add(Me.CCajaTextoPortal)
        Me.Panel1.Controls.Add(Me.CCajaTextoBloque)
        Me.Panel1.Controls.Add(Me.CCajaTextoCalificador)
        Me.Panel1.Controls.Add(Me.lblNombreVia)
        Me.Panel1.Controls.Add(Me.CCajaTextoVia)
        Me.Panel1.Controls.Add(Me.lblTipoVia)
        Me.Panel1.Controls.Add(Me.lblTipoNum)
        Me.Panel1.Controls.Add(Me.cbNumeracion)
        Me.Panel1.Controls.Add(Me.lblNumCasa)
        Me.Panel1.Controls.Add(Me.lblcalificador)
        Me.Panel1.Controls.Add(Me.lblbloque)
        Me.Panel1.Controls.Add(Me.lblportal)
        Me.Panel1.Controls.Add(Me.lblescalera)
        Me.Panel1.Controls.Add(Me.lblplanta)
        Me.Panel1.Controls.Add(Me.lblpuerta)
        Me.Panel1.Controls.Add(Me.lblProvincia)
        Me.Panel1.Controls.Add(Me.lblCodPostal)
        Me.Panel1.Controls.Add(Me.lbllocalidad)
        Me.Panel1.Controls.Add(Me.lblMunicipio)
        Me.Panel1.Controls.Add(Me.lbltelefonofijo)
        Me.Panel1.Controls.Add(Me.lbldatos)
        Me.Panel1.Controls.Add(Me.lbltelefonomovil)
        Me.Panel1.Location = New System.Drawing.Point(15, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 276)
        Me.Panel1.TabIndex = 0
        '
        'CComboDescriptoraProvincia
        '
        Me.CComboDescriptoraProvincia.Descriptora = RequiredSelector.DescriptorType.Provincia
        Me.CComboDescriptoraProvincia.Location = New System.Drawing.Point(16, 146)
        Me.CComboDescriptoraProvincia.Name = "CComboDescriptoraProvincia"
        Me.CComboDescriptoraProvincia.Obligatorio = True
        Me.CComboDescriptoraProvincia.ObligatorioMensaje = ""
        Me.CComboDescriptoraProvincia.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraProvincia.TabIndex = 26
        Me.CComboDescriptoraProvincia.Valor = Nothing
        '
        'CComboDescriptoraTipoVia
        '
        Me.CComboDescriptoraTipoVia.Descriptora = RequiredSelector.DescriptorType.TipoVia
        Me.CComboDescriptoraTipoVia.Location = New System.Drawing.Point(16, 46)
        Me.CComboDescriptoraTipoVia.Name = "CComboDescriptoraTipoVia"
        Me.CComboDescriptoraTipoVia.Obligatorio = True
        Me.CComboDescriptoraTipoVia.ObligatorioMensaje = ""
        Me.CComboDescriptoraTipoVia.Size = New System.Drawing.Size(165, 25)
        Me.CComboDescriptoraTipoVia.TabIndex = 2
        Me.CComboDescriptoraTipoVia.Valor = Nothing
        '
        'UcCajaTextoNumericoCasa
        '
        Me.UcCajaTextoNumericoCasa.Decimales = 2
        Me.UcCajaTextoNumericoCasa.Location = New System.Drawing.Point(680, 47)
        Me.UcCajaTextoNumericoCasa.Name = "UcCajaTextoNumericoCasa"
        Me.UcCajaTextoNumericoCasa.NumeroMaximo = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.UcCajaTextoNumericoCasa.NumeroMinimo = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UcCajaTextoNumericoCasa.Obligatorio = False
        Me.UcCajaTextoNumericoCasa.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoCasa.Size = New System.Drawing.Size(62, 24)
        Me.UcCajaTextoNumericoCasa.TabIndex = 8
        Me.UcCajaTextoNumericoCasa.Texto = ""
        Me.UcCajaTextoNumericoCasa.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'chkNotificaciones
        '
        Me.chkNotificaciones.AutoSize = True
        Me.chkNotificaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotificaciones.ForeColor = System.Drawing.Color.DimGray
        Me.chkNotificaciones.Location = New System.Drawing.Point(18, 213)
        Me.chkNotificaciones.Name = "chkNotificaciones"
        Me.chkNotificaciones.Size = New System.Drawing.Size(239, 17)
        Me.chkNotificaciones.TabIndex = 36
        Me.chkNotificaciones.Text = "Permitir Notificaciones Telemáticas"
        Me.chkNotificaciones.UseVisualStyleBackColor = True
        '
        'CCajaTextoMovil
        '
        Me.CCajaTextoMovil.Location = New System.Drawing.Point(853, 146)
        Me.CCajaTextoMovil.Name = "CCajaTextoMovil"
        Me.CCajaTextoMovil.Obligatorio = False
        Me.CCajaTextoMovil.ObligatorioMensaje = ""
        Me.CCajaTextoMovil.Size = New System.Drawing.Size(87, 25)
        Me.CCajaTextoMovil.TabIndex = 34
        Me.CCajaTextoMovil.Tamaño = 9
        Me.CCajaTextoMovil.Texto = ""
        Me.CCajaTextoMovil.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoFijo
        '
        Me.CCajaTextoFijo.Location = New System.Drawing.Point(754, 146)
        Me.CCajaTextoFijo.Name = "CCajaTextoFijo"
        Me.CCajaTextoFijo.Obligatorio = False
        Me.CCajaTextoFijo.ObligatorioMensaje = ""
        Me.CCajaTextoFijo.Size = New System.Drawing.Size(87, 25)
        Me.CCajaTextoFijo.TabIndex = 32
        Me.CCajaTextoFijo.Tamaño = 9
        Me.CCajaTextoFijo.Texto = ""
        Me.CCajaTextoFijo.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoCp
        '
        Me.CCajaTextoCp.Location = New System.Drawing.Point(267, 146)
        Me.CCajaTextoCp.Name = "CCajaTextoCp"
        Me.CCajaTextoCp.Obligatorio = True
        Me.CCajaTextoCp.ObligatorioMensaje = ""
        Me.CCajaTextoCp.Size = New System.Drawing.Size(87, 25)
        Me.CCajaTextoCp.TabIndex = 28
        Me.CCajaTextoCp.Tamaño = 5
        Me.CCajaTextoCp.Texto = ""
        Me.CCajaTextoCp.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoMunicipio
        '
        Me.CCajaTextoMunicipio.Location = New System.Drawing.Point(360, 146)
        Me.CCajaTextoMunicipio.Name = "CCajaTextoMunicipio"
        Me.CCajaTextoMunicipio.Obligatorio = True
        Me.CCajaTextoMunicipio.ObligatorioMensaje = ""
        Me.CCajaTextoMunicipio.Size = New System.Drawing.Size(388, 25)
        Me.CCajaTextoMunicipio.TabIndex = 30
        Me.CCajaTextoMunicipio.Tamaño = 30
        Me.CCajaTextoMunicipio.Texto = ""
        Me.CCajaTextoMunicipio.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoLocalidad
        '
        Me.CCajaTextoLocalidad.Location = New System.Drawing.Point(551, 98)
        Me.CCajaTextoLocalidad.Name = "CCajaTextoLocalidad"
        Me.CCajaTextoLocalidad.Obligatorio = False
        Me.CCajaTextoLocalidad.ObligatorioMensaje = ""
        Me.CCajaTextoLocalidad.Size = New System.Drawing.Size(395, 25)
        Me.CCajaTextoLocalidad.TabIndex = 24
        Me.CCajaTextoLocalidad.Tamaño = 30
        Me.CCajaTextoLocalidad.Texto = ""
        Me.CCajaTextoLocalidad.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoComplementarios
        '
        Me.CCajaTextoComplementarios.Location = New System.Drawing.Point(187, 98)
        Me.CCajaTextoComplementarios.Name = "CCajaTextoComplementarios"
        Me.CCajaTextoComplementarios.Obligatorio = False
        Me.CCajaTextoComplementarios.ObligatorioMensaje = ""
        Me.CCajaTextoComplementarios.Size = New System.Drawing.Size(352, 25)
        Me.CCajaTextoComplementarios.TabIndex = 22
        Me.CCajaTextoComplementarios.Tamaño = 40
        Me.CCajaTextoComplementarios.Texto = ""
        Me.CCajaTextoComplementarios.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoPuerta
        '
        Me.CCajaTextoPuerta.Location = New System.Drawing.Point(128, 99)
        Me.CCajaTextoPuerta.Name = "CCajaTextoPuerta"
        Me.CCajaTextoPuerta.Obligatorio = False
        Me.CCajaTextoPuerta.ObligatorioMensaje = ""
        Me.CCajaTextoPuerta.Size = New System.Drawing.Size(46, 25)
        Me.CCajaTextoPuerta.TabIndex = 20
        Me.CCajaTextoPuerta.Tamaño = 3
        Me.CCajaTextoPuerta.Texto = ""
        Me.CCajaTextoPuerta.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoPlanta
        '
        Me.CCajaTextoPlanta.Location = New System.Drawing.Point(73, 99)
        Me.CCajaTextoPlanta.Name = "CCajaTextoPlanta"
        Me.CCajaTextoPlanta.Obligatorio = False
        Me.CCajaTextoPlanta.ObligatorioMensaje = ""
        Me.CCajaTextoPlanta.Size = New System.Drawing.Size(46, 25)
        Me.CCajaTextoPlanta.TabIndex = 18
        Me.CCajaTextoPlanta.Tamaño = 3
        Me.CCajaTextoPlanta.Texto = ""
        Me.CCajaTextoPlanta.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoEscalera
        '
        Me.CCajaTextoEscalera.Location = New System.Drawing.Point(18, 99)
        Me.CCajaTextoEscalera.Name = "CCajaTextoEscalera"
        Me.CCajaTextoEscalera.Obligatorio = False
        Me.CCajaTextoEscalera.ObligatorioMensaje = ""
        Me.CCajaTextoEscalera.Size = New System.Drawing.Size(46, 25)
        Me.CCajaTextoEscalera.TabIndex = 16
        Me.CCajaTextoEscalera.Tamaño = 3
        Me.CCajaTextoEscalera.Texto = ""
        Me.CCajaTextoEscalera.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoPortal
        '
        Me.CCajaTextoPortal.Location = New System.Drawing.Point(898, 46)
        Me.CCajaTextoPortal.Name = "CCajaTextoPortal"
        Me.CCajaTextoPortal.Obligatorio = False
        Me.CCajaTextoPortal.ObligatorioMensaje = ""
        Me.CCajaTextoPortal.Size = New System.Drawing.Size(46, 25)
        Me.CCajaTextoPortal.TabIndex = 14
        Me.CCajaTextoPortal.Tamaño = 3
        Me.CCajaTextoPortal.Texto = ""
        Me.CCajaTextoPortal.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoBloque
        '
        Me.CCajaTextoBloque.Location = New System.Drawing.Point(843, 46)
        Me.CCajaTextoBloque.Name = "CCajaTextoBloque"
        Me.CCajaTextoBloque.Obligatorio = False
        Me.CCajaTextoBloque.ObligatorioMensaje = ""
        Me.CCajaTextoBloque.Size = New System.Drawing.Size(46, 25)
        Me.CCajaTextoBloque.TabIndex = 12
        Me.CCajaTextoBloque.Tamaño = 3
        Me.CCajaTextoBloque.Texto = ""
        Me.CCajaTextoBloque.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoCalificador
        '
        Me.CCajaTextoCalificador.Location = New System.Drawing.Point(748, 46)
        Me.CCajaTextoCalificador.Name = "CCajaTextoCalificador"
        Me.CCajaTextoCalificador.Obligatorio = False
        Me.CCajaTextoCalificador.ObligatorioMensaje = ""
        Me.CCajaTextoCalificador.Size = New System.Drawing.Size(89, 25)
        Me.CCajaTextoCalificador.TabIndex = 10
        Me.CCajaTextoCalificador.Tamaño = 3
        Me.CCajaTextoCalificador.Texto = ""
        Me.CCajaTextoCalificador.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoVia
        '
        Me.CCajaTextoVia.Location = New System.Drawing.Point(187, 46)
        Me.CCajaTextoVia.Name = "CCajaTextoVia"
        Me.CCajaTextoVia.Obligatorio = True
        Me.CCajaTextoVia.ObligatorioMensaje = ""
        Me.CCajaTextoVia.Size = New System.Drawing.Size(352, 25)
        Me.CCajaTextoVia.TabIndex = 4
        Me.CCajaTextoVia.Tamaño = 50
        Me.CCajaTextoVia.Texto = ""
        Me.CCajaTextoVia.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CEtiquetaId
        '
        Me.CEtiquetaId.FuenteTexto = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaId.Location = New System.Drawing.Point(15, 379)
        Me.CEtiquetaId.Name = "CEtiquetaId"
        Me.CEtiquetaId.Size = New System.Drawing.Size(93, 25)
        Me.CEtiquetaId.TabIndex = 40
        Me.CEtiquetaId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaId.Texto = ""
        Me.CEtiquetaId.Visible = False
        '
        'AddressEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(984, 438)
        Me.Controls.Add(Me.CEtiquetaId)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddressEditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formulario"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents chksocial As System.Windows.Forms.CheckBox
    Friend WithEvents lbllocalidad As System.Windows.Forms.Label
    Friend WithEvents lbldatos As System.Windows.Forms.Label
    Friend WithEvents lbltelefonomovil As System.Windows.Forms.Label
    Friend WithEvents lbltelefonofijo As System.Windows.Forms.Label
    Friend WithEvents lblMunicipio As System.Windows.Forms.Label
    Friend WithEvents lblCodPostal As System.Windows.Forms.Label
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents lblpuerta As System.Windows.Forms.Label
    Friend WithEvents lblplanta As System.Windows.Forms.Label
    Friend WithEvents lblescalera As System.Windows.Forms.Label
    Friend WithEvents lblportal As System.Windows.Forms.Label
    Friend WithEvents lblbloque As System.Windows.Forms.Label
    Friend WithEvents lblcalificador As System.Windows.Forms.Label
    Friend WithEvents lblNumCasa As System.Windows.Forms.Label
    Friend WithEvents cbNumeracion As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipoNum As System.Windows.Forms.Label
    Friend WithEvents lblNombreVia As System.Windows.Forms.Label
    Friend WithEvents lblTipoVia As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoVia As ValidatedTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CCajaTextoEscalera As ValidatedTextBox
    Friend WithEvents CCajaTextoPortal As ValidatedTextBox
    Friend WithEvents CCajaTextoBloque As ValidatedTextBox
    Friend WithEvents CCajaTextoCalificador As ValidatedTextBox
    Friend WithEvents CCajaTextoLocalidad As ValidatedTextBox
    Friend WithEvents CCajaTextoComplementarios As ValidatedTextBox
    Friend WithEvents CCajaTextoPuerta As ValidatedTextBox
    Friend WithEvents CCajaTextoPlanta As ValidatedTextBox
    Friend WithEvents CCajaTextoMunicipio As ValidatedTextBox
    Friend WithEvents chkNotificaciones As System.Windows.Forms.CheckBox
    Friend WithEvents CCajaTextoMovil As ValidatedTextBox
    Friend WithEvents CCajaTextoFijo As ValidatedTextBox
    Friend WithEvents CCajaTextoCp As ValidatedTextBox
    Friend WithEvents UcCajaTextoNumericoCasa As NumericTextBox
    Friend WithEvents CComboDescriptoraTipoVia As RequiredSelector
    Friend WithEvents CComboDescriptoraProvincia As RequiredSelector
    Friend WithEvents CEtiquetaId As CaptionControl
End Class
