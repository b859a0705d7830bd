<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeclarationsControl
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CEtiquetaImporte = New CaptionControl
        Me.CEtiquetaNoHoras = New CaptionControl
        Me.CEtiquetaHoras = New CaptionControl
        Me.CEtiquetaNoImporte = New CaptionControl
        Me.CListview1 = New RecordListControl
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
        Me.lblTitulo.Location = New System.Drawing.Point(11, 13)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = StringDecoder.DecodeString("")
        Me.lblTitulo.Size = New System.Drawing.Size(977, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 532)
        Me.Panel2.Name = StringDecoder.DecodeString("")
        Me.Panel2.Size = New System.Drawing.Size(999, 19)
        Me.Panel2.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CEtiquetaImporte)
        Me.Panel1.Controls.Add(Me.CEtiquetaNoHoras)
        Me.Panel1.Controls.Add(Me.CEtiquetaHoras)
        Me.Panel1.Controls.Add(Me.CEtiquetaNoImporte)
        Me.Panel1.Location = New System.Drawing.Point(11, 69)
        Me.Panel1.Name = StringDecoder.DecodeString("")
        Me.Panel1.Size = New System.Drawing.Size(976, 48)
        Me.Panel1.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(732, 0)
        Me.Label2.Name = StringDecoder.DecodeString("")
        Me.Label2.Size = New System.Drawing.Size(229, 17)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = StringDecoder.DecodeString("")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(503, -3)
        Me.Label1.Name = StringDecoder.DecodeString("")
        Me.Label1.Size = New System.Drawing.Size(223, 23)
        Me.Label1.TabIndex = 145
        Me.Label1.Text = StringDecoder.DecodeString("")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(256, -3)
        Me.Label17.Name = StringDecoder.DecodeString("")
        Me.Label17.Size = New System.Drawing.Size(231, 23)
        Me.Label17.TabIndex = 144
        Me.Label17.Text = StringDecoder.DecodeString("")
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 0)
        Me.Label3.Name = StringDecoder.DecodeString("")
        Me.Label3.Size = New System.Drawing.Size(206, 17)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = StringDecoder.DecodeString("")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaImporte
        '
        Me.CEtiquetaImporte.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaImporte.Location = New System.Drawing.Point(35, 20)
        Me.CEtiquetaImporte.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaImporte.Size = New System.Drawing.Size(188, 21)
        Me.CEtiquetaImporte.TabIndex = 22
        Me.CEtiquetaImporte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaImporte.Texto = StringDecoder.DecodeString("1")
        '
        'CEtiquetaNoHoras
        '
        Me.CEtiquetaNoHoras.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaNoHoras.Location = New System.Drawing.Point(735, 20)
        Me.CEtiquetaNoHoras.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaNoHoras.Size = New System.Drawing.Size(226, 21)
        Me.CEtiquetaNoHoras.TabIndex = 25
        Me.CEtiquetaNoHoras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaNoHoras.Texto = StringDecoder.DecodeString("1")
        '
        'CEtiquetaHoras
        '
        Me.CEtiquetaHoras.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaHoras.Location = New System.Drawing.Point(259, 20)
        Me.CEtiquetaHoras.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaHoras.Size = New System.Drawing.Size(228, 21)
        Me.CEtiquetaHoras.TabIndex = 23
        Me.CEtiquetaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaHoras.Texto = StringDecoder.DecodeString("1")
        '
        'CEtiquetaNoImporte
        '
        Me.CEtiquetaNoImporte.FuenteTexto = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaNoImporte.Location = New System.Drawing.Point(506, 20)
        Me.CEtiquetaNoImporte.Name = StringDecoder.DecodeString("")
        Me.CEtiquetaNoImporte.Size = New System.Drawing.Size(203, 21)
        Me.CEtiquetaNoImporte.TabIndex = 24
        Me.CEtiquetaNoImporte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaNoImporte.Texto = StringDecoder.DecodeString("1")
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
        Me.CListview1.Location = New System.Drawing.Point(11, 123)
        Me.CListview1.Name = StringDecoder.DecodeString("")
        Me.CListview1.Size = New System.Drawing.Size(976, 403)
        Me.CListview1.TabIndex = 21
        Me.CListview1.Titulo = StringDecoder.DecodeString("")
        '
        'DeclarationsControl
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
        Me.Size = New System.Drawing.Size(999, 551)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CListview1 As RecordListControl
#Region "Campos"
    Friend WithEvents CEtiquetaImporte As CaptionControl
    Friend WithEvents CEtiquetaHoras As CaptionControl
    Friend WithEvents CEtiquetaNoImporte As CaptionControl
    Friend WithEvents CEtiquetaNoHoras As CaptionControl
#End Region
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
