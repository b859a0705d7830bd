<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SummaryPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SummaryPanel))
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkTrasparencia = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CEtiquetaInternet = New CaptionControl
        Me.CEtiquetaVigencia = New CaptionControl
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lnkModificar = New System.Windows.Forms.LinkLabel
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
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(974, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Control principal"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("SanSerif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(834, 65)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTrasparencia
        '
        Me.chkTrasparencia.AutoSize = True
        Me.chkTrasparencia.Checked = True
        Me.chkTrasparencia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrasparencia.Enabled = False
        Me.chkTrasparencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTrasparencia.Location = New System.Drawing.Point(46, 92)
        Me.chkTrasparencia.Name = "chkTrasparencia"
        Me.chkTrasparencia.Size = New System.Drawing.Size(12, 11)
        Me.chkTrasparencia.TabIndex = 59
        Me.chkTrasparencia.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkTrasparencia)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CEtiquetaInternet)
        Me.Panel1.Controls.Add(Me.CEtiquetaVigencia)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(13, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(970, 274)
        Me.Panel1.TabIndex = 61
        '
        'CEtiquetaInternet
        '
        Me.CEtiquetaInternet.FuenteTexto = New System.Drawing.Font("SanSerif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaInternet.Location = New System.Drawing.Point(202, 151)
        Me.CEtiquetaInternet.Name = "CEtiquetaInternet"
        Me.CEtiquetaInternet.Size = New System.Drawing.Size(749, 24)
        Me.CEtiquetaInternet.TabIndex = 39
        Me.CEtiquetaInternet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaInternet.Texto = "Texto Etiqueta"
        '
        'CEtiquetaVigencia
        '
        Me.CEtiquetaVigencia.FuenteTexto = New System.Drawing.Font("SanSerif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaVigencia.Location = New System.Drawing.Point(201, 181)
        Me.CEtiquetaVigencia.Name = "CEtiquetaVigencia"
        Me.CEtiquetaVigencia.Size = New System.Drawing.Size(108, 24)
        Me.CEtiquetaVigencia.TabIndex = 38
        Me.CEtiquetaVigencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CEtiquetaVigencia.Texto = "Texto Etiqueta"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 181)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 24)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Vigencia"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("SanSerif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(43, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(162, 30)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Atencion al publico (Internet)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkModificar
        '
        Me.lnkModificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModificar.Font = New System.Drawing.Font("SanSerif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkModificar.Image = CType(resources.GetObject("lnkModificar.Image"), System.Drawing.Image)
        Me.lnkModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkModificar.Location = New System.Drawing.Point(748, 64)
        Me.lnkModificar.Name = "lnkModificar"
        Me.lnkModificar.Size = New System.Drawing.Size(235, 24)
        Me.lnkModificar.TabIndex = 20
        Me.lnkModificar.TabStop = True
        Me.lnkModificar.Text = "Modificar Oficina de Expedicion"
        Me.lnkModificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SummaryPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Beige
        Me.Controls.Add(Me.lnkModificar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Name = "SummaryPanel"
        Me.Size = New System.Drawing.Size(996, 421)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkTrasparencia As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnkModificar As System.Windows.Forms.LinkLabel
    Friend WithEvents CEtiquetaInternet As CaptionControl
    Friend WithEvents CEtiquetaVigencia As CaptionControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
