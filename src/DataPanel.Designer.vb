<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnkModificar = New System.Windows.Forms.LinkLabel
        Me.CEtiquetaROAC = New CaptionControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.CEtiquetaTipoDocumento = New CaptionControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.CEtiquetaDocumento = New CaptionControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.CEtiquetaNombre = New CaptionControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.CEtiquetaApellidos = New CaptionControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.CEtiquetaEjercicio = New CaptionControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.CEtiquetadDesde = New CaptionControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.CEtiquetahasta = New CaptionControl
        Me.Label8 = New System.Windows.Forms.Label
        Me.CEtiquetaEmail = New CaptionControl
        Me.Label9 = New System.Windows.Forms.Label
        Me.CEtiquetaWeb = New CaptionControl
        Me.Label10 = New System.Windows.Forms.Label
        Me.CEtiquetaFax = New CaptionControl
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.lblTitulo.Font = New System.Drawing.Font("SanSerif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(9, 11)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(974, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Datos de identificación"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CEtiquetaROAC)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.CEtiquetaTipoDocumento)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CEtiquetaDocumento)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CEtiquetaNombre)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CEtiquetaApellidos)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CEtiquetaEjercicio)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CEtiquetadDesde)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.CEtiquetahasta)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CEtiquetaEmail)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CEtiquetaWeb)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.CEtiquetaFax)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(13, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(970, 320)
        Me.Panel1.TabIndex = 1
        '
        'CEtiquetaROAC
        '
        Me.CEtiquetaROAC.Location = New System.Drawing.Point(220, 12)
        Me.CEtiquetaROAC.Name = "CEtiquetaROAC"
        Me.CEtiquetaROAC.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaROAC.TabIndex = 2
        Me.CEtiquetaROAC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaROAC.Texto = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 24)
        Me.Label1.Text = "Código ROAC"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaTipoDocumento
        '
        Me.CEtiquetaTipoDocumento.Location = New System.Drawing.Point(220, 39)
        Me.CEtiquetaTipoDocumento.Name = "CEtiquetaTipoDocumento"
        Me.CEtiquetaTipoDocumento.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaTipoDocumento.TabIndex = 3
        Me.CEtiquetaTipoDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaTipoDocumento.Texto = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 24)
        Me.Label2.Text = "Tipo de documento"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaDocumento
        '
        Me.CEtiquetaDocumento.Location = New System.Drawing.Point(220, 66)
        Me.CEtiquetaDocumento.Name = "CEtiquetaDocumento"
        Me.CEtiquetaDocumento.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaDocumento.TabIndex = 4
        Me.CEtiquetaDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaDocumento.Texto = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(43, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 24)
        Me.Label3.Text = "Documento"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaNombre
        '
        Me.CEtiquetaNombre.Location = New System.Drawing.Point(220, 93)
        Me.CEtiquetaNombre.Name = "CEtiquetaNombre"
        Me.CEtiquetaNombre.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaNombre.TabIndex = 5
        Me.CEtiquetaNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaNombre.Texto = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(43, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 24)
        Me.Label4.Text = "Nombre o razón social"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaApellidos
        '
        Me.CEtiquetaApellidos.Location = New System.Drawing.Point(220, 120)
        Me.CEtiquetaApellidos.Name = "CEtiquetaApellidos"
        Me.CEtiquetaApellidos.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaApellidos.TabIndex = 6
        Me.CEtiquetaApellidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaApellidos.Texto = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 24)
        Me.Label5.Text = "Apellidos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaEjercicio
        '
        Me.CEtiquetaEjercicio.Location = New System.Drawing.Point(220, 147)
        Me.CEtiquetaEjercicio.Name = "CEtiquetaEjercicio"
        Me.CEtiquetaEjercicio.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaEjercicio.TabIndex = 7
        Me.CEtiquetaEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaEjercicio.Texto = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(43, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 24)
        Me.Label6.Text = "Ejercicio"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetadDesde
        '
        Me.CEtiquetadDesde.Location = New System.Drawing.Point(220, 174)
        Me.CEtiquetadDesde.Name = "CEtiquetadDesde"
        Me.CEtiquetadDesde.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetadDesde.TabIndex = 8
        Me.CEtiquetadDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetadDesde.Texto = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(43, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 24)
        Me.Label7.Text = "Desde"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetahasta
        '
        Me.CEtiquetahasta.Location = New System.Drawing.Point(220, 201)
        Me.CEtiquetahasta.Name = "CEtiquetahasta"
        Me.CEtiquetahasta.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetahasta.TabIndex = 9
        Me.CEtiquetahasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetahasta.Texto = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(43, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 24)
        Me.Label8.Text = "Hasta"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaEmail
        '
        Me.CEtiquetaEmail.Location = New System.Drawing.Point(220, 228)
        Me.CEtiquetaEmail.Name = "CEtiquetaEmail"
        Me.CEtiquetaEmail.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaEmail.TabIndex = 10
        Me.CEtiquetaEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaEmail.Texto = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(43, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 24)
        Me.Label9.Text = "Correo electrónico"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaWeb
        '
        Me.CEtiquetaWeb.Location = New System.Drawing.Point(220, 255)
        Me.CEtiquetaWeb.Name = "CEtiquetaWeb"
        Me.CEtiquetaWeb.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaWeb.TabIndex = 11
        Me.CEtiquetaWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaWeb.Texto = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(43, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 24)
        Me.Label10.Text = "Página web"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaFax
        '
        Me.CEtiquetaFax.Location = New System.Drawing.Point(220, 282)
        Me.CEtiquetaFax.Name = "CEtiquetaFax"
        Me.CEtiquetaFax.Size = New System.Drawing.Size(700, 24)
        Me.CEtiquetaFax.TabIndex = 12
        Me.CEtiquetaFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaFax.Texto = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(43, 282)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 24)
        Me.Label11.Text = "Fax"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkModificar
        '
        Me.lnkModificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModificar.Font = New System.Drawing.Font("SanSerif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkModificar.Location = New System.Drawing.Point(748, 64)
        Me.lnkModificar.Name = "lnkModificar"
        Me.lnkModificar.Size = New System.Drawing.Size(235, 24)
        Me.lnkModificar.TabIndex = 20
        Me.lnkModificar.TabStop = True
        Me.lnkModificar.Text = "Modificar datos de contacto"
        Me.lnkModificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.lnkModificar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Name = "DataPanel"
        Me.Size = New System.Drawing.Size(996, 421)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnkModificar As System.Windows.Forms.LinkLabel
    Friend WithEvents CEtiquetaROAC As CaptionControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaTipoDocumento As CaptionControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaDocumento As CaptionControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaNombre As CaptionControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaApellidos As CaptionControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaEjercicio As CaptionControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetadDesde As CaptionControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetahasta As CaptionControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaEmail As CaptionControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaWeb As CaptionControl
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaFax As CaptionControl
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
