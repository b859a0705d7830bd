<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordPanel))
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lnkModificar = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CEtiquetaInfoCodigo = New App.Controls.CaptionControl
        Me.CEtiquetaLugar = New App.Controls.CaptionControl
        Me.CEtiquetafecha = New App.Controls.CaptionControl
        Me.CEtiquetaInfo = New App.Controls.CaptionControl
        Me.CListview1 = New App.Controls.RecordListControl
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(9, 11)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(999, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "DNSDSD"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 37)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Tipo de oficio:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 30)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Lugar:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(242, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Fecha:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 520)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1022, 22)
        Me.Panel3.TabIndex = 22
        '
        'lnkModificar
        '
        Me.lnkModificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModificar.BackColor = System.Drawing.Color.Beige
        Me.lnkModificar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkModificar.Image = CType(resources.GetObject("lnkModificar.Image"), System.Drawing.Image)
        Me.lnkModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkModificar.Location = New System.Drawing.Point(846, 64)
        Me.lnkModificar.Name = "lnkModificar"
        Me.lnkModificar.Size = New System.Drawing.Size(162, 24)
        Me.lnkModificar.TabIndex = 23
        Me.lnkModificar.TabStop = True
        Me.lnkModificar.Text = "Modificar datos del oficio"
        Me.lnkModificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CEtiquetaInfoCodigo)
        Me.Panel1.Controls.Add(Me.CEtiquetaLugar)
        Me.Panel1.Controls.Add(Me.CEtiquetafecha)
        Me.Panel1.Controls.Add(Me.CEtiquetaInfo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(9, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 113)
        Me.Panel1.TabIndex = 24
        '
        'CEtiquetaInfoCodigo
        '
        Me.CEtiquetaInfoCodigo.FuenteTexto = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaInfoCodigo.Location = New System.Drawing.Point(418, 76)
        Me.CEtiquetaInfoCodigo.Name = "CEtiquetaInfoCodigo"
        Me.CEtiquetaInfoCodigo.Size = New System.Drawing.Size(35, 24)
        Me.CEtiquetaInfoCodigo.TabIndex = 34
        Me.CEtiquetaInfoCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaInfoCodigo.Texto = "-"
        Me.CEtiquetaInfoCodigo.Visible = False
        '
        'CEtiquetaLugar
        '
        Me.CEtiquetaLugar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CEtiquetaLugar.FuenteTexto = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaLugar.Location = New System.Drawing.Point(266, 47)
        Me.CEtiquetaLugar.Name = "CEtiquetaLugar"
        Me.CEtiquetaLugar.Size = New System.Drawing.Size(732, 23)
        Me.CEtiquetaLugar.TabIndex = 33
        Me.CEtiquetaLugar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaLugar.Texto = "-"
        '
        'CEtiquetafecha
        '
        Me.CEtiquetafecha.FuenteTexto = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetafecha.Location = New System.Drawing.Point(266, 77)
        Me.CEtiquetafecha.Name = "CEtiquetafecha"
        Me.CEtiquetafecha.Size = New System.Drawing.Size(100, 24)
        Me.CEtiquetafecha.TabIndex = 32
        Me.CEtiquetafecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetafecha.Texto = "-"
        '
        'CEtiquetaInfo
        '
        Me.CEtiquetaInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CEtiquetaInfo.AutoSize = True
        Me.CEtiquetaInfo.FuenteTexto = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaInfo.Location = New System.Drawing.Point(266, 10)
        Me.CEtiquetaInfo.Name = "CEtiquetaInfo"
        Me.CEtiquetaInfo.Size = New System.Drawing.Size(691, 24)
        Me.CEtiquetaInfo.TabIndex = 31
        Me.CEtiquetaInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaInfo.Texto = "-"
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
        Me.CListview1.Location = New System.Drawing.Point(9, 210)
        Me.CListview1.Name = "CListview1"
        Me.CListview1.Size = New System.Drawing.Size(999, 304)
        Me.CListview1.TabIndex = 25
        Me.CListview1.Titulo = "Relación de descripcion"
        '
        'RecordPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.CListview1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lnkModificar)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblTitulo)
        Me.Name = "co"
        Me.Size = New System.Drawing.Size(1022, 542)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lnkModificar As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CEtiquetaLugar As CaptionControl
    Friend WithEvents CEtiquetafecha As CaptionControl
    Friend WithEvents CEtiquetaInfo As CaptionControl
    Friend WithEvents CEtiquetaInfoCodigo As CaptionControl
    Friend WithEvents CListview1 As RecordListControl

End Class
