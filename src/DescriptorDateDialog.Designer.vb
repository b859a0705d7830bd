<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescriptorDateDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DescriptorDateDialog))
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CComboDescriptora1 = New App.Controls.RequiredSelector()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CCajaTextoFechaVigencia = New App.Controls.DateTextBox()
        Me.CCajaTextoInternet = New App.Controls.ValidatedTextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(686, 373)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 39)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "&Salir"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(580, 373)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(100, 39)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "&Realizar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(15, 18)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(771, 53)
        Me.lblTitulo.TabIndex = 50
        Me.lblTitulo.Text = "Ejecución de la acción"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(43, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(723, 65)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CComboDescriptora1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CCajaTextoFechaVigencia)
        Me.Panel1.Controls.Add(Me.CCajaTextoInternet)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(15, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(771, 262)
        Me.Panel1.TabIndex = 0
        '
        'CComboDescriptora1
        '
        Me.CComboDescriptora1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CComboDescriptora1.Descriptora = App.Controls.RequiredSelector.DescriptorType.InformacionRed
        Me.CComboDescriptora1.Location = New System.Drawing.Point(43, 92)
        Me.CComboDescriptora1.Name = "CComboDescriptora1"
        Me.CComboDescriptora1.Obligatorio = True
        Me.CComboDescriptora1.ObligatorioMensaje = "Debe rellenar obligatoriamente este campo"
        Me.CComboDescriptora1.Size = New System.Drawing.Size(702, 26)
        Me.CComboDescriptora1.TabIndex = 2
        Me.CComboDescriptora1.Valor = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(242, 15)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Fecha final de la vigencia de la nueva sede"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(40, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(323, 15)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Sede principal a la que pertenece (ver /Informe_Corresponsal)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(313, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Descriptora jerarquica identificativa de la sede"
        '
        'CCajaTextoFechaVigencia
        '
        Me.CCajaTextoFechaVigencia.Fecha = ""
        Me.CCajaTextoFechaVigencia.FechaMaxima = ""
        Me.CCajaTextoFechaVigencia.FechaMinima = ""
        Me.CCajaTextoFechaVigencia.Location = New System.Drawing.Point(299, 214)
        Me.CCajaTextoFechaVigencia.Name = "CCajaTextoFechaVigencia"
        Me.CCajaTextoFechaVigencia.Obligatorio = True
        Me.CCajaTextoFechaVigencia.ObligatorioMensaje = ""
        Me.CCajaTextoFechaVigencia.Size = New System.Drawing.Size(90, 28)
        Me.CCajaTextoFechaVigencia.TabIndex = 4
        '
        'CCajaTextoInternet
        '
        Me.CCajaTextoInternet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoInternet.Location = New System.Drawing.Point(43, 156)
        Me.CCajaTextoInternet.Name = "CCajaTextoInternet"
        Me.CCajaTextoInternet.Obligatorio = True
        Me.CCajaTextoInternet.ObligatorioMensaje = ""
        Me.CCajaTextoInternet.Size = New System.Drawing.Size(702, 23)
        Me.CCajaTextoInternet.TabIndex = 3
        Me.CCajaTextoInternet.Tamaño = CType(255, Short)
        Me.CCajaTextoInternet.Texto = ""
        Me.CCajaTextoInternet.Validar = App.Controls.ValidatedTextBox.ValidationType.Ninguna
        '
        'DescriptorDateDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(808, 438)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblTitulo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DescriptorDateDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de la dependencia Red"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CCajaTextoInternet As App.Controls.ValidatedTextBox
    Friend WithEvents CCajaTextoFechaVigencia As App.Controls.DateTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CComboDescriptora1 As App.Controls.RequiredSelector
End Class
