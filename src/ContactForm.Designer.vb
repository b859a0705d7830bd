<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactForm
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
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CCajaTextoFax = New ValidatedTextBox
        Me.CCajaTextoEMail = New ValidatedTextBox
        Me.CCajaTextoWeb = New ValidatedTextBox
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(552, 317)
        Me.btnCancelar.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/Icy3SM3BzMHAsKCgoKd1k6LubwMKMHqmVsXxQ8b1F0W2nkchGw")
        Me.btnCancelar.Size = New System.Drawing.Size(114, 35)
        Me.btnCancelar.TabIndex = 11
        Me.btnCancelar.Text = Global.StringDecoder.DecodeString("+/v0tPLALIvePy8vP+/l+uXrpTlJlY5GxqamxQVklAA==")
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(432, 317)
        Me.btnAceptar.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/Icy3SM3BzMHAsKCgoKdWpH7i+uW7drTGwciNn9dy")
        Me.btnAceptar.Size = New System.Drawing.Size(114, 35)
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.Text = Global.StringDecoder.DecodeString("+/v0tPLALIvePy8vP+/l+uXrpTlJlY5GxqamxQVketdM")
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.CCajaTextoFax)
        Me.Panel1.Controls.Add(Me.CCajaTextoEMail)
        Me.Panel1.Controls.Add(Me.CCajaTextoWeb)
        Me.Panel1.Location = New System.Drawing.Point(19, 88)
        Me.Panel1.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtXXAza3s6ZKwMHGx8bL39nF2dHEyt/MwtjAwNzbwtvBxMfJ")
        Me.Panel1.Size = New System.Drawing.Size(649, 193)
        Me.Panel1.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font(Global.StringDecoder.DecodeString("8fvY2w+Gg0iL26LYnoU="), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 82)
        Me.Label13.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/ItTLWV0gsKjIwCAoAAQA=")
        Me.Label13.Size = New System.Drawing.Size(139, 24)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = Global.StringDecoder.DecodeString("rZxm9uWLZg9TdkA=")
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font(Global.StringDecoder.DecodeString("8fvY2w+Gg0iL26LYnoU="), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 49)
        Me.Label12.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/ItTLWV0gsKjIwCAoAAQA=")
        Me.Label12.Size = New System.Drawing.Size(139, 24)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = Global.StringDecoder.DecodeString("rZxus++Y7MZ266Y=")
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font(Global.StringDecoder.DecodeString("8fvY2w+Gg0iL26LYnoU="), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 22)
        Me.Label11.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/ItTLWV0gsKjIwCAoAAQA=")
        Me.Label11.Size = New System.Drawing.Size(139, 24)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = Global.StringDecoder.DecodeString("rZxC9/SKlywV9Ho=")
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CCajaTextoFax
        '
        Me.CCajaTextoFax.Location = New System.Drawing.Point(160, 85)
        Me.CCajaTextoFax.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/Ix/Obta/uN67+gt+2SbYme8ss=")
        Me.CCajaTextoFax.Obligatorio = False
        Me.CCajaTextoFax.ObligatorioMensaje = Global.StringDecoder.DecodeString("q/2L74zil7xPeUZwOpux6420laRijsnouMvyzJH7mLKLQA==")
        Me.CCajaTextoFax.Size = New System.Drawing.Size(120, 21)
        Me.CCajaTextoFax.TabIndex = 7
        Me.CCajaTextoFax.Tamaño = 15
        Me.CCajaTextoFax.Texto = ""
        Me.CCajaTextoFax.Validar = ValidatedTextBox.ValidationType.Ninguna
        '
        'CCajaTextoEMail
        '
        Me.CCajaTextoEMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoEMail.Location = New System.Drawing.Point(160, 25)
        Me.CCajaTextoEMail.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/Ix/Obta/uN66+gtz2Ta5i9+7cva58v61qQifuLM8=")
        Me.CCajaTextoEMail.Obligatorio = True
        Me.CCajaTextoEMail.ObligatorioMensaje = Global.StringDecoder.DecodeString("/23vx8vYRxBpMnaWkUITbG9ORQwIMewOGqPvS8PXQA==")
        Me.CCajaTextoEMail.Size = New System.Drawing.Size(474, 21)
        Me.CCajaTextoEMail.TabIndex = 3
        Me.CCajaTextoEMail.Tamaño = 255
        Me.CCajaTextoEMail.Texto = ""
        Me.CCajaTextoEMail.Validar = ValidatedTextBox.ValidationType.Email
        '
        'CCajaTextoWeb
        '
        Me.CCajaTextoWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCajaTextoWeb.Location = New System.Drawing.Point(160, 55)
        Me.CCajaTextoWeb.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtXWydfRO7TYt+WUboeh/+6beNkz2Ia5i9+7cva58v61qQifuLM8=")
        Me.CCajaTextoWeb.Obligatorio = False
        Me.CCajaTextoWeb.ObligatorioMensaje = Global.StringDecoder.DecodeString("q/2L74zil7xPeUZwOpux6420laRijsnouMvyzPHzeLb+LNnYEFCgoKC0w=")
        Me.CCajaTextoWeb.Size = New System.Drawing.Size(474, 21)
        Me.CCajaTextoWeb.TabIndex = 5
        Me.CCajaTextoWeb.Tamaño = 255
        Me.CCajaTextoWeb.Texto = ""
        Me.CCajaTextoWeb.Validar = ValidatedTextBox.ValidationType.Web
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackColor = System.Drawing.Color.Gray
        Me.lblTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitulo.Font = New System.Drawing.Font(Global.StringDecoder.DecodeString("DUUrLC8tKSotyi/Kyc/N0y1KzdXNzc3NK9RNLcpPSyxJNdQrysxLzSvRz83M"), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(19, 9)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblTitulo.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTG1NC0sjIytzcxtXT0NDSydzazdPQysLV0sfO1tbJ0tDp1tjJ2MTUwtPBwN0h0")
        Me.lblTitulo.Size = New System.Drawing.Size(649, 53)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = Global.StringDecoder.DecodeString("rY/prNTc6/r46cjuq/S1os5b6vr6zf/M5LH4zNU=")
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContactForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(680, 368)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Global.StringDecoder.DecodeString("7zl1nNT0wtTGxM/Pxc3JzMnPyc/IyMfTy8/Zgw==")
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.StringDecoder.DecodeString("+vrz12J4nAblp4Pc1/7ptkU=")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents CCajaTextoFax As ValidatedTextBox
    Friend WithEvents CCajaTextoEMail As ValidatedTextBox
    Friend WithEvents CCajaTextoWeb As ValidatedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
