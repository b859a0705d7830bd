<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RequiredTextBox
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
        'Roacs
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
