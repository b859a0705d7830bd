<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportEntryForm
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
        Me.lblDocumento1 = New System.Windows.Forms.Label()
        Me.CCajaTextoDocumento1 = New DocumentInputBox()
        Me.lblDenominacion = New System.Windows.Forms.Label()
        Me.CCajaTextoDenominacion = New ValidatedTextBox()
        Me.lblInformeCuentas = New System.Windows.Forms.Label()
        Me.CComboDescriptoraInformeCuentas = New RequiredSelector()
        Me.lblInformeDeCuentas = New System.Windows.Forms.Label()
        Me.CEtiquetaInformeDeCuentas = New CaptionControl()
        Me.CEtiquetaIdInformeDeCuentas = New CaptionControl()
        Me.lblFecha1EjercicoAuditado = New System.Windows.Forms.Label()
        Me.CCajaTextoFecha1EjercicoAuditado = New DateTextBox()
        Me.chkConstitucion = New System.Windows.Forms.CheckBox()
        Me.lblFechaCierreAuditado = New System.Windows.Forms.Label()
        Me.CCajaTextoFechaCierreAuditado = New DateTextBox()
        Me.lblFechaEjercicioFinal = New System.Windows.Forms.Label()
        Me.CCajaTextoFechaEjercicioFinal = New DateTextBox()
        Me.lblCEntidad1 = New System.Windows.Forms.Label()
        Me.CEntidad1 = New NumericCodeBox()
        Me.lblEmisoraValores = New System.Windows.Forms.Label()
        Me.CComboDescriptoraEmisoraValores = New RequiredSelector()
        Me.chkParticipesAuditado = New System.Windows.Forms.CheckBox()
        Me.chkParticipesAnterior = New System.Windows.Forms.CheckBox()
        Me.lblCifraAuditado = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoCifraAuditado = New NumericTextBox()
        Me.lblCifraAnterior = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoCifraAnterior = New NumericTextBox()
        Me.lblPlantillaAuditado = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoPlantillaAuditado = New NumericTextBox()
        Me.lblPlantillaAnterior = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoPlantillaAnterior = New NumericTextBox()
        Me.lblCifraActivo = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoCifraActivo = New NumericTextBox()
        Me.lblCifraActivoAnterior = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoCifraActivoAnterior = New NumericTextBox()
        Me.chkEsIP = New System.Windows.Forms.CheckBox()
        Me.lblTipoTrabajo = New System.Windows.Forms.Label()
        Me.CComboDescriptoraTipoTrabajo = New RequiredSelector()
        Me.lblFechaEmisionInforme = New System.Windows.Forms.Label()
        Me.CCajaTextoFechaEmisionInforme = New DateTextBox()
        Me.lblROACa1 = New System.Windows.Forms.Label()
        Me.CCajaTextoROACa1 = New RequiredTextBox()
        Me.lblFirmante = New System.Windows.Forms.Label()
        Me.CCajaTextoFirmante = New ValidatedTextBox()
        Me.lblCCoAuditoria1 = New System.Windows.Forms.Label()
        Me.CCoAuditoria1 = New AuditPanel()
        Me.lblTipoOpinion = New System.Windows.Forms.Label()
        Me.CComboDescriptoraTipoOpinion = New RequiredSelector()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.CComboDescriptoraProvincia = New RequiredSelector()
        Me.lblFAuditoria = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoFAuditoria = New NumericTextBox()
        Me.lblHAuditoria = New System.Windows.Forms.Label()
        Me.UcCajaTextoNumericoHAuditoria = New NumericTextBox()
        Me.lblCOtroTipoDeTrabajo1 = New System.Windows.Forms.Label()
        Me.COtroTipoDeTrabajo1 = New FeeHoursPanel()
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
        Me.lblTitulo.Text = "Informe de auditoría"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDocumento1
        '
        Me.lblDocumento1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumento1.ForeColor = System.Drawing.Color.DimGray
        Me.lblDocumento1.Location = New System.Drawing.Point(16, 14)
        Me.lblDocumento1.Name = "lblDocumento1"
        Me.lblDocumento1.Size = New System.Drawing.Size(196, 17)
        Me.lblDocumento1.TabIndex = 1
        Me.lblDocumento1.Text = "Documento de la entidad auditada"
        '
        'CCajaTextoDocumento1
        '
        Me.CCajaTextoDocumento1.ComboVisible = True
        Me.CCajaTextoDocumento1.Location = New System.Drawing.Point(216, 10)
        Me.CCajaTextoDocumento1.Name = "CCajaTextoDocumento1"
        Me.CCajaTextoDocumento1.Obligatorio = True
        Me.CCajaTextoDocumento1.ObligatorioMensaje = "Indique el documento de la entidad auditada."
        Me.CCajaTextoDocumento1.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumento1.TabIndex = 2
        Me.CCajaTextoDocumento1.Tamaño = 255
        Me.CCajaTextoDocumento1.Texto = ""
        Me.CCajaTextoDocumento1.TipoDocumentoMostrar = DocumentInputBox.DocumentType.CifAndId
        '
        'lblDenominacion
        '
        Me.lblDenominacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominacion.ForeColor = System.Drawing.Color.DimGray
        Me.lblDenominacion.Location = New System.Drawing.Point(16, 45)
        Me.lblDenominacion.Name = "lblDenominacion"
        Me.lblDenominacion.Size = New System.Drawing.Size(196, 17)
        Me.lblDenominacion.TabIndex = 3
        Me.lblDenominacion.Text = "Denominación"
        '
        'CCajaTextoDenominacion
        '
        Me.CCajaTextoDenominacion.Location = New System.Drawing.Point(216, 41)
        Me.CCajaTextoDenominacion.Name = "CCajaTextoDenominacion"
        Me.CCajaTextoDenominacion.Obligatorio = True
        Me.CCajaTextoDenominacion.ObligatorioMensaje = "Indique la denominación."
        Me.CCajaTextoDenominacion.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDenominacion.TabIndex = 4
        Me.CCajaTextoDenominacion.Tamaño = 255
        Me.CCajaTextoDenominacion.Texto = ""
        Me.CCajaTextoDenominacion.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblInformeCuentas
        '
        Me.lblInformeCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformeCuentas.ForeColor = System.Drawing.Color.DimGray
        Me.lblInformeCuentas.Location = New System.Drawing.Point(16, 76)
        Me.lblInformeCuentas.Name = "lblInformeCuentas"
        Me.lblInformeCuentas.Size = New System.Drawing.Size(196, 17)
        Me.lblInformeCuentas.TabIndex = 5
        Me.lblInformeCuentas.Text = "Tipo de informe de cuentas"
        '
        'CComboDescriptoraInformeCuentas
        '
        Me.CComboDescriptoraInformeCuentas.Descriptora = RequiredSelector.DescriptorType.TipoInformeCuentas
        Me.CComboDescriptoraInformeCuentas.Location = New System.Drawing.Point(216, 72)
        Me.CComboDescriptoraInformeCuentas.Name = "CComboDescriptoraInformeCuentas"
        Me.CComboDescriptoraInformeCuentas.Obligatorio = True
        Me.CComboDescriptoraInformeCuentas.ObligatorioMensaje = "Seleccione el tipo de informe de cuentas."
        Me.CComboDescriptoraInformeCuentas.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraInformeCuentas.TabIndex = 6
        Me.CComboDescriptoraInformeCuentas.Valor = Nothing
        '
        'lblInformeDeCuentas
        '
        Me.lblInformeDeCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformeDeCuentas.ForeColor = System.Drawing.Color.DimGray
        Me.lblInformeDeCuentas.Location = New System.Drawing.Point(16, 107)
        Me.lblInformeDeCuentas.Name = "lblInformeDeCuentas"
        Me.lblInformeDeCuentas.Size = New System.Drawing.Size(196, 17)
        Me.lblInformeDeCuentas.TabIndex = 7
        Me.lblInformeDeCuentas.Text = "Informe de cuentas"
        '
        'CEtiquetaInformeDeCuentas
        '
        Me.CEtiquetaInformeDeCuentas.FuenteTexto = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaInformeDeCuentas.Location = New System.Drawing.Point(216, 103)
        Me.CEtiquetaInformeDeCuentas.Name = "CEtiquetaInformeDeCuentas"
        Me.CEtiquetaInformeDeCuentas.Size = New System.Drawing.Size(245, 25)
        Me.CEtiquetaInformeDeCuentas.TabIndex = 8
        Me.CEtiquetaInformeDeCuentas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaInformeDeCuentas.Texto = ""
        '
        'CEtiquetaIdInformeDeCuentas
        '
        Me.CEtiquetaIdInformeDeCuentas.FuenteTexto = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaIdInformeDeCuentas.Location = New System.Drawing.Point(216, 134)
        Me.CEtiquetaIdInformeDeCuentas.Name = "CEtiquetaIdInformeDeCuentas"
        Me.CEtiquetaIdInformeDeCuentas.Size = New System.Drawing.Size(245, 25)
        Me.CEtiquetaIdInformeDeCuentas.TabIndex = 9
        Me.CEtiquetaIdInformeDeCuentas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaIdInformeDeCuentas.Texto = ""
        Me.CEtiquetaIdInformeDeCuentas.Visible = False
        '
        'lblFecha1EjercicoAuditado
        '
        Me.lblFecha1EjercicoAuditado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha1EjercicoAuditado.ForeColor = System.Drawing.Color.DimGray
        Me.lblFecha1EjercicoAuditado.Location = New System.Drawing.Point(16, 169)
        Me.lblFecha1EjercicoAuditado.Name = "lblFecha1EjercicoAuditado"
        Me.lblFecha1EjercicoAuditado.Size = New System.Drawing.Size(196, 17)
        Me.lblFecha1EjercicoAuditado.TabIndex = 10
        Me.lblFecha1EjercicoAuditado.Text = "Inicio del ejercicio auditado"
        '
        'CCajaTextoFecha1EjercicoAuditado
        '
        Me.CCajaTextoFecha1EjercicoAuditado.Fecha = ""
        Me.CCajaTextoFecha1EjercicoAuditado.FechaMaxima = ""
        Me.CCajaTextoFecha1EjercicoAuditado.FechaMinima = ""
        Me.CCajaTextoFecha1EjercicoAuditado.Location = New System.Drawing.Point(216, 165)
        Me.CCajaTextoFecha1EjercicoAuditado.Name = "CCajaTextoFecha1EjercicoAuditado"
        Me.CCajaTextoFecha1EjercicoAuditado.Obligatorio = True
        Me.CCajaTextoFecha1EjercicoAuditado.ObligatorioMensaje = "Indique el inicio del ejercicio auditado."
        Me.CCajaTextoFecha1EjercicoAuditado.Size = New System.Drawing.Size(90, 28)
        Me.CCajaTextoFecha1EjercicoAuditado.TabIndex = 11
        '
        'chkConstitucion
        '
        Me.chkConstitucion.AutoSize = True
        Me.chkConstitucion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConstitucion.ForeColor = System.Drawing.Color.DimGray
        Me.chkConstitucion.Location = New System.Drawing.Point(16, 199)
        Me.chkConstitucion.Name = "chkConstitucion"
        Me.chkConstitucion.Size = New System.Drawing.Size(245, 17)
        Me.chkConstitucion.TabIndex = 12
        Me.chkConstitucion.Text = "Ejercicio de constitución"
        Me.chkConstitucion.UseVisualStyleBackColor = True
        '
        'lblFechaCierreAuditado
        '
        Me.lblFechaCierreAuditado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaCierreAuditado.ForeColor = System.Drawing.Color.DimGray
        Me.lblFechaCierreAuditado.Location = New System.Drawing.Point(16, 233)
        Me.lblFechaCierreAuditado.Name = "lblFechaCierreAuditado"
        Me.lblFechaCierreAuditado.Size = New System.Drawing.Size(196, 17)
        Me.lblFechaCierreAuditado.TabIndex = 13
        Me.lblFechaCierreAuditado.Text = "Cierre del ejercicio auditado"
        '
        'CCajaTextoFechaCierreAuditado
        '
        Me.CCajaTextoFechaCierreAuditado.Fecha = ""
        Me.CCajaTextoFechaCierreAuditado.FechaMaxima = ""
        Me.CCajaTextoFechaCierreAuditado.FechaMinima = ""
        Me.CCajaTextoFechaCierreAuditado.Location = New System.Drawing.Point(216, 229)
        Me.CCajaTextoFechaCierreAuditado.Name = "CCajaTextoFechaCierreAuditado"
        Me.CCajaTextoFechaCierreAuditado.Obligatorio = True
        Me.CCajaTextoFechaCierreAuditado.ObligatorioMensaje = "Indique el cierre del ejercicio auditado."
        Me.CCajaTextoFechaCierreAuditado.Size = New System.Drawing.Size(90, 28)
        Me.CCajaTextoFechaCierreAuditado.TabIndex = 14
        '
        'lblFechaEjercicioFinal
        '
        Me.lblFechaEjercicioFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaEjercicioFinal.ForeColor = System.Drawing.Color.DimGray
        Me.lblFechaEjercicioFinal.Location = New System.Drawing.Point(16, 267)
        Me.lblFechaEjercicioFinal.Name = "lblFechaEjercicioFinal"
        Me.lblFechaEjercicioFinal.Size = New System.Drawing.Size(196, 17)
        Me.lblFechaEjercicioFinal.TabIndex = 15
        Me.lblFechaEjercicioFinal.Text = "Fin del ejercicio"
        '
        'CCajaTextoFechaEjercicioFinal
        '
        Me.CCajaTextoFechaEjercicioFinal.Fecha = ""
        Me.CCajaTextoFechaEjercicioFinal.FechaMaxima = ""
        Me.CCajaTextoFechaEjercicioFinal.FechaMinima = ""
        Me.CCajaTextoFechaEjercicioFinal.Location = New System.Drawing.Point(216, 263)
        Me.CCajaTextoFechaEjercicioFinal.Name = "CCajaTextoFechaEjercicioFinal"
        Me.CCajaTextoFechaEjercicioFinal.Obligatorio = False
        Me.CCajaTextoFechaEjercicioFinal.ObligatorioMensaje = ""
        Me.CCajaTextoFechaEjercicioFinal.Size = New System.Drawing.Size(90, 28)
        Me.CCajaTextoFechaEjercicioFinal.TabIndex = 16
        '
        'lblCEntidad1
        '
        Me.lblCEntidad1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCEntidad1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCEntidad1.Location = New System.Drawing.Point(16, 301)
        Me.lblCEntidad1.Name = "lblCEntidad1"
        Me.lblCEntidad1.Size = New System.Drawing.Size(196, 17)
        Me.lblCEntidad1.TabIndex = 17
        Me.lblCEntidad1.Text = "Entidad"
        '
        'CEntidad1
        '
        Me.CEntidad1.Location = New System.Drawing.Point(216, 297)
        Me.CEntidad1.Name = "CEntidad1"
        Me.CEntidad1.Obligatorio = False
        Me.CEntidad1.ObligatorioMensaje = ""
        Me.CEntidad1.Size = New System.Drawing.Size(120, 25)
        Me.CEntidad1.TabIndex = 18
        Me.CEntidad1.Texto = ""
        '
        'lblEmisoraValores
        '
        Me.lblEmisoraValores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmisoraValores.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmisoraValores.Location = New System.Drawing.Point(16, 332)
        Me.lblEmisoraValores.Name = "lblEmisoraValores"
        Me.lblEmisoraValores.Size = New System.Drawing.Size(196, 17)
        Me.lblEmisoraValores.TabIndex = 19
        Me.lblEmisoraValores.Text = "Emisora de valores"
        '
        'CComboDescriptoraEmisoraValores
        '
        Me.CComboDescriptoraEmisoraValores.Descriptora = RequiredSelector.DescriptorType.TipoEmisoraValores
        Me.CComboDescriptoraEmisoraValores.Location = New System.Drawing.Point(216, 328)
        Me.CComboDescriptoraEmisoraValores.Name = "CComboDescriptoraEmisoraValores"
        Me.CComboDescriptoraEmisoraValores.Obligatorio = False
        Me.CComboDescriptoraEmisoraValores.ObligatorioMensaje = ""
        Me.CComboDescriptoraEmisoraValores.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraEmisoraValores.TabIndex = 20
        Me.CComboDescriptoraEmisoraValores.Valor = Nothing
        '
        'chkParticipesAuditado
        '
        Me.chkParticipesAuditado.AutoSize = True
        Me.chkParticipesAuditado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkParticipesAuditado.ForeColor = System.Drawing.Color.DimGray
        Me.chkParticipesAuditado.Location = New System.Drawing.Point(16, 359)
        Me.chkParticipesAuditado.Name = "chkParticipesAuditado"
        Me.chkParticipesAuditado.Size = New System.Drawing.Size(245, 17)
        Me.chkParticipesAuditado.TabIndex = 21
        Me.chkParticipesAuditado.Text = "Partícipes (ejercicio auditado)"
        Me.chkParticipesAuditado.UseVisualStyleBackColor = True
        '
        'chkParticipesAnterior
        '
        Me.chkParticipesAnterior.AutoSize = True
        Me.chkParticipesAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkParticipesAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.chkParticipesAnterior.Location = New System.Drawing.Point(16, 389)
        Me.chkParticipesAnterior.Name = "chkParticipesAnterior"
        Me.chkParticipesAnterior.Size = New System.Drawing.Size(245, 17)
        Me.chkParticipesAnterior.TabIndex = 22
        Me.chkParticipesAnterior.Text = "Partícipes (ejercicio anterior)"
        Me.chkParticipesAnterior.UseVisualStyleBackColor = True
        '
        'lblCifraAuditado
        '
        Me.lblCifraAuditado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCifraAuditado.ForeColor = System.Drawing.Color.DimGray
        Me.lblCifraAuditado.Location = New System.Drawing.Point(16, 423)
        Me.lblCifraAuditado.Name = "lblCifraAuditado"
        Me.lblCifraAuditado.Size = New System.Drawing.Size(196, 17)
        Me.lblCifraAuditado.TabIndex = 23
        Me.lblCifraAuditado.Text = "Cifra de negocios (auditado)"
        '
        'UcCajaTextoNumericoCifraAuditado
        '
        Me.UcCajaTextoNumericoCifraAuditado.Decimales = 2
        Me.UcCajaTextoNumericoCifraAuditado.Location = New System.Drawing.Point(216, 419)
        Me.UcCajaTextoNumericoCifraAuditado.Name = "UcCajaTextoNumericoCifraAuditado"
        Me.UcCajaTextoNumericoCifraAuditado.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoCifraAuditado.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoCifraAuditado.Obligatorio = False
        Me.UcCajaTextoNumericoCifraAuditado.ObligatorioMensaje = "Indique la cifra de negocios del ejercicio auditado."
        Me.UcCajaTextoNumericoCifraAuditado.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoCifraAuditado.TabIndex = 24
        Me.UcCajaTextoNumericoCifraAuditado.Texto = ""
        Me.UcCajaTextoNumericoCifraAuditado.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'lblCifraAnterior
        '
        Me.lblCifraAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCifraAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.lblCifraAnterior.Location = New System.Drawing.Point(16, 453)
        Me.lblCifraAnterior.Name = "lblCifraAnterior"
        Me.lblCifraAnterior.Size = New System.Drawing.Size(196, 17)
        Me.lblCifraAnterior.TabIndex = 25
        Me.lblCifraAnterior.Text = "Cifra de negocios (anterior)"
        '
        'UcCajaTextoNumericoCifraAnterior
        '
        Me.UcCajaTextoNumericoCifraAnterior.Decimales = 2
        Me.UcCajaTextoNumericoCifraAnterior.Location = New System.Drawing.Point(216, 449)
        Me.UcCajaTextoNumericoCifraAnterior.Name = "UcCajaTextoNumericoCifraAnterior"
        Me.UcCajaTextoNumericoCifraAnterior.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoCifraAnterior.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoCifraAnterior.Obligatorio = False
        Me.UcCajaTextoNumericoCifraAnterior.ObligatorioMensaje = "Indique la cifra de negocios del ejercicio anterior."
        Me.UcCajaTextoNumericoCifraAnterior.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoCifraAnterior.TabIndex = 26
        Me.UcCajaTextoNumericoCifraAnterior.Texto = ""
        Me.UcCajaTextoNumericoCifraAnterior.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'lblPlantillaAuditado
        '
        Me.lblPlantillaAuditado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantillaAuditado.ForeColor = System.Drawing.Color.DimGray
        Me.lblPlantillaAuditado.Location = New System.Drawing.Point(16, 483)
        Me.lblPlantillaAuditado.Name = "lblPlantillaAuditado"
        Me.lblPlantillaAuditado.Size = New System.Drawing.Size(196, 17)
        Me.lblPlantillaAuditado.TabIndex = 27
        Me.lblPlantillaAuditado.Text = "Plantilla (auditado)"
        '
        'UcCajaTextoNumericoPlantillaAuditado
        '
        Me.UcCajaTextoNumericoPlantillaAuditado.Decimales = 0
        Me.UcCajaTextoNumericoPlantillaAuditado.Location = New System.Drawing.Point(216, 479)
        Me.UcCajaTextoNumericoPlantillaAuditado.Name = "UcCajaTextoNumericoPlantillaAuditado"
        Me.UcCajaTextoNumericoPlantillaAuditado.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoPlantillaAuditado.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoPlantillaAuditado.Obligatorio = False
        Me.UcCajaTextoNumericoPlantillaAuditado.ObligatorioMensaje = "Indique la plantilla del ejercicio auditado."
        Me.UcCajaTextoNumericoPlantillaAuditado.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoPlantillaAuditado.TabIndex = 28
        Me.UcCajaTextoNumericoPlantillaAuditado.Texto = ""
        Me.UcCajaTextoNumericoPlantillaAuditado.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'lblPlantillaAnterior
        '
        Me.lblPlantillaAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantillaAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.lblPlantillaAnterior.Location = New System.Drawing.Point(16, 513)
        Me.lblPlantillaAnterior.Name = "lblPlantillaAnterior"
        Me.lblPlantillaAnterior.Size = New System.Drawing.Size(196, 17)
        Me.lblPlantillaAnterior.TabIndex = 29
        Me.lblPlantillaAnterior.Text = "Plantilla (anterior)"
        '
        'UcCajaTextoNumericoPlantillaAnterior
        '
        Me.UcCajaTextoNumericoPlantillaAnterior.Decimales = 0
        Me.UcCajaTextoNumericoPlantillaAnterior.Location = New System.Drawing.Point(216, 509)
        Me.UcCajaTextoNumericoPlantillaAnterior.Name = "UcCajaTextoNumericoPlantillaAnterior"
        Me.UcCajaTextoNumericoPlantillaAnterior.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoPlantillaAnterior.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoPlantillaAnterior.Obligatorio = False
        Me.UcCajaTextoNumericoPlantillaAnterior.ObligatorioMensaje = "Indique la plantilla del ejercicio anterior."
        Me.UcCajaTextoNumericoPlantillaAnterior.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoPlantillaAnterior.TabIndex = 30
        Me.UcCajaTextoNumericoPlantillaAnterior.Texto = ""
        Me.UcCajaTextoNumericoPlantillaAnterior.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'lblCifraActivo
        '
        Me.lblCifraActivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCifraActivo.ForeColor = System.Drawing.Color.DimGray
        Me.lblCifraActivo.Location = New System.Drawing.Point(16, 543)
        Me.lblCifraActivo.Name = "lblCifraActivo"
        Me.lblCifraActivo.Size = New System.Drawing.Size(196, 17)
        Me.lblCifraActivo.TabIndex = 31
        Me.lblCifraActivo.Text = "Total activo (auditado)"
        '
        'UcCajaTextoNumericoCifraActivo
        '
        Me.UcCajaTextoNumericoCifraActivo.Decimales = 2
        Me.UcCajaTextoNumericoCifraActivo.Location = New System.Drawing.Point(216, 539)
        Me.UcCajaTextoNumericoCifraActivo.Name = "UcCajaTextoNumericoCifraActivo"
        Me.UcCajaTextoNumericoCifraActivo.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoCifraActivo.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoCifraActivo.Obligatorio = False
        Me.UcCajaTextoNumericoCifraActivo.ObligatorioMensaje = "Indique el total activo del ejercicio auditado."
        Me.UcCajaTextoNumericoCifraActivo.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoCifraActivo.TabIndex = 32
        Me.UcCajaTextoNumericoCifraActivo.Texto = ""
        Me.UcCajaTextoNumericoCifraActivo.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'lblCifraActivoAnterior
        '
        Me.lblCifraActivoAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCifraActivoAnterior.ForeColor = System.Drawing.Color.DimGray
        Me.lblCifraActivoAnterior.Location = New System.Drawing.Point(16, 573)
        Me.lblCifraActivoAnterior.Name = "lblCifraActivoAnterior"
        Me.lblCifraActivoAnterior.Size = New System.Drawing.Size(196, 17)
        Me.lblCifraActivoAnterior.TabIndex = 33
        Me.lblCifraActivoAnterior.Text = "Total activo (anterior)"
        '
        'UcCajaTextoNumericoCifraActivoAnterior
        '
        Me.UcCajaTextoNumericoCifraActivoAnterior.Decimales = 2
        Me.UcCajaTextoNumericoCifraActivoAnterior.Location = New System.Drawing.Point(216, 569)
        Me.UcCajaTextoNumericoCifraActivoAnterior.Name = "UcCajaTextoNumericoCifraActivoAnterior"
        Me.UcCajaTextoNumericoCifraActivoAnterior.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoCifraActivoAnterior.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoCifraActivoAnterior.Obligatorio = False
        Me.UcCajaTextoNumericoCifraActivoAnterior.ObligatorioMensaje = "Indique el total activo del ejercicio anterior."
        Me.UcCajaTextoNumericoCifraActivoAnterior.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoCifraActivoAnterior.TabIndex = 34
        Me.UcCajaTextoNumericoCifraActivoAnterior.Texto = ""
        Me.UcCajaTextoNumericoCifraActivoAnterior.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'chkEsIP
        '
        Me.chkEsIP.AutoSize = True
        Me.chkEsIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEsIP.ForeColor = System.Drawing.Color.DimGray
        Me.chkEsIP.Location = New System.Drawing.Point(16, 599)
        Me.chkEsIP.Name = "chkEsIP"
        Me.chkEsIP.Size = New System.Drawing.Size(245, 17)
        Me.chkEsIP.TabIndex = 35
        Me.chkEsIP.Text = "Entidad de interés público"
        Me.chkEsIP.UseVisualStyleBackColor = True
        '
        'lblTipoTrabajo
        '
        Me.lblTipoTrabajo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoTrabajo.ForeColor = System.Drawing.Color.DimGray
        Me.lblTipoTrabajo.Location = New System.Drawing.Point(16, 633)
        Me.lblTipoTrabajo.Name = "lblTipoTrabajo"
        Me.lblTipoTrabajo.Size = New System.Drawing.Size(196, 17)
        Me.lblTipoTrabajo.TabIndex = 36
        Me.lblTipoTrabajo.Text = "Tipo de trabajo"
        '
        'CComboDescriptoraTipoTrabajo
        '
        Me.CComboDescriptoraTipoTrabajo.Descriptora = RequiredSelector.DescriptorType.TipoTrabajo
        Me.CComboDescriptoraTipoTrabajo.Location = New System.Drawing.Point(216, 629)
        Me.CComboDescriptoraTipoTrabajo.Name = "CComboDescriptoraTipoTrabajo"
        Me.CComboDescriptoraTipoTrabajo.Obligatorio = True
        Me.CComboDescriptoraTipoTrabajo.ObligatorioMensaje = "Seleccione el tipo de trabajo."
        Me.CComboDescriptoraTipoTrabajo.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraTipoTrabajo.TabIndex = 37
        Me.CComboDescriptoraTipoTrabajo.Valor = Nothing
        '
        'lblFechaEmisionInforme
        '
        Me.lblFechaEmisionInforme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaEmisionInforme.ForeColor = System.Drawing.Color.DimGray
        Me.lblFechaEmisionInforme.Location = New System.Drawing.Point(16, 664)
        Me.lblFechaEmisionInforme.Name = "lblFechaEmisionInforme"
        Me.lblFechaEmisionInforme.Size = New System.Drawing.Size(196, 17)
        Me.lblFechaEmisionInforme.TabIndex = 38
        Me.lblFechaEmisionInforme.Text = "Fecha de emisión del informe"
        '
        'CCajaTextoFechaEmisionInforme
        '
        Me.CCajaTextoFechaEmisionInforme.Fecha = ""
        Me.CCajaTextoFechaEmisionInforme.FechaMaxima = ""
        Me.CCajaTextoFechaEmisionInforme.FechaMinima = ""
        Me.CCajaTextoFechaEmisionInforme.Location = New System.Drawing.Point(216, 660)
        Me.CCajaTextoFechaEmisionInforme.Name = "CCajaTextoFechaEmisionInforme"
        Me.CCajaTextoFechaEmisionInforme.Obligatorio = True
        Me.CCajaTextoFechaEmisionInforme.ObligatorioMensaje = "Indique la fecha de emisión del informe."
        Me.CCajaTextoFechaEmisionInforme.Size = New System.Drawing.Size(90, 28)
        Me.CCajaTextoFechaEmisionInforme.TabIndex = 39
        '
        'lblROACa1
        '
        Me.lblROACa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROACa1.ForeColor = System.Drawing.Color.DimGray
        Me.lblROACa1.Location = New System.Drawing.Point(16, 698)
        Me.lblROACa1.Name = "lblROACa1"
        Me.lblROACa1.Size = New System.Drawing.Size(196, 17)
        Me.lblROACa1.TabIndex = 40
        Me.lblROACa1.Text = "Nº ROAC del firmante"
        '
        'CCajaTextoROACa1
        '
        Me.CCajaTextoROACa1.Location = New System.Drawing.Point(216, 694)
        Me.CCajaTextoROACa1.Name = "CCajaTextoROACa1"
        Me.CCajaTextoROACa1.Obligatorio = True
        Me.CCajaTextoROACa1.ObligatorioMensaje = "Indique el número ROAC del firmante."
        Me.CCajaTextoROACa1.Size = New System.Drawing.Size(80, 25)
        Me.CCajaTextoROACa1.TabIndex = 41
        Me.CCajaTextoROACa1.Texto = ""
        '
        'lblFirmante
        '
        Me.lblFirmante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmante.ForeColor = System.Drawing.Color.DimGray
        Me.lblFirmante.Location = New System.Drawing.Point(16, 729)
        Me.lblFirmante.Name = "lblFirmante"
        Me.lblFirmante.Size = New System.Drawing.Size(196, 17)
        Me.lblFirmante.TabIndex = 42
        Me.lblFirmante.Text = "Firmante"
        '
        'CCajaTextoFirmante
        '
        Me.CCajaTextoFirmante.Location = New System.Drawing.Point(216, 725)
        Me.CCajaTextoFirmante.Name = "CCajaTextoFirmante"
        Me.CCajaTextoFirmante.Obligatorio = True
        Me.CCajaTextoFirmante.ObligatorioMensaje = "Indique el firmante."
        Me.CCajaTextoFirmante.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoFirmante.TabIndex = 43
        Me.CCajaTextoFirmante.Tamaño = 100
        Me.CCajaTextoFirmante.Texto = ""
        Me.CCajaTextoFirmante.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCCoAuditoria1
        '
        Me.lblCCoAuditoria1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCoAuditoria1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCCoAuditoria1.Location = New System.Drawing.Point(16, 760)
        Me.lblCCoAuditoria1.Name = "lblCCoAuditoria1"
        Me.lblCCoAuditoria1.Size = New System.Drawing.Size(196, 17)
        Me.lblCCoAuditoria1.TabIndex = 44
        Me.lblCCoAuditoria1.Text = "Coauditoría"
        '
        'CCoAuditoria1
        '
        Me.CCoAuditoria1.Location = New System.Drawing.Point(216, 756)
        Me.CCoAuditoria1.Name = "CCoAuditoria1"
        Me.CCoAuditoria1.Size = New System.Drawing.Size(560, 150)
        Me.CCoAuditoria1.TabIndex = 45
        '
        'lblTipoOpinion
        '
        Me.lblTipoOpinion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoOpinion.ForeColor = System.Drawing.Color.DimGray
        Me.lblTipoOpinion.Location = New System.Drawing.Point(16, 916)
        Me.lblTipoOpinion.Name = "lblTipoOpinion"
        Me.lblTipoOpinion.Size = New System.Drawing.Size(196, 17)
        Me.lblTipoOpinion.TabIndex = 46
        Me.lblTipoOpinion.Text = "Tipo de opinión"
        '
        'CComboDescriptoraTipoOpinion
        '
        Me.CComboDescriptoraTipoOpinion.Descriptora = RequiredSelector.DescriptorType.Opinion
        Me.CComboDescriptoraTipoOpinion.Location = New System.Drawing.Point(216, 912)
        Me.CComboDescriptoraTipoOpinion.Name = "CComboDescriptoraTipoOpinion"
        Me.CComboDescriptoraTipoOpinion.Obligatorio = True
        Me.CComboDescriptoraTipoOpinion.ObligatorioMensaje = "Seleccione el tipo de opinión."
        Me.CComboDescriptoraTipoOpinion.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraTipoOpinion.TabIndex = 47
        Me.CComboDescriptoraTipoOpinion.Valor = Nothing
        '
        'lblProvincia
        '
        Me.lblProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvincia.ForeColor = System.Drawing.Color.DimGray
        Me.lblProvincia.Location = New System.Drawing.Point(16, 947)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(196, 17)
        Me.lblProvincia.TabIndex = 48
        Me.lblProvincia.Text = "Provincia"
        '
        'CComboDescriptoraProvincia
        '
        Me.CComboDescriptoraProvincia.Descriptora = RequiredSelector.DescriptorType.Provincia
        Me.CComboDescriptoraProvincia.Location = New System.Drawing.Point(216, 943)
        Me.CComboDescriptoraProvincia.Name = "CComboDescriptoraProvincia"
        Me.CComboDescriptoraProvincia.Obligatorio = True
        Me.CComboDescriptoraProvincia.ObligatorioMensaje = "Seleccione la provincia."
        Me.CComboDescriptoraProvincia.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptoraProvincia.TabIndex = 49
        Me.CComboDescriptoraProvincia.Valor = Nothing
        '
        'lblFAuditoria
        '
        Me.lblFAuditoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFAuditoria.ForeColor = System.Drawing.Color.DimGray
        Me.lblFAuditoria.Location = New System.Drawing.Point(16, 978)
        Me.lblFAuditoria.Name = "lblFAuditoria"
        Me.lblFAuditoria.Size = New System.Drawing.Size(196, 17)
        Me.lblFAuditoria.TabIndex = 50
        Me.lblFAuditoria.Text = "Honorarios de auditoría"
        '
        'UcCajaTextoNumericoFAuditoria
        '
        Me.UcCajaTextoNumericoFAuditoria.Decimales = 2
        Me.UcCajaTextoNumericoFAuditoria.Location = New System.Drawing.Point(216, 974)
        Me.UcCajaTextoNumericoFAuditoria.Name = "UcCajaTextoNumericoFAuditoria"
        Me.UcCajaTextoNumericoFAuditoria.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoFAuditoria.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoFAuditoria.Obligatorio = True
        Me.UcCajaTextoNumericoFAuditoria.ObligatorioMensaje = "Indique los honorarios de auditoría."
        Me.UcCajaTextoNumericoFAuditoria.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoFAuditoria.TabIndex = 51
        Me.UcCajaTextoNumericoFAuditoria.Texto = ""
        Me.UcCajaTextoNumericoFAuditoria.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'lblHAuditoria
        '
        Me.lblHAuditoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHAuditoria.ForeColor = System.Drawing.Color.DimGray
        Me.lblHAuditoria.Location = New System.Drawing.Point(16, 1008)
        Me.lblHAuditoria.Name = "lblHAuditoria"
        Me.lblHAuditoria.Size = New System.Drawing.Size(196, 17)
        Me.lblHAuditoria.TabIndex = 52
        Me.lblHAuditoria.Text = "Horas de auditoría"
        '
        'UcCajaTextoNumericoHAuditoria
        '
        Me.UcCajaTextoNumericoHAuditoria.Decimales = 0
        Me.UcCajaTextoNumericoHAuditoria.Location = New System.Drawing.Point(216, 1004)
        Me.UcCajaTextoNumericoHAuditoria.Name = "UcCajaTextoNumericoHAuditoria"
        Me.UcCajaTextoNumericoHAuditoria.NumeroMaximo = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.UcCajaTextoNumericoHAuditoria.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoHAuditoria.Obligatorio = True
        Me.UcCajaTextoNumericoHAuditoria.ObligatorioMensaje = "Indique las horas de auditoría."
        Me.UcCajaTextoNumericoHAuditoria.Size = New System.Drawing.Size(100, 24)
        Me.UcCajaTextoNumericoHAuditoria.TabIndex = 53
        Me.UcCajaTextoNumericoHAuditoria.Texto = ""
        Me.UcCajaTextoNumericoHAuditoria.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'lblCOtroTipoDeTrabajo1
        '
        Me.lblCOtroTipoDeTrabajo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOtroTipoDeTrabajo1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCOtroTipoDeTrabajo1.Location = New System.Drawing.Point(16, 1038)
        Me.lblCOtroTipoDeTrabajo1.Name = "lblCOtroTipoDeTrabajo1"
        Me.lblCOtroTipoDeTrabajo1.Size = New System.Drawing.Size(196, 17)
        Me.lblCOtroTipoDeTrabajo1.TabIndex = 54
        Me.lblCOtroTipoDeTrabajo1.Text = "Otros trabajos"
        '
        'COtroTipoDeTrabajo1
        '
        Me.COtroTipoDeTrabajo1.Location = New System.Drawing.Point(216, 1034)
        Me.COtroTipoDeTrabajo1.MensajeControlInterno = ""
        Me.COtroTipoDeTrabajo1.Name = "COtroTipoDeTrabajo1"
        Me.COtroTipoDeTrabajo1.Obligatorio = False
        Me.COtroTipoDeTrabajo1.ObligatorioMensaje = ""
        Me.COtroTipoDeTrabajo1.Size = New System.Drawing.Size(914, 115)
        Me.COtroTipoDeTrabajo1.TabIndex = 55
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.COtroTipoDeTrabajo1)
        Me.Panel1.Controls.Add(Me.lblCOtroTipoDeTrabajo1)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoHAuditoria)
        Me.Panel1.Controls.Add(Me.lblHAuditoria)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoFAuditoria)
        Me.Panel1.Controls.Add(Me.lblFAuditoria)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraProvincia)
        Me.Panel1.Controls.Add(Me.lblProvincia)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraTipoOpinion)
        Me.Panel1.Controls.Add(Me.lblTipoOpinion)
        Me.Panel1.Controls.Add(Me.CCoAuditoria1)
        Me.Panel1.Controls.Add(Me.lblCCoAuditoria1)
        Me.Panel1.Controls.Add(Me.CCajaTextoFirmante)
        Me.Panel1.Controls.Add(Me.lblFirmante)
        Me.Panel1.Controls.Add(Me.CCajaTextoROACa1)
        Me.Panel1.Controls.Add(Me.lblROACa1)
        Me.Panel1.Controls.Add(Me.CCajaTextoFechaEmisionInforme)
        Me.Panel1.Controls.Add(Me.lblFechaEmisionInforme)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraTipoTrabajo)
        Me.Panel1.Controls.Add(Me.lblTipoTrabajo)
        Me.Panel1.Controls.Add(Me.chkEsIP)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoCifraActivoAnterior)
        Me.Panel1.Controls.Add(Me.lblCifraActivoAnterior)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoCifraActivo)
        Me.Panel1.Controls.Add(Me.lblCifraActivo)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoPlantillaAnterior)
        Me.Panel1.Controls.Add(Me.lblPlantillaAnterior)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoPlantillaAuditado)
        Me.Panel1.Controls.Add(Me.lblPlantillaAuditado)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoCifraAnterior)
        Me.Panel1.Controls.Add(Me.lblCifraAnterior)
        Me.Panel1.Controls.Add(Me.UcCajaTextoNumericoCifraAuditado)
        Me.Panel1.Controls.Add(Me.lblCifraAuditado)
        Me.Panel1.Controls.Add(Me.chkParticipesAnterior)
        Me.Panel1.Controls.Add(Me.chkParticipesAuditado)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraEmisoraValores)
        Me.Panel1.Controls.Add(Me.lblEmisoraValores)
        Me.Panel1.Controls.Add(Me.CEntidad1)
        Me.Panel1.Controls.Add(Me.lblCEntidad1)
        Me.Panel1.Controls.Add(Me.CCajaTextoFechaEjercicioFinal)
        Me.Panel1.Controls.Add(Me.lblFechaEjercicioFinal)
        Me.Panel1.Controls.Add(Me.CCajaTextoFechaCierreAuditado)
        Me.Panel1.Controls.Add(Me.lblFechaCierreAuditado)
        Me.Panel1.Controls.Add(Me.chkConstitucion)
        Me.Panel1.Controls.Add(Me.CCajaTextoFecha1EjercicoAuditado)
        Me.Panel1.Controls.Add(Me.lblFecha1EjercicoAuditado)
        Me.Panel1.Controls.Add(Me.CEtiquetaIdInformeDeCuentas)
        Me.Panel1.Controls.Add(Me.CEtiquetaInformeDeCuentas)
        Me.Panel1.Controls.Add(Me.lblInformeDeCuentas)
        Me.Panel1.Controls.Add(Me.CComboDescriptoraInformeCuentas)
        Me.Panel1.Controls.Add(Me.lblInformeCuentas)
        Me.Panel1.Controls.Add(Me.CCajaTextoDenominacion)
        Me.Panel1.Controls.Add(Me.lblDenominacion)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumento1)
        Me.Panel1.Controls.Add(Me.lblDocumento1)
        Me.Panel1.Location = New System.Drawing.Point(15, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 560)
        Me.Panel1.TabIndex = 1
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(710, 640)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 56
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(830, 640)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 57
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'ReportEntryForm
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(984, 690)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportEntryForm"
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
    Friend WithEvents lblDocumento1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDocumento1 As DocumentInputBox
    Friend WithEvents lblDenominacion As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDenominacion As ValidatedTextBox
    Friend WithEvents lblInformeCuentas As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraInformeCuentas As RequiredSelector
    Friend WithEvents lblInformeDeCuentas As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaInformeDeCuentas As CaptionControl
    Friend WithEvents CEtiquetaIdInformeDeCuentas As CaptionControl
    Friend WithEvents lblFecha1EjercicoAuditado As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFecha1EjercicoAuditado As DateTextBox
    Friend WithEvents chkConstitucion As System.Windows.Forms.CheckBox
    Friend WithEvents lblFechaCierreAuditado As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFechaCierreAuditado As DateTextBox
    Friend WithEvents lblFechaEjercicioFinal As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFechaEjercicioFinal As DateTextBox
    Friend WithEvents lblCEntidad1 As System.Windows.Forms.Label
    Friend WithEvents CEntidad1 As NumericCodeBox
    Friend WithEvents lblEmisoraValores As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraEmisoraValores As RequiredSelector
    Friend WithEvents chkParticipesAuditado As System.Windows.Forms.CheckBox
    Friend WithEvents chkParticipesAnterior As System.Windows.Forms.CheckBox
    Friend WithEvents lblCifraAuditado As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoCifraAuditado As NumericTextBox
    Friend WithEvents lblCifraAnterior As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoCifraAnterior As NumericTextBox
    Friend WithEvents lblPlantillaAuditado As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoPlantillaAuditado As NumericTextBox
    Friend WithEvents lblPlantillaAnterior As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoPlantillaAnterior As NumericTextBox
    Friend WithEvents lblCifraActivo As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoCifraActivo As NumericTextBox
    Friend WithEvents lblCifraActivoAnterior As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoCifraActivoAnterior As NumericTextBox
    Friend WithEvents chkEsIP As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipoTrabajo As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraTipoTrabajo As RequiredSelector
    Friend WithEvents lblFechaEmisionInforme As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFechaEmisionInforme As DateTextBox
    Friend WithEvents lblROACa1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoROACa1 As RequiredTextBox
    Friend WithEvents lblFirmante As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFirmante As ValidatedTextBox
    Friend WithEvents lblCCoAuditoria1 As System.Windows.Forms.Label
    Friend WithEvents CCoAuditoria1 As AuditPanel
    Friend WithEvents lblTipoOpinion As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraTipoOpinion As RequiredSelector
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptoraProvincia As RequiredSelector
    Friend WithEvents lblFAuditoria As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoFAuditoria As NumericTextBox
    Friend WithEvents lblHAuditoria As System.Windows.Forms.Label
    Friend WithEvents UcCajaTextoNumericoHAuditoria As NumericTextBox
    Friend WithEvents lblCOtroTipoDeTrabajo1 As System.Windows.Forms.Label
    Friend WithEvents COtroTipoDeTrabajo1 As FeeHoursPanel
End Class
