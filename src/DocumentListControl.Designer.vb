<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentListControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CEtiquetaImporte = New CaptionControl()
        Me.CEtiquetaHoras = New CaptionControl()
        Me.CListview1 = New RecordListControl()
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
        Me.lblTitulo.Size = New System.Drawing.Size(986, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 534)
        Me.Panel2.Name = StringDecoder.DecodeString("")
        Me.Panel2.Size = New System.Drawing.Size(1011, 17)
        Me.Panel2.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CEtiquetaImporte)
        Me.Panel1.Controls.Add(Me.CEtiquetaHoras)
        Me.Panel1.Location = New System.Drawing.Point(9, 67)
        Me.Panel1.Name = StringDecoder.DecodeString("")
        Me.Panel1.Size = New System.Drawing.Size(986, 26)
        Me.Panel1.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(382, 2)
        Me.Label17.Name = StringDecoder.DecodeString("")
        Me.Label17.Size = New System.Drawing.Size(90, 23)
        Me.Label17.TabIndex = 144
        Me.Label17.Text = StringDecoder.DecodeString("")
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 2)
        Me.Label3.Name = StringDecoder.DecodeString("")
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = StringDecoder.DecodeString("")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaImporte
        '
        Me.CEtiquetaImporte.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaImporte.Location = New System.Drawing.Point(188, 2)
        Me.CEtiquetaImporte.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaImporte.Size = New System.Drawing.Size(188, 21)
        Me.CEtiquetaImporte.TabIndex = 22
        Me.CEtiquetaImporte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaImporte.Texto = StringDecoder.DecodeString("1")
        '
        'CEtiquetaHoras
        '
        Me.CEtiquetaHoras.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaHoras.Location = New System.Drawing.Point(478, 2)
        Me.CEtiquetaHoras.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaHoras.Size = New System.Drawing.Size(147, 21)
        Me.CEtiquetaHoras.TabIndex = 23
        Me.CEtiquetaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaHoras.Texto = StringDecoder.DecodeString("1")
        '
        'CListview1
        '
        Me.CListview1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CListview1.AutoScroll = True
        Me.CListview1.Link_Editar = True
        Me.CListview1.Link_Eliminar = True
        Me.CListview1.Link_EliminarTodod = True
        Me.CListview1.Link_Insertar = True
        Me.CListview1.Location = New System.Drawing.Point(9, 99)
        Me.CListview1.Name = StringDecoder.DecodeString("")
        Me.CListview1.Size = New System.Drawing.Size(986, 421)
        Me.CListview1.TabIndex = 27
        Me.CListview1.Titulo = StringDecoder.DecodeString("")
        '
        'DocumentListControl
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CListview1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblTitulo)
        Me.Name = StringDecoder.DecodeString("")
        Me.Size = New System.Drawing.Size(1011, 551)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CListview1 As RecordListControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaImporte As CaptionControl
    Friend WithEvents CEtiquetaHoras As CaptionControl

End Class
