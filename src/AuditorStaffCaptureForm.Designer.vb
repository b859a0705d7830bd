<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuditorStaffCaptureForm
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
        Me.lblROACa1 = New System.Windows.Forms.Label()
        Me.CCajaTextoROACa1 = New RequiredTextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.CCajaTextoNombre = New ValidatedTextBox()
        Me.lblApellidos = New System.Windows.Forms.Label()
        Me.CCajaTextoApellidos = New ValidatedTextBox()
        Me.lblCComboDescriptora1 = New System.Windows.Forms.Label()
        Me.CComboDescriptora1 = New RequiredSelector()
        Me.lblCCajaPeriodo1 = New System.Windows.Forms.Label()
        Me.CCajaPeriodo1 = New DateRangeBox()
        Me.lblDocumentoSociedad1 = New System.Windows.Forms.Label()
        Me.CCajaTextoDocumentoSociedad1 = New ValidatedTextBox()
        Me.lblCheck1 = New System.Windows.Forms.Label()
        Me.CCajaPeriodoCheck1 = New OptionalDateRangeBox()
        Me.lblCComboDescriptora2 = New System.Windows.Forms.Label()
        Me.CComboDescriptora2 = New RequiredSelector()
        Me.lblCCajaPeriodo2 = New System.Windows.Forms.Label()
        Me.CCajaPeriodo2 = New DateRangeBox()
        Me.lblDocumentoSociedad2 = New System.Windows.Forms.Label()
        Me.CCajaTextoDocumentoSociedad2 = New ValidatedTextBox()
        Me.lblCheck2 = New System.Windows.Forms.Label()
        Me.CCajaPeriodoCheck2 = New OptionalDateRangeBox()
        Me.lblCComboDescriptora3 = New System.Windows.Forms.Label()
        Me.CComboDescriptora3 = New RequiredSelector()
        Me.lblCCajaPeriodo3 = New System.Windows.Forms.Label()
        Me.CCajaPeriodo3 = New DateRangeBox()
        Me.lblDocumentoSociedad3 = New System.Windows.Forms.Label()
        Me.CCajaTextoDocumentoSociedad3 = New ValidatedTextBox()
        Me.lblCheck3 = New System.Windows.Forms.Label()
        Me.CCajaPeriodoCheck3 = New OptionalDateRangeBox()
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
        Me.lblTitulo.Text = "Personal auditor"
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
        Me.lblDocumento1.Text = "Documento"
        '
        'CCajaTextoDocumento1
        '
        Me.CCajaTextoDocumento1.ComboVisible = True
        Me.CCajaTextoDocumento1.Location = New System.Drawing.Point(216, 10)
        Me.CCajaTextoDocumento1.Name = "CCajaTextoDocumento1"
        Me.CCajaTextoDocumento1.Obligatorio = True
        Me.CCajaTextoDocumento1.ObligatorioMensaje = "Indique el documento."
        Me.CCajaTextoDocumento1.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumento1.TabIndex = 2
        Me.CCajaTextoDocumento1.Tamaño = 255
        Me.CCajaTextoDocumento1.Texto = ""
        Me.CCajaTextoDocumento1.TipoDocumentoMostrar = DocumentInputBox.DocumentType.NifNieAndId
        '
        'lblROACa1
        '
        Me.lblROACa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROACa1.ForeColor = System.Drawing.Color.DimGray
        Me.lblROACa1.Location = New System.Drawing.Point(16, 45)
        Me.lblROACa1.Name = "lblROACa1"
        Me.lblROACa1.Size = New System.Drawing.Size(196, 17)
        Me.lblROACa1.TabIndex = 3
        Me.lblROACa1.Text = "Nº ROAC"
        '
        'CCajaTextoROACa1
        '
        Me.CCajaTextoROACa1.Location = New System.Drawing.Point(216, 41)
        Me.CCajaTextoROACa1.Name = "CCajaTextoROACa1"
        Me.CCajaTextoROACa1.Obligatorio = True
        Me.CCajaTextoROACa1.ObligatorioMensaje = "Indique el número ROAC."
        Me.CCajaTextoROACa1.Size = New System.Drawing.Size(80, 25)
        Me.CCajaTextoROACa1.TabIndex = 4
        Me.CCajaTextoROACa1.Texto = ""
        '
        'lblNombre
        '
        Me.lblNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.ForeColor = System.Drawing.Color.DimGray
        Me.lblNombre.Location = New System.Drawing.Point(16, 76)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(196, 17)
        Me.lblNombre.TabIndex = 5
        Me.lblNombre.Text = "Nombre"
        '
        'CCajaTextoNombre
        '
        Me.CCajaTextoNombre.Location = New System.Drawing.Point(216, 72)
        Me.CCajaTextoNombre.Name = "CCajaTextoNombre"
        Me.CCajaTextoNombre.Obligatorio = True
        Me.CCajaTextoNombre.ObligatorioMensaje = "Indique el nombre."
        Me.CCajaTextoNombre.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoNombre.TabIndex = 6
        Me.CCajaTextoNombre.Tamaño = 50
        Me.CCajaTextoNombre.Texto = ""
        Me.CCajaTextoNombre.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblApellidos
        '
        Me.lblApellidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApellidos.ForeColor = System.Drawing.Color.DimGray
        Me.lblApellidos.Location = New System.Drawing.Point(16, 107)
        Me.lblApellidos.Name = "lblApellidos"
        Me.lblApellidos.Size = New System.Drawing.Size(196, 17)
        Me.lblApellidos.TabIndex = 7
        Me.lblApellidos.Text = "Apellidos"
        '
        'CCajaTextoApellidos
        '
        Me.CCajaTextoApellidos.Location = New System.Drawing.Point(216, 103)
        Me.CCajaTextoApellidos.Name = "CCajaTextoApellidos"
        Me.CCajaTextoApellidos.Obligatorio = True
        Me.CCajaTextoApellidos.ObligatorioMensaje = "Indique los apellidos."
        Me.CCajaTextoApellidos.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoApellidos.TabIndex = 8
        Me.CCajaTextoApellidos.Tamaño = 100
        Me.CCajaTextoApellidos.Texto = ""
        Me.CCajaTextoApellidos.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCComboDescriptora1
        '
        Me.lblCComboDescriptora1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCComboDescriptora1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCComboDescriptora1.Location = New System.Drawing.Point(16, 138)
        Me.lblCComboDescriptora1.Name = "lblCComboDescriptora1"
        Me.lblCComboDescriptora1.Size = New System.Drawing.Size(196, 17)
        Me.lblCComboDescriptora1.TabIndex = 9
        Me.lblCComboDescriptora1.Text = "Vínculo contractual 1"
        '
        'CComboDescriptora1
        '
        Me.CComboDescriptora1.Descriptora = RequiredSelector.DescriptorType.VinculoContractual
        Me.CComboDescriptora1.Location = New System.Drawing.Point(216, 134)
        Me.CComboDescriptora1.Name = "CComboDescriptora1"
        Me.CComboDescriptora1.Obligatorio = True
        Me.CComboDescriptora1.ObligatorioMensaje = "Seleccione el vínculo contractual."
        Me.CComboDescriptora1.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptora1.TabIndex = 10
        Me.CComboDescriptora1.Valor = Nothing
        '
        'lblCCajaPeriodo1
        '
        Me.lblCCajaPeriodo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCajaPeriodo1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCCajaPeriodo1.Location = New System.Drawing.Point(16, 169)
        Me.lblCCajaPeriodo1.Name = "lblCCajaPeriodo1"
        Me.lblCCajaPeriodo1.Size = New System.Drawing.Size(196, 17)
        Me.lblCCajaPeriodo1.TabIndex = 11
        Me.lblCCajaPeriodo1.Text = "Periodo 1"
        '
        'CCajaPeriodo1
        '
        Me.CCajaPeriodo1.Desde = ""
        Me.CCajaPeriodo1.FechaMaxima = ""
        Me.CCajaPeriodo1.FechaMinima = ""
        Me.CCajaPeriodo1.Hasta = ""
        Me.CCajaPeriodo1.Location = New System.Drawing.Point(216, 165)
        Me.CCajaPeriodo1.Name = "CCajaPeriodo1"
        Me.CCajaPeriodo1.Obligatorio = True
        Me.CCajaPeriodo1.ObligatorioMensaje = "Indique el periodo."
        Me.CCajaPeriodo1.Size = New System.Drawing.Size(300, 28)
        Me.CCajaPeriodo1.TabIndex = 12
        '
        'lblDocumentoSociedad1
        '
        Me.lblDocumentoSociedad1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentoSociedad1.ForeColor = System.Drawing.Color.DimGray
        Me.lblDocumentoSociedad1.Location = New System.Drawing.Point(16, 203)
        Me.lblDocumentoSociedad1.Name = "lblDocumentoSociedad1"
        Me.lblDocumentoSociedad1.Size = New System.Drawing.Size(196, 17)
        Me.lblDocumentoSociedad1.TabIndex = 13
        Me.lblDocumentoSociedad1.Text = "Documento de la sociedad 1"
        '
        'CCajaTextoDocumentoSociedad1
        '
        Me.CCajaTextoDocumentoSociedad1.Location = New System.Drawing.Point(216, 199)
        Me.CCajaTextoDocumentoSociedad1.Name = "CCajaTextoDocumentoSociedad1"
        Me.CCajaTextoDocumentoSociedad1.Obligatorio = False
        Me.CCajaTextoDocumentoSociedad1.ObligatorioMensaje = ""
        Me.CCajaTextoDocumentoSociedad1.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDocumentoSociedad1.TabIndex = 14
        Me.CCajaTextoDocumentoSociedad1.Tamaño = 20
        Me.CCajaTextoDocumentoSociedad1.Texto = ""
        Me.CCajaTextoDocumentoSociedad1.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCheck1
        '
        Me.lblCheck1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheck1.ForeColor = System.Drawing.Color.DimGray
        Me.lblCheck1.Location = New System.Drawing.Point(16, 234)
        Me.lblCheck1.Name = "lblCheck1"
        Me.lblCheck1.Size = New System.Drawing.Size(196, 17)
        Me.lblCheck1.TabIndex = 15
        Me.lblCheck1.Text = "Periodo marcado 1"
        '
        'CCajaPeriodoCheck1
        '
        Me.CCajaPeriodoCheck1.Desde = ""
        Me.CCajaPeriodoCheck1.FechaMaxima = ""
        Me.CCajaPeriodoCheck1.FechaMinima = ""
        Me.CCajaPeriodoCheck1.Hasta = ""
        Me.CCajaPeriodoCheck1.Location = New System.Drawing.Point(216, 230)
        Me.CCajaPeriodoCheck1.Name = "CCajaPeriodoCheck1"
        Me.CCajaPeriodoCheck1.Obligatorio = False
        Me.CCajaPeriodoCheck1.ObligatorioMensaje = "Indique las fechas del periodo marcado."
        Me.CCajaPeriodoCheck1.Size = New System.Drawing.Size(330, 28)
        Me.CCajaPeriodoCheck1.TabIndex = 16
        '
        'lblCComboDescriptora2
        '
        Me.lblCComboDescriptora2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCComboDescriptora2.ForeColor = System.Drawing.Color.DimGray
        Me.lblCComboDescriptora2.Location = New System.Drawing.Point(16, 268)
        Me.lblCComboDescriptora2.Name = "lblCComboDescriptora2"
        Me.lblCComboDescriptora2.Size = New System.Drawing.Size(196, 17)
        Me.lblCComboDescriptora2.TabIndex = 17
        Me.lblCComboDescriptora2.Text = "Vínculo contractual 2"
        '
        'CComboDescriptora2
        '
        Me.CComboDescriptora2.Descriptora = RequiredSelector.DescriptorType.VinculoContractual
        Me.CComboDescriptora2.Location = New System.Drawing.Point(216, 264)
        Me.CComboDescriptora2.Name = "CComboDescriptora2"
        Me.CComboDescriptora2.Obligatorio = False
        Me.CComboDescriptora2.ObligatorioMensaje = ""
        Me.CComboDescriptora2.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptora2.TabIndex = 18
        Me.CComboDescriptora2.Valor = Nothing
        '
        'lblCCajaPeriodo2
        '
        Me.lblCCajaPeriodo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCajaPeriodo2.ForeColor = System.Drawing.Color.DimGray
        Me.lblCCajaPeriodo2.Location = New System.Drawing.Point(16, 299)
        Me.lblCCajaPeriodo2.Name = "lblCCajaPeriodo2"
        Me.lblCCajaPeriodo2.Size = New System.Drawing.Size(196, 17)
        Me.lblCCajaPeriodo2.TabIndex = 19
        Me.lblCCajaPeriodo2.Text = "Periodo 2"
        '
        'CCajaPeriodo2
        '
        Me.CCajaPeriodo2.Desde = ""
        Me.CCajaPeriodo2.FechaMaxima = ""
        Me.CCajaPeriodo2.FechaMinima = ""
        Me.CCajaPeriodo2.Hasta = ""
        Me.CCajaPeriodo2.Location = New System.Drawing.Point(216, 295)
        Me.CCajaPeriodo2.Name = "CCajaPeriodo2"
        Me.CCajaPeriodo2.Obligatorio = False
        Me.CCajaPeriodo2.ObligatorioMensaje = ""
        Me.CCajaPeriodo2.Size = New System.Drawing.Size(300, 28)
        Me.CCajaPeriodo2.TabIndex = 20
        '
        'lblDocumentoSociedad2
        '
        Me.lblDocumentoSociedad2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentoSociedad2.ForeColor = System.Drawing.Color.DimGray
        Me.lblDocumentoSociedad2.Location = New System.Drawing.Point(16, 333)
        Me.lblDocumentoSociedad2.Name = "lblDocumentoSociedad2"
        Me.lblDocumentoSociedad2.Size = New System.Drawing.Size(196, 17)
        Me.lblDocumentoSociedad2.TabIndex = 21
        Me.lblDocumentoSociedad2.Text = "Documento de la sociedad 2"
        '
        'CCajaTextoDocumentoSociedad2
        '
        Me.CCajaTextoDocumentoSociedad2.Location = New System.Drawing.Point(216, 329)
        Me.CCajaTextoDocumentoSociedad2.Name = "CCajaTextoDocumentoSociedad2"
        Me.CCajaTextoDocumentoSociedad2.Obligatorio = False
        Me.CCajaTextoDocumentoSociedad2.ObligatorioMensaje = ""
        Me.CCajaTextoDocumentoSociedad2.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDocumentoSociedad2.TabIndex = 22
        Me.CCajaTextoDocumentoSociedad2.Tamaño = 20
        Me.CCajaTextoDocumentoSociedad2.Texto = ""
        Me.CCajaTextoDocumentoSociedad2.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCheck2
        '
        Me.lblCheck2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheck2.ForeColor = System.Drawing.Color.DimGray
        Me.lblCheck2.Location = New System.Drawing.Point(16, 364)
        Me.lblCheck2.Name = "lblCheck2"
        Me.lblCheck2.Size = New System.Drawing.Size(196, 17)
        Me.lblCheck2.TabIndex = 23
        Me.lblCheck2.Text = "Periodo marcado 2"
        '
        'CCajaPeriodoCheck2
        '
        Me.CCajaPeriodoCheck2.Desde = ""
        Me.CCajaPeriodoCheck2.FechaMaxima = ""
        Me.CCajaPeriodoCheck2.FechaMinima = ""
        Me.CCajaPeriodoCheck2.Hasta = ""
        Me.CCajaPeriodoCheck2.Location = New System.Drawing.Point(216, 360)
        Me.CCajaPeriodoCheck2.Name = "CCajaPeriodoCheck2"
        Me.CCajaPeriodoCheck2.Obligatorio = False
        Me.CCajaPeriodoCheck2.ObligatorioMensaje = "Indique las fechas del periodo marcado."
        Me.CCajaPeriodoCheck2.Size = New System.Drawing.Size(330, 28)
        Me.CCajaPeriodoCheck2.TabIndex = 24
        '
        'lblCComboDescriptora3
        '
        Me.lblCComboDescriptora3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCComboDescriptora3.ForeColor = System.Drawing.Color.DimGray
        Me.lblCComboDescriptora3.Location = New System.Drawing.Point(16, 398)
        Me.lblCComboDescriptora3.Name = "lblCComboDescriptora3"
        Me.lblCComboDescriptora3.Size = New System.Drawing.Size(196, 17)
        Me.lblCComboDescriptora3.TabIndex = 25
        Me.lblCComboDescriptora3.Text = "Vínculo contractual 3"
        '
        'CComboDescriptora3
        '
        Me.CComboDescriptora3.Descriptora = RequiredSelector.DescriptorType.VinculoContractual
        Me.CComboDescriptora3.Location = New System.Drawing.Point(216, 394)
        Me.CComboDescriptora3.Name = "CComboDescriptora3"
        Me.CComboDescriptora3.Obligatorio = False
        Me.CComboDescriptora3.ObligatorioMensaje = ""
        Me.CComboDescriptora3.Size = New System.Drawing.Size(245, 25)
        Me.CComboDescriptora3.TabIndex = 26
        Me.CComboDescriptora3.Valor = Nothing
        '
        'lblCCajaPeriodo3
        '
        Me.lblCCajaPeriodo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCajaPeriodo3.ForeColor = System.Drawing.Color.DimGray
        Me.lblCCajaPeriodo3.Location = New System.Drawing.Point(16, 429)
        Me.lblCCajaPeriodo3.Name = "lblCCajaPeriodo3"
        Me.lblCCajaPeriodo3.Size = New System.Drawing.Size(196, 17)
        Me.lblCCajaPeriodo3.TabIndex = 27
        Me.lblCCajaPeriodo3.Text = "Periodo 3"
        '
        'CCajaPeriodo3
        '
        Me.CCajaPeriodo3.Desde = ""
        Me.CCajaPeriodo3.FechaMaxima = ""
        Me.CCajaPeriodo3.FechaMinima = ""
        Me.CCajaPeriodo3.Hasta = ""
        Me.CCajaPeriodo3.Location = New System.Drawing.Point(216, 425)
        Me.CCajaPeriodo3.Name = "CCajaPeriodo3"
        Me.CCajaPeriodo3.Obligatorio = False
        Me.CCajaPeriodo3.ObligatorioMensaje = ""
        Me.CCajaPeriodo3.Size = New System.Drawing.Size(300, 28)
        Me.CCajaPeriodo3.TabIndex = 28
        '
        'lblDocumentoSociedad3
        '
        Me.lblDocumentoSociedad3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentoSociedad3.ForeColor = System.Drawing.Color.DimGray
        Me.lblDocumentoSociedad3.Location = New System.Drawing.Point(16, 463)
        Me.lblDocumentoSociedad3.Name = "lblDocumentoSociedad3"
        Me.lblDocumentoSociedad3.Size = New System.Drawing.Size(196, 17)
        Me.lblDocumentoSociedad3.TabIndex = 29
        Me.lblDocumentoSociedad3.Text = "Documento de la sociedad 3"
        '
        'CCajaTextoDocumentoSociedad3
        '
        Me.CCajaTextoDocumentoSociedad3.Location = New System.Drawing.Point(216, 459)
        Me.CCajaTextoDocumentoSociedad3.Name = "CCajaTextoDocumentoSociedad3"
        Me.CCajaTextoDocumentoSociedad3.Obligatorio = False
        Me.CCajaTextoDocumentoSociedad3.ObligatorioMensaje = ""
        Me.CCajaTextoDocumentoSociedad3.Size = New System.Drawing.Size(300, 25)
        Me.CCajaTextoDocumentoSociedad3.TabIndex = 30
        Me.CCajaTextoDocumentoSociedad3.Tamaño = 20
        Me.CCajaTextoDocumentoSociedad3.Texto = ""
        Me.CCajaTextoDocumentoSociedad3.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'lblCheck3
        '
        Me.lblCheck3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheck3.ForeColor = System.Drawing.Color.DimGray
        Me.lblCheck3.Location = New System.Drawing.Point(16, 494)
        Me.lblCheck3.Name = "lblCheck3"
        Me.lblCheck3.Size = New System.Drawing.Size(196, 17)
        Me.lblCheck3.TabIndex = 31
        Me.lblCheck3.Text = "Periodo marcado 3"
        '
        'CCajaPeriodoCheck3
        '
        Me.CCajaPeriodoCheck3.Desde = ""
        Me.CCajaPeriodoCheck3.FechaMaxima = ""
        Me.CCajaPeriodoCheck3.FechaMinima = ""
        Me.CCajaPeriodoCheck3.Hasta = ""
        Me.CCajaPeriodoCheck3.Location = New System.Drawing.Point(216, 490)
        Me.CCajaPeriodoCheck3.Name = "CCajaPeriodoCheck3"
        Me.CCajaPeriodoCheck3.Obligatorio = False
        Me.CCajaPeriodoCheck3.ObligatorioMensaje = "Indique las fechas del periodo marcado."
        Me.CCajaPeriodoCheck3.Size = New System.Drawing.Size(330, 28)
        Me.CCajaPeriodoCheck3.TabIndex = 32
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CCajaPeriodoCheck3)
        Me.Panel1.Controls.Add(Me.lblCheck3)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumentoSociedad3)
        Me.Panel1.Controls.Add(Me.lblDocumentoSociedad3)
        Me.Panel1.Controls.Add(Me.CCajaPeriodo3)
        Me.Panel1.Controls.Add(Me.lblCCajaPeriodo3)
        Me.Panel1.Controls.Add(Me.CComboDescriptora3)
        Me.Panel1.Controls.Add(Me.lblCComboDescriptora3)
        Me.Panel1.Controls.Add(Me.CCajaPeriodoCheck2)
        Me.Panel1.Controls.Add(Me.lblCheck2)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumentoSociedad2)
        Me.Panel1.Controls.Add(Me.lblDocumentoSociedad2)
        Me.Panel1.Controls.Add(Me.CCajaPeriodo2)
        Me.Panel1.Controls.Add(Me.lblCCajaPeriodo2)
        Me.Panel1.Controls.Add(Me.CComboDescriptora2)
        Me.Panel1.Controls.Add(Me.lblCComboDescriptora2)
        Me.Panel1.Controls.Add(Me.CCajaPeriodoCheck1)
        Me.Panel1.Controls.Add(Me.lblCheck1)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumentoSociedad1)
        Me.Panel1.Controls.Add(Me.lblDocumentoSociedad1)
        Me.Panel1.Controls.Add(Me.CCajaPeriodo1)
        Me.Panel1.Controls.Add(Me.lblCCajaPeriodo1)
        Me.Panel1.Controls.Add(Me.CComboDescriptora1)
        Me.Panel1.Controls.Add(Me.lblCComboDescriptora1)
        Me.Panel1.Controls.Add(Me.CCajaTextoApellidos)
        Me.Panel1.Controls.Add(Me.lblApellidos)
        Me.Panel1.Controls.Add(Me.CCajaTextoNombre)
        Me.Panel1.Controls.Add(Me.lblNombre)
        Me.Panel1.Controls.Add(Me.CCajaTextoROACa1)
        Me.Panel1.Controls.Add(Me.lblROACa1)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumento1)
        Me.Panel1.Controls.Add(Me.lblDocumento1)
        Me.Panel1.Location = New System.Drawing.Point(15, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 528)
        Me.Panel1.TabIndex = 1
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(710, 608)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 33
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(830, 608)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 34
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'AuditorStaffCaptureForm
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(984, 658)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AuditorStaffCaptureForm"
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
    Friend WithEvents lblROACa1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoROACa1 As RequiredTextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoNombre As ValidatedTextBox
    Friend WithEvents lblApellidos As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoApellidos As ValidatedTextBox
    Friend WithEvents lblCComboDescriptora1 As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptora1 As RequiredSelector
    Friend WithEvents lblCCajaPeriodo1 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodo1 As DateRangeBox
    Friend WithEvents lblDocumentoSociedad1 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDocumentoSociedad1 As ValidatedTextBox
    Friend WithEvents lblCheck1 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodoCheck1 As OptionalDateRangeBox
    Friend WithEvents lblCComboDescriptora2 As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptora2 As RequiredSelector
    Friend WithEvents lblCCajaPeriodo2 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodo2 As DateRangeBox
    Friend WithEvents lblDocumentoSociedad2 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDocumentoSociedad2 As ValidatedTextBox
    Friend WithEvents lblCheck2 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodoCheck2 As OptionalDateRangeBox
    Friend WithEvents lblCComboDescriptora3 As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptora3 As RequiredSelector
    Friend WithEvents lblCCajaPeriodo3 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodo3 As DateRangeBox
    Friend WithEvents lblDocumentoSociedad3 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoDocumentoSociedad3 As ValidatedTextBox
    Friend WithEvents lblCheck3 As System.Windows.Forms.Label
    Friend WithEvents CCajaPeriodoCheck3 As OptionalDateRangeBox
End Class
