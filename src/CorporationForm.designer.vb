<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorporationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CorporationForm))
        Me.cbCorporacion3 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbCorporacion2 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbCorporacion1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.chkCorporacion = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbCorporacion3
        '
        Me.cbCorporacion3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCorporacion3.BackColor = System.Drawing.Color.Gainsboro
        Me.cbCorporacion3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCorporacion3.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCorporacion3.ForeColor = System.Drawing.Color.DimGray
        Me.cbCorporacion3.FormattingEnabled = True
        Me.cbCorporacion3.Location = New System.Drawing.Point(125, 197)
        Me.cbCorporacion3.Name = StringDecoder.DecodeString("")
        Me.cbCorporacion3.Size = New System.Drawing.Size(770, 21)
        Me.cbCorporacion3.TabIndex = 9
        Me.cbCorporacion3.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(19, 205)
        Me.Label7.Name = StringDecoder.DecodeString("")
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = StringDecoder.DecodeString("")
        Me.Label7.Visible = False
        '
        'cbCorporacion2
        '
        Me.cbCorporacion2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCorporacion2.BackColor = System.Drawing.Color.Gainsboro
        Me.cbCorporacion2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCorporacion2.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCorporacion2.ForeColor = System.Drawing.Color.DimGray
        Me.cbCorporacion2.FormattingEnabled = True
        Me.cbCorporacion2.Location = New System.Drawing.Point(125, 163)
        Me.cbCorporacion2.Name = StringDecoder.DecodeString("")
        Me.cbCorporacion2.Size = New System.Drawing.Size(770, 21)
        Me.cbCorporacion2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(19, 171)
        Me.Label4.Name = StringDecoder.DecodeString("")
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = StringDecoder.DecodeString("")
        '
        'cbCorporacion1
        '
        Me.cbCorporacion1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCorporacion1.BackColor = System.Drawing.Color.Gainsboro
        Me.cbCorporacion1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCorporacion1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCorporacion1.ForeColor = System.Drawing.Color.DimGray
        Me.cbCorporacion1.FormattingEnabled = True
        Me.cbCorporacion1.Location = New System.Drawing.Point(125, 129)
        Me.cbCorporacion1.Name = StringDecoder.DecodeString("")
        Me.cbCorporacion1.Size = New System.Drawing.Size(770, 21)
        Me.cbCorporacion1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(19, 137)
        Me.Label2.Name = StringDecoder.DecodeString("")
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = StringDecoder.DecodeString("")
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
        Me.lblTitulo.Location = New System.Drawing.Point(14, 18)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = StringDecoder.DecodeString("")
        Me.lblTitulo.Size = New System.Drawing.Size(912, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = StringDecoder.DecodeString("")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(708, 395)
        Me.btnAceptar.Name = StringDecoder.DecodeString("")
        Me.btnAceptar.Size = New System.Drawing.Size(100, 36)
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.Text = StringDecoder.DecodeString("")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(814, 395)
        Me.btnCancelar.Name = StringDecoder.DecodeString("")
        Me.btnCancelar.Size = New System.Drawing.Size(100, 36)
        Me.btnCancelar.TabIndex = 11
        Me.btnCancelar.Text = StringDecoder.DecodeString("")
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'chkCorporacion
        '
        Me.chkCorporacion.AutoSize = True
        Me.chkCorporacion.Checked = True
        Me.chkCorporacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCorporacion.Location = New System.Drawing.Point(31, 42)
        Me.chkCorporacion.Name = StringDecoder.DecodeString("")
        Me.chkCorporacion.Size = New System.Drawing.Size(15, 14)
        Me.chkCorporacion.TabIndex = 2
        Me.chkCorporacion.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font(StringDecoder.DecodeString(""), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(67, 10)
        Me.Label1.Name = StringDecoder.DecodeString("")
        Me.Label1.Size = New System.Drawing.Size(828, 100)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = resources.GetString(StringDecoder.DecodeString(""))
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chkCorporacion)
        Me.Panel1.Controls.Add(Me.cbCorporacion1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cbCorporacion2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cbCorporacion3)
        Me.Panel1.Location = New System.Drawing.Point(14, 83)
        Me.Panel1.Name = StringDecoder.DecodeString("")
        Me.Panel1.Size = New System.Drawing.Size(913, 286)
        Me.Panel1.TabIndex = 1
        '
        'CorporationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(938, 455)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringDecoder.DecodeString("")
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringDecoder.DecodeString("")
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbCorporacion3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbCorporacion2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbCorporacion1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents chkCorporacion As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
