<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkEntryListControl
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
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CEtiquetaImporte = New App.Controls.CaptionControl
        Me.CEtiquetaHoras = New App.Controls.CaptionControl
        Me.CListview1 = New App.Controls.RecordListControl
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
        Me.lblTitulo.Font = New System.Drawing.Font(Global.App.Controls.My.Resources.Resources.TituloFuente, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(10, 13)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = Global.App.Controls.My.Resources.Resources.TituloNombre
        Me.lblTitulo.Size = New System.Drawing.Size(1006, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = Global.App.Controls.My.Resources.Resources.TituloTitulo
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 630)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1031, 19)
        Me.Panel2.TabIndex = 25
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
        Me.Panel1.Location = New System.Drawing.Point(10, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 34)
        Me.Panel1.TabIndex = 27
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font(Global.App.Controls.My.Resources.Resources.MensajesFuente, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(382, 5)
        Me.Label17.Name = Global.App.Controls.My.Resources.Resources.MensajesNombre
        Me.Label17.Size = New System.Drawing.Size(90, 23)
        Me.Label17.TabIndex = 144
        Me.Label17.Text = Global.App.Controls.My.Resources.Resources.LabelHoras
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(Global.App.Controls.My.Resources.Resources.MensajesFuente, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 5)
        Me.Label3.Name = Global.App.Controls.My.Resources.Resources.MensajesNombre
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = Global.App.Controls.My.Resources.Resources.LabelImporte
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CEtiquetaImporte
        '
        Me.CEtiquetaImporte.FuenteTexto = New System.Drawing.Font(Global.App.Controls.My.Resources.Resources.tituloCampoFuente, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaImporte.Location = New System.Drawing.Point(188, 5)
        Me.CEtiquetaImporte.Name = Global.App.Controls.My.Resources.Resources.EtiquetaImpoteNombre
        Me.CEtiquetaImporte.Size = New System.Drawing.Size(188, 21)
        Me.CEtiquetaImporte.TabIndex = 22
        Me.CEtiquetaImporte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaImporte.Texto = Global.App.Controls.My.Resources.Resources.CEtiquetaImporteTexto
        '
        'CEtiquetaHoras
        '
        Me.CEtiquetaHoras.FuenteTexto = New System.Drawing.Font(Global.App.Controls.My.Resources.Resources.tituloCampoFuente, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaHoras.Location = New System.Drawing.Point(478, 5)
        Me.CEtiquetaHoras.Name = Global.App.Controls.My.Resources.Resources.EtiquetaHorasNombre
        Me.CEtiquetaHoras.Size = New System.Drawing.Size(147, 21)
        Me.CEtiquetaHoras.TabIndex = 23
        Me.CEtiquetaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CEtiquetaHoras.Texto = Global.App.Controls.My.Resources.Resources.EtiquetaHorasTexto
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
        Me.CListview1.Location = New System.Drawing.Point(10, 109)
        Me.CListview1.Name = Global.App.Controls.My.Resources.Resources.ListviewNombre
        Me.CListview1.Size = New System.Drawing.Size(1006, 515)
        Me.CListview1.TabIndex = 26
        Me.CListview1.Titulo = Global.App.Controls.My.Resources.Resources.ListviewTitulo
        '
        'WorkEntryListControl
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CListview1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblTitulo)
        Me.Name = Global.App.Controls.My.Resources.Resources.UserControl
        Me.Size = New System.Drawing.Size(1031, 649)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CListview1 As App.Controls.RecordListControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaImporte As App.Controls.CaptionControl
    Friend WithEvents CEtiquetaHoras As App.Controls.CaptionControl
End Class
