<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeeHoursPanel
    Inherits System.Windows.Forms.UserControl

    'Descartar reemplazos de UserControl anulando el método Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.CEtiquetaHoras = New CaptionControl
        Me.CEtiquetaH = New CaptionControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.UcCajaTextoNumericoHoras2 = New NumericTextBox
        Me.UcCajaTextoNumericoHoras1 = New NumericTextBox
        Me.UcCajaTextoNumericoHoras0 = New NumericTextBox
        Me.UcCajaTextoNumericoH2 = New NumericTextBox
        Me.UcCajaTextoNumericoH1 = New NumericTextBox
        Me.UcCajaTextoNumericoH0 = New NumericTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CEtiquetaHoras)
        Me.Panel3.Controls.Add(Me.CEtiquetaH)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoHoras2)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoHoras1)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoHoras0)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoH2)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoH1)
        Me.Panel3.Controls.Add(Me.UcCajaTextoNumericoH0)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Location = New System.Drawing.Point(3, 0)
        Me.Panel3.Name = ""
        Me.Panel3.Size = New System.Drawing.Size(785, 115)
        Me.Panel3.TabIndex = 121
        '
        'CEtiquetaHoras
        '
        Me.CEtiquetaHoras.FuenteTexto = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaHoras.Location = New System.Drawing.Point(641, 86)
        Me.CEtiquetaHoras.Name = ""
        Me.CEtiquetaHoras.Size = New System.Drawing.Size(138, 24)
        Me.CEtiquetaHoras.TabIndex = 140
        Me.CEtiquetaHoras.TabStop = False
        Me.CEtiquetaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CEtiquetaHoras.Texto = "1"
        '
        'CEtiquetaH
        '
        Me.CEtiquetaH.FuenteTexto = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEtiquetaH.Location = New System.Drawing.Point(508, 86)
        Me.CEtiquetaH.Name = ""
        Me.CEtiquetaH.Size = New System.Drawing.Size(136, 24)
        Me.CEtiquetaH.TabIndex = 139
        Me.CEtiquetaH.TabStop = False
        Me.CEtiquetaH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CEtiquetaH.Texto = "1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(455, 86)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(53, 21)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "Qūɷͣѭ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UcCajaTextoNumericoHoras2
        '
        Me.UcCajaTextoNumericoHoras2.Decimales = 2
        Me.UcCajaTextoNumericoHoras2.Location = New System.Drawing.Point(644, 64)
        Me.UcCajaTextoNumericoHoras2.Name = ""
        Me.UcCajaTextoNumericoHoras2.NumeroMaximo = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras2.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras2.Obligatorio = False
        Me.UcCajaTextoNumericoHoras2.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoHoras2.Size = New System.Drawing.Size(133, 26)
        Me.UcCajaTextoNumericoHoras2.TabIndex = 5
        Me.UcCajaTextoNumericoHoras2.Texto = "1"
        Me.UcCajaTextoNumericoHoras2.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'UcCajaTextoNumericoHoras1
        '
        Me.UcCajaTextoNumericoHoras1.Decimales = 2
        Me.UcCajaTextoNumericoHoras1.Location = New System.Drawing.Point(644, 43)
        Me.UcCajaTextoNumericoHoras1.Name = ""
        Me.UcCajaTextoNumericoHoras1.NumeroMaximo = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras1.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras1.Obligatorio = False
        Me.UcCajaTextoNumericoHoras1.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoHoras1.Size = New System.Drawing.Size(133, 26)
        Me.UcCajaTextoNumericoHoras1.TabIndex = 3
        Me.UcCajaTextoNumericoHoras1.Texto = "1"
        Me.UcCajaTextoNumericoHoras1.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'UcCajaTextoNumericoHoras0
        '
        Me.UcCajaTextoNumericoHoras0.Decimales = 2
        Me.UcCajaTextoNumericoHoras0.Location = New System.Drawing.Point(644, 21)
        Me.UcCajaTextoNumericoHoras0.Name = ""
        Me.UcCajaTextoNumericoHoras0.NumeroMaximo = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras0.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoHoras0.Obligatorio = False
        Me.UcCajaTextoNumericoHoras0.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoHoras0.Size = New System.Drawing.Size(133, 26)
        Me.UcCajaTextoNumericoHoras0.TabIndex = 1
        Me.UcCajaTextoNumericoHoras0.Texto = "1"
        Me.UcCajaTextoNumericoHoras0.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'UcCajaTextoNumericoH2
        '
        Me.UcCajaTextoNumericoH2.Decimales = 2
        Me.UcCajaTextoNumericoH2.Location = New System.Drawing.Point(510, 64)
        Me.UcCajaTextoNumericoH2.Name = ""
        Me.UcCajaTextoNumericoH2.NumeroMaximo = New Decimal(New Integer() {999999999, 0, 0, 131072})
        Me.UcCajaTextoNumericoH2.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoH2.Obligatorio = False
        Me.UcCajaTextoNumericoH2.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoH2.Size = New System.Drawing.Size(133, 26)
        Me.UcCajaTextoNumericoH2.TabIndex = 4
        Me.UcCajaTextoNumericoH2.Texto = "1"
        Me.UcCajaTextoNumericoH2.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'UcCajaTextoNumericoH1
        '
        Me.UcCajaTextoNumericoH1.Decimales = 2
        Me.UcCajaTextoNumericoH1.Location = New System.Drawing.Point(510, 43)
        Me.UcCajaTextoNumericoH1.Name = ""
        Me.UcCajaTextoNumericoH1.NumeroMaximo = New Decimal(New Integer() {999999999, 0, 0, 131072})
        Me.UcCajaTextoNumericoH1.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoH1.Obligatorio = False
        Me.UcCajaTextoNumericoH1.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoH1.Size = New System.Drawing.Size(133, 21)
        Me.UcCajaTextoNumericoH1.TabIndex = 2
        Me.UcCajaTextoNumericoH1.Texto = "1"
        Me.UcCajaTextoNumericoH1.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'UcCajaTextoNumericoH0
        '
        Me.UcCajaTextoNumericoH0.Decimales = 2
        Me.UcCajaTextoNumericoH0.Location = New System.Drawing.Point(510, 21)
        Me.UcCajaTextoNumericoH0.Name = ""
        Me.UcCajaTextoNumericoH0.NumeroMaximo = New Decimal(New Integer() {999999999, 0, 0, 131072})
        Me.UcCajaTextoNumericoH0.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumericoH0.Obligatorio = False
        Me.UcCajaTextoNumericoH0.ObligatorioMensaje = ""
        Me.UcCajaTextoNumericoH0.Size = New System.Drawing.Size(133, 21)
        Me.UcCajaTextoNumericoH0.TabIndex = 0
        Me.UcCajaTextoNumericoH0.Texto = "1"
        Me.UcCajaTextoNumericoH0.TipoNumero = NumericTextBox.NumberType.Decimales
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(644, 0)
        Me.Label26.Name = ""
        Me.Label26.Size = New System.Drawing.Size(133, 21)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "MūɱͣѲ"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(510, 0)
        Me.Label25.Name = ""
        Me.Label25.Size = New System.Drawing.Size(133, 21)
        Me.Label25.TabIndex = 131
        Me.Label25.Text = ""
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(2, 64)
        Me.Label24.Name = ""
        Me.Label24.Size = New System.Drawing.Size(512, 21)
        Me.Label24.TabIndex = 130
        Me.Label24.Text = "JŰɱͭѲ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(2, 42)
        Me.Label21.Name = ""
        Me.Label21.Size = New System.Drawing.Size(512, 21)
        Me.Label21.TabIndex = 129
        Me.Label21.Text = ""
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(2, 21)
        Me.Label23.Name = ""
        Me.Label23.Size = New System.Drawing.Size(512, 21)
        Me.Label23.TabIndex = 128
        Me.Label23.Text = ""
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FeeHoursPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel3)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(793, 118)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CEtiquetaH As CaptionControl
    Friend WithEvents UcCajaTextoNumericoHoras2 As NumericTextBox
    Friend WithEvents UcCajaTextoNumericoHoras1 As NumericTextBox
    Friend WithEvents UcCajaTextoNumericoHoras0 As NumericTextBox
    Friend WithEvents UcCajaTextoNumericoH2 As NumericTextBox
    Friend WithEvents UcCajaTextoNumericoH1 As NumericTextBox
    Friend WithEvents UcCajaTextoNumericoH0 As NumericTextBox
    Friend WithEvents CEtiquetaHoras As CaptionControl
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
