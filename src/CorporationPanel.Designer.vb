<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorporationPanel
    Inherits System.Windows.Forms.UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CorporationPanel))
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.chkCorporaciones = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CEtiquetaCN3 = New CaptionControl()
        Me.CEtiquetaCN2 = New CaptionControl()
        Me.CEtiquetaCN1 = New CaptionControl()
        Me.CEtiquetaC3 = New CaptionControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CEtiquetaC2 = New CaptionControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CEtiquetaC1 = New CaptionControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkModificar = New System.Windows.Forms.LinkLabel()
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
        Me.lblTitulo.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(9, 11)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = StringDecoder.DecodeString("")
        Me.lblTitulo.Size = New System.Drawing.Size(949, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCorporaciones
        '
        Me.chkCorporaciones.AutoSize = True
        Me.chkCorporaciones.Checked = True
        Me.chkCorporaciones.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCorporaciones.Enabled = False
        Me.chkCorporaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCorporaciones.Location = New System.Drawing.Point(48, 63)
        Me.chkCorporaciones.Name = StringDecoder.DecodeString("")
        Me.chkCorporaciones.Size = New System.Drawing.Size(12, 11)
        Me.chkCorporaciones.TabIndex = 17
        Me.chkCorporaciones.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(89, 24)
        Me.Label4.Name = StringDecoder.DecodeString("")
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 0, 100, 0)
        Me.Label4.Size = New System.Drawing.Size(803, 109)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CEtiquetaCN3)
        Me.Panel1.Controls.Add(Me.CEtiquetaCN2)
        Me.Panel1.Controls.Add(Me.CEtiquetaCN1)
        Me.Panel1.Controls.Add(Me.CEtiquetaC3)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CEtiquetaC2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CEtiquetaC1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkCorporaciones)
        Me.Panel1.Location = New System.Drawing.Point(9, 91)
        Me.Panel1.Name = StringDecoder.DecodeString("")
        Me.Panel1.Size = New System.Drawing.Size(949, 304)
        Me.Panel1.TabIndex = 54
        '
        'CEtiquetaCN3
        '
        Me.CEtiquetaCN3.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaCN3.Location = New System.Drawing.Point(898, 209)
        Me.CEtiquetaCN3.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaCN3.Size = New System.Drawing.Size(39, 24)
        Me.CEtiquetaCN3.TabIndex = 62
        Me.CEtiquetaCN3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaCN3.Texto = StringDecoder.DecodeString("")
        Me.CEtiquetaCN3.Visible = False
        '
        'CEtiquetaCN2
        '
        Me.CEtiquetaCN2.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaCN2.Location = New System.Drawing.Point(898, 179)
        Me.CEtiquetaCN2.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaCN2.Size = New System.Drawing.Size(39, 24)
        Me.CEtiquetaCN2.TabIndex = 61
        Me.CEtiquetaCN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaCN2.Texto = StringDecoder.DecodeString("")
        Me.CEtiquetaCN2.Visible = False
        '
        'CEtiquetaCN1
        '
        Me.CEtiquetaCN1.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaCN1.Location = New System.Drawing.Point(898, 149)
        Me.CEtiquetaCN1.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaCN1.Size = New System.Drawing.Size(39, 24)
        Me.CEtiquetaCN1.TabIndex = 60
        Me.CEtiquetaCN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaCN1.Texto = StringDecoder.DecodeString("")
        Me.CEtiquetaCN1.Visible = False
        '
        'CEtiquetaC3
        '
        Me.CEtiquetaC3.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaC3.Location = New System.Drawing.Point(190, 209)
        Me.CEtiquetaC3.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaC3.Size = New System.Drawing.Size(702, 24)
        Me.CEtiquetaC3.TabIndex = 59
        Me.CEtiquetaC3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaC3.Texto = StringDecoder.DecodeString("")
        Me.CEtiquetaC3.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 209)
        Me.Label3.Name = StringDecoder.DecodeString("")
        Me.Label3.Size = New System.Drawing.Size(872, 24)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = StringDecoder.DecodeString("")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'CEtiquetaC2
        '
        Me.CEtiquetaC2.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaC2.Location = New System.Drawing.Point(190, 179)
        Me.CEtiquetaC2.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaC2.Size = New System.Drawing.Size(702, 24)
        Me.CEtiquetaC2.TabIndex = 57
        Me.CEtiquetaC2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaC2.Texto = StringDecoder.DecodeString("")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 179)
        Me.Label2.Name = StringDecoder.DecodeString("")
        Me.Label2.Size = New System.Drawing.Size(872, 24)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = StringDecoder.DecodeString("")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaC1
        '
        Me.CEtiquetaC1.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaC1.Location = New System.Drawing.Point(190, 149)
        Me.CEtiquetaC1.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaC1.Size = New System.Drawing.Size(702, 24)
        Me.CEtiquetaC1.TabIndex = 55
        Me.CEtiquetaC1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaC1.Texto = StringDecoder.DecodeString("")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 149)
        Me.Label1.Name = StringDecoder.DecodeString("")
        Me.Label1.Size = New System.Drawing.Size(872, 24)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = StringDecoder.DecodeString("")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkModificar
        '
        Me.lnkModificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModificar.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkModificar.Image = CType(resources.GetObject(StringDecoder.DecodeString("")), System.Drawing.Image)
        Me.lnkModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkModificar.Location = New System.Drawing.Point(786, 64)
        Me.lnkModificar.Name = StringDecoder.DecodeString("")
        Me.lnkModificar.Size = New System.Drawing.Size(172, 24)
        Me.lnkModificar.TabIndex = 21
        Me.lnkModificar.TabStop = True
        Me.lnkModificar.Text = StringDecoder.DecodeString("")
        Me.lnkModificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CorporationPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.lnkModificar)
        Me.Name = StringDecoder.DecodeString("")
        Me.Size = New System.Drawing.Size(971, 430)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents chkCorporaciones As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnkModificar As System.Windows.Forms.LinkLabel
    Friend WithEvents CEtiquetaC3 As CaptionControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaC2 As CaptionControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaC1 As CaptionControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaCN3 As CaptionControl
    Friend WithEvents CEtiquetaCN2 As CaptionControl
    Friend WithEvents CEtiquetaCN1 As CaptionControl

End Class
