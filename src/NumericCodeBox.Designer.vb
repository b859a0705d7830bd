<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericCodeBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumericCodeBox))
        Me.Button1 = New System.Windows.Forms.Button
        Me.UcCajaTextoNumerico1 = New NumericTextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(41, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UcCajaTextoNumerico1
        '
        Me.UcCajaTextoNumerico1.Decimales = 2
        Me.UcCajaTextoNumerico1.Enabled = False
        Me.UcCajaTextoNumerico1.Location = New System.Drawing.Point(3, 3)
        Me.UcCajaTextoNumerico1.Name = "UcCajaTextoNumerico1"
        Me.UcCajaTextoNumerico1.NumeroMaximo = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UcCajaTextoNumerico1.NumeroMinimo = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UcCajaTextoNumerico1.Obligatorio = True
        Me.UcCajaTextoNumerico1.ObligatorioMensaje = ""
        Me.UcCajaTextoNumerico1.Size = New System.Drawing.Size(32, 22)
        Me.UcCajaTextoNumerico1.TabIndex = 0
        Me.UcCajaTextoNumerico1.Texto = ""
        Me.UcCajaTextoNumerico1.TipoNumero = NumericTextBox.NumberType.Entero
        '
        'UcCajaTextoCodigo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.UcCajaTextoNumerico1)
        Me.Name = "UcCajaTextoCodigo"
        Me.Size = New System.Drawing.Size(97, 29)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcCajaTextoNumerico1 As NumericTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
