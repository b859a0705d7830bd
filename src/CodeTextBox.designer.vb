<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeTextBox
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
        Me.txtRoacs = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtRoacs
        '
        Me.txtRoacs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRoacs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoacs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRoacs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoacs.Location = New System.Drawing.Point(0, 0)
        Me.txtRoacs.MaxLength = 5
        Me.txtRoacs.Name = ""
        Me.txtRoacs.Size = New System.Drawing.Size(150, 20)
        Me.txtRoacs.TabIndex = 1
        '
        'CodeTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtRoacs)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(150, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRoacs As System.Windows.Forms.TextBox

End Class
