<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuditPanel
	Inherits System.Windows.Forms.UserControl

	'AuditPanel reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CCajaTextoROAC5 = New Global.App.Controls.CodeTextBox
        Me.CCajaTextoROAC4 = New Global.App.Controls.CodeTextBox
        Me.CCajaTextoROAC3 = New Global.App.Controls.CodeTextBox
        Me.CCajaTextoROAC2 = New Global.App.Controls.CodeTextBox
        Me.CCajaTextoROAC1 = New Global.App.Controls.CodeTextBox
        Me.CCajaTexto5 = New Global.App.Controls.ValidatedTextBox
        Me.CCajaTexto4 = New Global.App.Controls.ValidatedTextBox
        Me.CCajaTexto3 = New Global.App.Controls.ValidatedTextBox
        Me.CCajaTexto2 = New Global.App.Controls.ValidatedTextBox
        Me.CCajaTexto1 = New Global.App.Controls.ValidatedTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkCoauditoria = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CCajaTextoROAC5)
        Me.Panel1.Controls.Add(Me.CCajaTextoROAC4)
        Me.Panel1.Controls.Add(Me.CCajaTextoROAC3)
        Me.Panel1.Controls.Add(Me.CCajaTextoROAC2)
        Me.Panel1.Controls.Add(Me.CCajaTextoROAC1)
        Me.Panel1.Controls.Add(Me.CCajaTexto5)
        Me.Panel1.Controls.Add(Me.CCajaTexto4)
        Me.Panel1.Controls.Add(Me.CCajaTexto3)
        Me.Panel1.Controls.Add(Me.CCajaTexto2)
        Me.Panel1.Controls.Add(Me.CCajaTexto1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Location = New System.Drawing.Point(18, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 120)
        Me.Panel1.TabIndex = 111
        '
        'CCajaTextoROAC5
        '
        Me.CCajaTextoROAC5.Enabled = False
        Me.CCajaTextoROAC5.Location = New System.Drawing.Point(3, 94)
        Me.CCajaTextoROAC5.Name = "CCajaTextoROAC5"
        Me.CCajaTextoROAC5.Obligatorio = False
        Me.CCajaTextoROAC5.ObligatorioMensaje = ""
        Me.CCajaTextoROAC5.Size = New System.Drawing.Size(97, 23)
        Me.CCajaTextoROAC5.TabIndex = 9
        Me.CCajaTextoROAC5.TabStop = False
        Me.CCajaTextoROAC5.Texto = ""
        '
        'CCajaTextoROAC4
        '
        Me.CCajaTextoROAC4.Enabled = False
        Me.CCajaTextoROAC4.Location = New System.Drawing.Point(3, 77)
        Me.CCajaTextoROAC4.Name = "CCajaTextoROAC4"
        Me.CCajaTextoROAC4.Obligatorio = False
        Me.CCajaTextoROAC4.ObligatorioMensaje = ""
        Me.CCajaTextoROAC4.Size = New System.Drawing.Size(97, 23)
        Me.CCajaTextoROAC4.TabIndex = 7
        Me.CCajaTextoROAC4.Texto = ""
        '
        'CCajaTextoROAC3
        '
        Me.CCajaTextoROAC3.Enabled = False
        Me.CCajaTextoROAC3.Location = New System.Drawing.Point(3, 61)
        Me.CCajaTextoROAC3.Name = "CCajaTextoROAC3"
        Me.CCajaTextoROAC3.Obligatorio = False
        Me.CCajaTextoROAC3.ObligatorioMensaje = ""
        Me.CCajaTextoROAC3.Size = New System.Drawing.Size(97, 27)
        Me.CCajaTextoROAC3.TabIndex = 5
        Me.CCajaTextoROAC3.TabStop = False
        Me.CCajaTextoROAC3.Texto = ""
        '
        'CCajaTextoROAC2
        '
        Me.CCajaTextoROAC2.Location = New System.Drawing.Point(3, 44)
        Me.CCajaTextoROAC2.Name = "CCajaTextoROAC2"
        Me.CCajaTextoROAC2.Obligatorio = False
        Me.CCajaTextoROAC2.ObligatorioMensaje = ""
        Me.CCajaTextoROAC2.Size = New System.Drawing.Size(97, 23)
        Me.CCajaTextoROAC2.TabIndex = 3
        Me.CCajaTextoROAC2.Texto = ""
        '
        'CCajaTextoROAC1
        '
        Me.CCajaTextoROAC1.Location = New System.Drawing.Point(3, 25)
        Me.CCajaTextoROAC1.Name = "CCajaTextoROAC1"
        Me.CCajaTextoROAC1.Obligatorio = True
        Me.CCajaTextoROAC1.ObligatorioMensaje = ""
        Me.CCajaTextoROAC1.Size = New System.Drawing.Size(97, 23)
        Me.CCajaTextoROAC1.TabIndex = 1
        Me.CCajaTextoROAC1.Texto = ""
        '
        'CCajaTexto5
        '
        Me.CCajaTexto5.Enabled = False
        Me.CCajaTexto5.Location = New System.Drawing.Point(100, 94)
        Me.CCajaTexto5.Name = "CCajaTexto5"
        Me.CCajaTexto5.Obligatorio = False
        Me.CCajaTexto5.ObligatorioMensaje = ""
        Me.CCajaTexto5.Size = New System.Drawing.Size(634, 27)
        Me.CCajaTexto5.TabIndex = 10
        Me.CCajaTexto5.TabStop = False
        Me.CCajaTexto5.Tamaño = 255
        Me.CCajaTexto5.Texto = ""
        Me.CCajaTexto5.Validar = Global.App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTexto4
        '
        Me.CCajaTexto4.Enabled = False
        Me.CCajaTexto4.Location = New System.Drawing.Point(100, 77)
        Me.CCajaTexto4.Name = "CCajaTexto4"
        Me.CCajaTexto4.Obligatorio = False
        Me.CCajaTexto4.ObligatorioMensaje = ""
        Me.CCajaTexto4.Size = New System.Drawing.Size(634, 27)
        Me.CCajaTexto4.TabIndex = 8
        Me.CCajaTexto4.TabStop = False
        Me.CCajaTexto4.Tamaño = 255
        Me.CCajaTexto4.Texto = ""
        Me.CCajaTexto4.Validar = Global.App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTexto3
        '
        Me.CCajaTexto3.Enabled = False
        Me.CCajaTexto3.Location = New System.Drawing.Point(100, 61)
        Me.CCajaTexto3.Name = "CCajaTexto3"
        Me.CCajaTexto3.Obligatorio = False
        Me.CCajaTexto3.ObligatorioMensaje = ""
        Me.CCajaTexto3.Size = New System.Drawing.Size(634, 27)
        Me.CCajaTexto3.TabIndex = 6
        Me.CCajaTexto3.TabStop = False
        Me.CCajaTexto3.Tamaño = 255
        Me.CCajaTexto3.Texto = ""
        Me.CCajaTexto3.Validar = Global.App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTexto2
        '
        Me.CCajaTexto2.Location = New System.Drawing.Point(100, 44)
        Me.CCajaTexto2.Name = "CCajaTexto2"
        Me.CCajaTexto2.Obligatorio = False
        Me.CCajaTexto2.ObligatorioMensaje = ""
        Me.CCajaTexto2.Size = New System.Drawing.Size(634, 23)
        Me.CCajaTexto2.TabIndex = 4
        Me.CCajaTexto2.Tamaño = 255
        Me.CCajaTexto2.Texto = ""
        Me.CCajaTexto2.Validar = Global.App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTexto1
        '
        Me.CCajaTexto1.Location = New System.Drawing.Point(100, 25)
        Me.CCajaTexto1.Name = "CCajaTexto1"
        Me.CCajaTexto1.Obligatorio = True
        Me.CCajaTexto1.ObligatorioMensaje = ""
        Me.CCajaTexto1.Size = New System.Drawing.Size(634, 24)
        Me.CCajaTexto1.TabIndex = 2
        Me.CCajaTexto1.Tamaño = 255
        Me.CCajaTexto1.Texto = ""
        Me.CCajaTexto1.Validar = Global.App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(100, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(634, 21)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = ""
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 21)
        Me.Label19.TabIndex = 119
        Me.Label19.Text = ""
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCoauditoria
        '
        Me.chkCoauditoria.AutoSize = True
        Me.chkCoauditoria.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCoauditoria.ForeColor = System.Drawing.Color.Blue
        Me.chkCoauditoria.Location = New System.Drawing.Point(3, 3)
        Me.chkCoauditoria.Name = "chkCoauditoria"
        Me.chkCoauditoria.Size = New System.Drawing.Size(624, 17)
        Me.chkCoauditoria.TabIndex = 0
        Me.chkCoauditoria.Text = ""
        Me.chkCoauditoria.UseVisualStyleBackColor = True
        '
        'AuditPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkCoauditoria)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(769, 149)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CCajaTextoROAC5 As Global.App.Controls.CodeTextBox
    Friend WithEvents CCajaTextoROAC4 As Global.App.Controls.CodeTextBox
    Friend WithEvents CCajaTextoROAC3 As Global.App.Controls.CodeTextBox
    Friend WithEvents CCajaTextoROAC2 As Global.App.Controls.CodeTextBox
    Friend WithEvents CCajaTextoROAC1 As Global.App.Controls.CodeTextBox
    Friend WithEvents CCajaTexto5 As Global.App.Controls.ValidatedTextBox
    Friend WithEvents CCajaTexto4 As Global.App.Controls.ValidatedTextBox
    Friend WithEvents CCajaTexto3 As Global.App.Controls.ValidatedTextBox
    Friend WithEvents CCajaTexto2 As Global.App.Controls.ValidatedTextBox
    Friend WithEvents CCajaTexto1 As Global.App.Controls.ValidatedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkCoauditoria As System.Windows.Forms.CheckBox

End Class
