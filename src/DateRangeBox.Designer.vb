<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateRangeBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblperiododesde = New System.Windows.Forms.Label
        Me.lblperiodohasta = New System.Windows.Forms.Label
        Me.CCajaTextoFecha2 = New DateTextBox
        Me.CCajaTextoFecha1 = New DateTextBox
        Me.SuspendLayout()
        '
        'lblperiododesde
        '
        Me.lblperiododesde.AutoSize = True
        Me.lblperiododesde.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblperiododesde.ForeColor = System.Drawing.Color.Black
        Me.lblperiododesde.Location = New System.Drawing.Point(3, 4)
        Me.lblperiododesde.Name = ""
        Me.lblperiododesde.Size = New System.Drawing.Size(24, 13)
        Me.lblperiododesde.TabIndex = 87
        Me.lblperiododesde.Text = StringDecoder.DecodeString("gŧɭ")
        '
        'lblperiodohasta
        '
        Me.lblperiodohasta.AutoSize = True
        Me.lblperiodohasta.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblperiodohasta.ForeColor = System.Drawing.Color.Black
        Me.lblperiodohasta.Location = New System.Drawing.Point(113, 4)
        Me.lblperiodohasta.Name = ""
        Me.lblperiodohasta.Size = New System.Drawing.Size(17, 13)
        Me.lblperiodohasta.TabIndex = 86
        Me.lblperiodohasta.Text = StringDecoder.DecodeString("cŭ")
        '
        'CCajaTextoFecha2
        '
        Me.CCajaTextoFecha2.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ")
        Me.CCajaTextoFecha2.FechaMaxima = ""
        Me.CCajaTextoFecha2.FechaMinima = ""
        Me.CCajaTextoFecha2.Location = New System.Drawing.Point(136, 0)
        Me.CCajaTextoFecha2.Name = ""
        Me.CCajaTextoFecha2.Obligatorio = True
        Me.CCajaTextoFecha2.ObligatorioMensaje = ""
        Me.CCajaTextoFecha2.Size = New System.Drawing.Size(70, 20)
        Me.CCajaTextoFecha2.TabIndex = 1
        '
        'CCajaTextoFecha1
        '
        Me.CCajaTextoFecha1.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ")
        Me.CCajaTextoFecha1.FechaMaxima = ""
        Me.CCajaTextoFecha1.FechaMinima = ""
        Me.CCajaTextoFecha1.Location = New System.Drawing.Point(32, 0)
        Me.CCajaTextoFecha1.Name = ""
        Me.CCajaTextoFecha1.Obligatorio = True
        Me.CCajaTextoFecha1.ObligatorioMensaje = ""
        Me.CCajaTextoFecha1.Size = New System.Drawing.Size(75, 22)
        Me.CCajaTextoFecha1.TabIndex = 0
        '
        'DateRangeBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblperiododesde)
        Me.Controls.Add(Me.lblperiodohasta)
        Me.Controls.Add(Me.CCajaTextoFecha2)
        Me.Controls.Add(Me.CCajaTextoFecha1)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(212, 23)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CCajaTextoFecha1 As DateTextBox
    Friend WithEvents CCajaTextoFecha2 As DateTextBox
    Friend WithEvents lblperiododesde As System.Windows.Forms.Label
    Friend WithEvents lblperiodohasta As System.Windows.Forms.Label

End Class
