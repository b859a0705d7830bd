<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionalDateRangeBox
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.lblperiododesde = New System.Windows.Forms.Label
        Me.lblperiodohasta = New System.Windows.Forms.Label
        Me.CCajaTextoFecha2 = New DateTextBox
        Me.CCajaTextoFecha1 = New DateTextBox
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(2, 5)
        Me.CheckBox1.Name = ""
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'lblperiododesde
        '
        Me.lblperiododesde.AutoSize = True
        Me.lblperiododesde.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblperiododesde.ForeColor = System.Drawing.Color.Black
        Me.lblperiododesde.Location = New System.Drawing.Point(19, 4)
        Me.lblperiododesde.Name = ""
        Me.lblperiododesde.Size = New System.Drawing.Size(21, 13)
        Me.lblperiododesde.TabIndex = 91
        Me.lblperiododesde.Text = StringDecoder.DecodeString("fŤ")
        '
        'lblperiodohasta
        '
        Me.lblperiodohasta.AutoSize = True
        Me.lblperiodohasta.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblperiodohasta.ForeColor = System.Drawing.Color.Black
        Me.lblperiodohasta.Location = New System.Drawing.Point(129, 4)
        Me.lblperiodohasta.Name = ""
        Me.lblperiodohasta.Size = New System.Drawing.Size(17, 13)
        Me.lblperiodohasta.TabIndex = 90
        Me.lblperiodohasta.Text = StringDecoder.DecodeString("cŭ")
        '
        'CCajaTextoFecha2
        '
        Me.CCajaTextoFecha2.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ")
        Me.CCajaTextoFecha2.FechaMaxima = ""
        Me.CCajaTextoFecha2.FechaMinima = ""
        Me.CCajaTextoFecha2.Location = New System.Drawing.Point(152, 0)
        Me.CCajaTextoFecha2.Name = ""
        Me.CCajaTextoFecha2.Obligatorio = True
        Me.CCajaTextoFecha2.ObligatorioMensaje = ""
        Me.CCajaTextoFecha2.Size = New System.Drawing.Size(70, 20)
        Me.CCajaTextoFecha2.TabIndex = 89
        '
        'CCajaTextoFecha1
        '
        Me.CCajaTextoFecha1.Fecha = StringDecoder.DecodeString("&ĥọ̈̄ТԮ")
        Me.CCajaTextoFecha1.FechaMaxima = ""
        Me.CCajaTextoFecha1.FechaMinima = ""
        Me.CCajaTextoFecha1.Location = New System.Drawing.Point(48, 0)
        Me.CCajaTextoFecha1.Name = ""
        Me.CCajaTextoFecha1.Obligatorio = True
        Me.CCajaTextoFecha1.ObligatorioMensaje = ""
        Me.CCajaTextoFecha1.Size = New System.Drawing.Size(75, 22)
        Me.CCajaTextoFecha1.TabIndex = 88
        '
        'OptionalDateRangeBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblperiododesde)
        Me.Controls.Add(Me.lblperiodohasta)
        Me.Controls.Add(Me.CCajaTextoFecha2)
        Me.Controls.Add(Me.CCajaTextoFecha1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(230, 27)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblperiododesde As System.Windows.Forms.Label
    Friend WithEvents lblperiodohasta As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFecha2 As DateTextBox
    Friend WithEvents CCajaTextoFecha1 As DateTextBox

End Class
