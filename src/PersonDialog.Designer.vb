<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonDialog))
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlfisica = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chk4 = New System.Windows.Forms.CheckBox
        Me.chk5 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.lbv5 = New System.Windows.Forms.Label
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.lbv4 = New System.Windows.Forms.Label
        Me.lbv1 = New System.Windows.Forms.Label
        Me.lbv3 = New System.Windows.Forms.Label
        Me.lbv2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CCajaTextoDocumento1 = New DocumentInputBox
        Me.CCajaTextoDomicilio = New ValidatedTextBox
        Me.CCajaTextoNombre = New ValidatedTextBox
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.pnlfisica.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.lblTitulo.Location = New System.Drawing.Point(16, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = StringDecoder.DecodeString("")
        Me.lblTitulo.Size = New System.Drawing.Size(823, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 16)
        Me.Label10.Name = StringDecoder.DecodeString("")
        Me.Label10.Size = New System.Drawing.Size(91, 22)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = StringDecoder.DecodeString("")
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 54)
        Me.Label12.Name = StringDecoder.DecodeString("")
        Me.Label12.Size = New System.Drawing.Size(131, 37)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = StringDecoder.DecodeString("")
        '
        'pnlfisica
        '
        Me.pnlfisica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlfisica.BackColor = System.Drawing.Color.White
        Me.pnlfisica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlfisica.Controls.Add(Me.GroupBox1)
        Me.pnlfisica.Controls.Add(Me.Label1)
        Me.pnlfisica.Controls.Add(Me.Label11)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoDocumento1)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoDomicilio)
        Me.pnlfisica.Controls.Add(Me.CCajaTextoNombre)
        Me.pnlfisica.Controls.Add(Me.Label10)
        Me.pnlfisica.Controls.Add(Me.Label12)
        Me.pnlfisica.Location = New System.Drawing.Point(16, 74)
        Me.pnlfisica.Name = StringDecoder.DecodeString("")
        Me.pnlfisica.Size = New System.Drawing.Size(823, 548)
        Me.pnlfisica.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.chk4)
        Me.GroupBox1.Controls.Add(Me.chk5)
        Me.GroupBox1.Controls.Add(Me.chk3)
        Me.GroupBox1.Controls.Add(Me.lbv5)
        Me.GroupBox1.Controls.Add(Me.chk2)
        Me.GroupBox1.Controls.Add(Me.chk1)
        Me.GroupBox1.Controls.Add(Me.lbv4)
        Me.GroupBox1.Controls.Add(Me.lbv1)
        Me.GroupBox1.Controls.Add(Me.lbv3)
        Me.GroupBox1.Controls.Add(Me.lbv2)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 114)
        Me.GroupBox1.Name = StringDecoder.DecodeString("")
        Me.GroupBox1.Size = New System.Drawing.Size(782, 382)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Location = New System.Drawing.Point(8, 237)
        Me.chk4.Name = StringDecoder.DecodeString("gūɩ̵")
        Me.chk4.Size = New System.Drawing.Size(15, 14)
        Me.chk4.TabIndex = 7
        Me.chk4.Tag = StringDecoder.DecodeString("5")
        Me.chk4.UseVisualStyleBackColor = True
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Location = New System.Drawing.Point(8, 282)
        Me.chk5.Name = StringDecoder.DecodeString("gūɩ̴")
        Me.chk5.Size = New System.Drawing.Size(15, 14)
        Me.chk5.TabIndex = 9
        Me.chk5.Tag = StringDecoder.DecodeString("4")
        Me.chk5.UseVisualStyleBackColor = True
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Location = New System.Drawing.Point(8, 160)
        Me.chk3.Name = StringDecoder.DecodeString("gūɩ̲")
        Me.chk3.Size = New System.Drawing.Size(15, 14)
        Me.chk3.TabIndex = 5
        Me.chk3.Tag = StringDecoder.DecodeString("2")
        Me.chk3.UseVisualStyleBackColor = True
        '
        'lbv5
        '
        Me.lbv5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbv5.BackColor = System.Drawing.Color.White
        Me.lbv5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbv5.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbv5.Location = New System.Drawing.Point(38, 263)
        Me.lbv5.Name = StringDecoder.DecodeString("hšɴ̴")
        Me.lbv5.Size = New System.Drawing.Size(730, 116)
        Me.lbv5.TabIndex = 10
        Me.lbv5.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.lbv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Location = New System.Drawing.Point(8, 105)
        Me.chk2.Name = StringDecoder.DecodeString("gūɩ̳")
        Me.chk2.Size = New System.Drawing.Size(15, 14)
        Me.chk2.TabIndex = 3
        Me.chk2.Tag = StringDecoder.DecodeString("3")
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Location = New System.Drawing.Point(8, 34)
        Me.chk1.Name = StringDecoder.DecodeString("gūɩ̰")
        Me.chk1.Size = New System.Drawing.Size(15, 14)
        Me.chk1.TabIndex = 1
        Me.chk1.Tag = StringDecoder.DecodeString("0")
        Me.chk1.UseVisualStyleBackColor = True
        '
        'lbv4
        '
        Me.lbv4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbv4.BackColor = System.Drawing.Color.White
        Me.lbv4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbv4.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbv4.Location = New System.Drawing.Point(38, 222)
        Me.lbv4.Name = StringDecoder.DecodeString("hšɴ̵")
        Me.lbv4.Size = New System.Drawing.Size(730, 41)
        Me.lbv4.TabIndex = 8
        Me.lbv4.Text = StringDecoder.DecodeString("")
        Me.lbv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbv1
        '
        Me.lbv1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbv1.BackColor = System.Drawing.Color.White
        Me.lbv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbv1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbv1.Location = New System.Drawing.Point(38, 16)
        Me.lbv1.Name = StringDecoder.DecodeString("hšɴ̰")
        Me.lbv1.Size = New System.Drawing.Size(730, 80)
        Me.lbv1.TabIndex = 2
        Me.lbv1.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.lbv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbv3
        '
        Me.lbv3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbv3.BackColor = System.Drawing.Color.White
        Me.lbv3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbv3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbv3.Location = New System.Drawing.Point(38, 145)
        Me.lbv3.Name = StringDecoder.DecodeString("hšɴ̲")
        Me.lbv3.Size = New System.Drawing.Size(730, 77)
        Me.lbv3.TabIndex = 6
        Me.lbv3.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.lbv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbv2
        '
        Me.lbv2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbv2.BackColor = System.Drawing.Color.White
        Me.lbv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbv2.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbv2.Location = New System.Drawing.Point(38, 96)
        Me.lbv2.Name = StringDecoder.DecodeString("hšɴ̳")
        Me.lbv2.Size = New System.Drawing.Size(730, 49)
        Me.lbv2.TabIndex = 4
        Me.lbv2.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.lbv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(13, 91)
        Me.Label1.Name = StringDecoder.DecodeString("")
        Me.Label1.Size = New System.Drawing.Size(504, 22)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = StringDecoder.DecodeString("")
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 511)
        Me.Label11.Name = StringDecoder.DecodeString("")
        Me.Label11.Size = New System.Drawing.Size(77, 23)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = StringDecoder.DecodeString("")
        '
        'CCajaTextoDocumento1
        '
        Me.CCajaTextoDocumento1.ComboVisible = True
        Me.CCajaTextoDocumento1.Location = New System.Drawing.Point(160, 13)
        Me.CCajaTextoDocumento1.Name = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.Obligatorio = True
        Me.CCajaTextoDocumento1.ObligatorioMensaje = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.Size = New System.Drawing.Size(268, 25)
        Me.CCajaTextoDocumento1.TabIndex = 3
        Me.CCajaTextoDocumento1.Tamaño = 255
        Me.CCajaTextoDocumento1.Texto = StringDecoder.DecodeString("")
        Me.CCajaTextoDocumento1.TipoDocumentoMostrar = DocumentInputBox.DocumentType.Todos
        '
        'CCajaTextoDomicilio
        '
        Me.CCajaTextoDomicilio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoDomicilio.Location = New System.Drawing.Point(90, 511)
        Me.CCajaTextoDomicilio.Name = StringDecoder.DecodeString("")
        Me.CCajaTextoDomicilio.Obligatorio = True
        Me.CCajaTextoDomicilio.ObligatorioMensaje = StringDecoder.DecodeString("")
        Me.CCajaTextoDomicilio.Size = New System.Drawing.Size(694, 23)
        Me.CCajaTextoDomicilio.TabIndex = 9
        Me.CCajaTextoDomicilio.Tamaño = 255
        Me.CCajaTextoDomicilio.Texto = StringDecoder.DecodeString("")
        Me.CCajaTextoDomicilio.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoNombre
        '
        Me.CCajaTextoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoNombre.Location = New System.Drawing.Point(160, 54)
        Me.CCajaTextoNombre.Name = StringDecoder.DecodeString("")
        Me.CCajaTextoNombre.Obligatorio = True
        Me.CCajaTextoNombre.ObligatorioMensaje = StringDecoder.DecodeString("")
        Me.CCajaTextoNombre.Size = New System.Drawing.Size(638, 23)
        Me.CCajaTextoNombre.TabIndex = 5
        Me.CCajaTextoNombre.Tamaño = 255
        Me.CCajaTextoNombre.Texto = StringDecoder.DecodeString("")
        Me.CCajaTextoNombre.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(711, 628)
        Me.btnCancelar.Name = StringDecoder.DecodeString("")
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 11
        Me.btnCancelar.Text = StringDecoder.DecodeString("")
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(591, 628)
        Me.btnAceptar.Name = StringDecoder.DecodeString("")
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.Text = StringDecoder.DecodeString("")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'PersonDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(848, 699)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.pnlfisica)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringDecoder.DecodeString("")
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringDecoder.DecodeString("")
        Me.pnlfisica.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlfisica As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents CCajaTextoDomicilio As ValidatedTextBox
    Friend WithEvents CCajaTextoNombre As ValidatedTextBox
    Friend WithEvents CCajaTextoDocumento1 As DocumentInputBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents lbv5 As System.Windows.Forms.Label
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbv4 As System.Windows.Forms.Label
    Friend WithEvents lbv1 As System.Windows.Forms.Label
    Friend WithEvents lbv3 As System.Windows.Forms.Label
    Friend WithEvents lbv2 As System.Windows.Forms.Label
End Class
