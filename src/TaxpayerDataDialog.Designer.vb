<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxpayerDataDialog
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
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CCajaTextoROACa1 = New NumericTextBox2()
        Me.CCajaTextoApellidos = New ValidatedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CCajaPeriodo1 = New DateRangeBox()
        Me.CCajaTextoDocumento1 = New DocumentInputBox()
        Me.CCajaTextoNombre = New ValidatedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblejercicio = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(635, 507)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 7
        Me.btnCancelar.Text = ""
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(515, 507)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = ""
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CCajaTextoROACa1)
        Me.Panel1.Controls.Add(Me.CCajaTextoApellidos)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CCajaPeriodo1)
        Me.Panel1.Controls.Add(Me.CCajaTextoDocumento1)
        Me.Panel1.Controls.Add(Me.CCajaTextoNombre)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(21, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 382)
        Me.Panel1.TabIndex = 0
        '
        'CCajaTextoROACa1
        '
        Me.CCajaTextoROACa1.Location = New System.Drawing.Point(179, 22)
        Me.CCajaTextoROACa1.Name = "CCajaTextoROACa1"
        Me.CCajaTextoROACa1.Obligatorio = True
        Me.CCajaTextoROACa1.ObligatorioMensaje = ""
        Me.CCajaTextoROACa1.Size = New System.Drawing.Size(76, 22)
        Me.CCajaTextoROACa1.TabIndex = 1
        Me.CCajaTextoROACa1.Texto = ""
        '
        'CCajaTextoApellidos
        '
        Me.CCajaTextoApellidos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoApellidos.Location = New System.Drawing.Point(182, 142)
        Me.CCajaTextoApellidos.Name = "CCajaTextoApellidos"
        Me.CCajaTextoApellidos.Obligatorio = True
        Me.CCajaTextoApellidos.ObligatorioMensaje = ""
        Me.CCajaTextoApellidos.Size = New System.Drawing.Size(526, 22)
        Me.CCajaTextoApellidos.TabIndex = 4
        Me.CCajaTextoApellidos.Tamaño = 255
        Me.CCajaTextoApellidos.Texto = ""
        Me.CCajaTextoApellidos.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(148, 33)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "PERIODO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 24)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = "APELLIDOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 24)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "NOMBRE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(12, 66)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(110, 24)
        Me.label2.TabIndex = 94
        Me.label2.Text = "NIF/NIE"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 24)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "ROAC"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CCajaPeriodo1
        '
        Me.CCajaPeriodo1.Desde = ""
        Me.CCajaPeriodo1.FechaMaxima = ""
        Me.CCajaPeriodo1.FechaMinima = ""
        Me.CCajaPeriodo1.Hasta = ""
        Me.CCajaPeriodo1.Location = New System.Drawing.Point(179, 204)
        Me.CCajaPeriodo1.Name = "CCajaPeriodo1"
        Me.CCajaPeriodo1.Obligatorio = True
        Me.CCajaPeriodo1.ObligatorioMensaje = ""
        Me.CCajaPeriodo1.Size = New System.Drawing.Size(479, 29)
        Me.CCajaPeriodo1.TabIndex = 5
        '
        'CCajaTextoDocumento1
        '
        Me.CCajaTextoDocumento1.ComboVisible = True
        Me.CCajaTextoDocumento1.Location = New System.Drawing.Point(179, 66)
        Me.CCajaTextoDocumento1.Name = "CCajaTextoDocumento1"
        Me.CCajaTextoDocumento1.Obligatorio = True
        Me.CCajaTextoDocumento1.ObligatorioMensaje = ""
        Me.CCajaTextoDocumento1.Size = New System.Drawing.Size(296, 25)
        Me.CCajaTextoDocumento1.TabIndex = 2
        Me.CCajaTextoDocumento1.Tamaño = 255
        Me.CCajaTextoDocumento1.Texto = ""
        Me.CCajaTextoDocumento1.TipoDocumentoMostrar = DocumentInputBox.DocumentType.NifNieAndId
        '
        'CCajaTextoNombre
        '
        Me.CCajaTextoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoNombre.Location = New System.Drawing.Point(182, 106)
        Me.CCajaTextoNombre.Name = "CCajaTextoNombre"
        Me.CCajaTextoNombre.Obligatorio = True
        Me.CCajaTextoNombre.ObligatorioMensaje = ""
        Me.CCajaTextoNombre.Size = New System.Drawing.Size(526, 22)
        Me.CCajaTextoNombre.TabIndex = 3
        Me.CCajaTextoNombre.Tamaño = 255
        Me.CCajaTextoNombre.Texto = ""
        Me.CCajaTextoNombre.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 313)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(635, 28)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "DECLARACION"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(19, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(730, 53)
        Me.lblTitulo.TabIndex = 6
        Me.lblTitulo.Text = "Nuevo Modelo 02"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblejercicio
        '
        Me.lblejercicio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblejercicio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblejercicio.ForeColor = System.Drawing.Color.DimGray
        Me.lblejercicio.Location = New System.Drawing.Point(19, 62)
        Me.lblejercicio.Name = "lblejercicio"
        Me.lblejercicio.Size = New System.Drawing.Size(728, 39)
        Me.lblejercicio.TabIndex = 46
        Me.lblejercicio.Text = "Ejercicio"
        Me.lblejercicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TaxpayerDataDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(761, 555)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.lblejercicio)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaxpayerDataDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lblejercicio As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoNombre As ValidatedTextBox
    Friend WithEvents CCajaTextoDocumento1 As DocumentInputBox
    Friend WithEvents CCajaPeriodo1 As DateRangeBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoApellidos As ValidatedTextBox
    Friend WithEvents CCajaTextoROACa1 As NumericTextBox2
End Class
