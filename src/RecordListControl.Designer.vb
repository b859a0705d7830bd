<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordListControl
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordListControl))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lnkInsertar = New System.Windows.Forms.LinkLabel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lnkEliminarTodo = New System.Windows.Forms.LinkLabel()
        Me.lnkEliminar = New System.Windows.Forms.LinkLabel()
        Me.lnkEditar = New System.Windows.Forms.LinkLabel()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.ContextMenu1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.HotTracking = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.LabelWrap = False
        Me.ListView1.Location = New System.Drawing.Point(1, 29)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(958, 427)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem, Me.ToolStripMenuItem1, Me.EliminarToolStripMenuItem})
        Me.ContextMenu1.Name = "ContextMenu1"
        Me.ContextMenu1.Size = New System.Drawing.Size(122, 54)
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(118, 6)
        '
        'EliminarToolStripMenuItem
        '
        Me.EliminarToolStripMenuItem.Name = "EliminarToolStripMenuItem"
        Me.EliminarToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.EliminarToolStripMenuItem.Text = "Eliminar"
        '
        'lnkInsertar
        '
        Me.lnkInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkInsertar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInsertar.Image = CType(resources.GetObject("lnkInsertar.Image"), System.Drawing.Image)
        Me.lnkInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInsertar.Location = New System.Drawing.Point(608, 0)
        Me.lnkInsertar.Name = "lnkInsertar"
        Me.lnkInsertar.Size = New System.Drawing.Size(74, 24)
        Me.lnkInsertar.TabIndex = 22
        Me.lnkInsertar.TabStop = True
        Me.lnkInsertar.Text = "Nuevo"
        Me.lnkInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Ivory
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lnkEliminarTodo)
        Me.Panel4.Controls.Add(Me.lblRegistros)
        Me.Panel4.Controls.Add(Me.lnkEliminar)
        Me.Panel4.Controls.Add(Me.lnkEditar)
        Me.Panel4.Controls.Add(Me.lnkInsertar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(959, 28)
        Me.Panel4.TabIndex = 28
        '
        'lnkEliminarTodo
        '
        Me.lnkEliminarTodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkEliminarTodo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEliminarTodo.Image = CType(resources.GetObject("lnkEliminarTodo.Image"), System.Drawing.Image)
        Me.lnkEliminarTodo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkEliminarTodo.Location = New System.Drawing.Point(842, 1)
        Me.lnkEliminarTodo.Name = "lnkEliminarTodo"
        Me.lnkEliminarTodo.Size = New System.Drawing.Size(113, 24)
        Me.lnkEliminarTodo.TabIndex = 25
        Me.lnkEliminarTodo.TabStop = True
        Me.lnkEliminarTodo.Text = "Eliminar todo"
        Me.lnkEliminarTodo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkEliminar
        '
        Me.lnkEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkEliminar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEliminar.Image = CType(resources.GetObject("lnkEliminar.Image"), System.Drawing.Image)
        Me.lnkEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkEliminar.Location = New System.Drawing.Point(757, 0)
        Me.lnkEliminar.Name = "lnkEliminar"
        Me.lnkEliminar.Size = New System.Drawing.Size(79, 24)
        Me.lnkEliminar.TabIndex = 24
        Me.lnkEliminar.TabStop = True
        Me.lnkEliminar.Text = "Eliminar"
        Me.lnkEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkEditar
        '
        Me.lnkEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkEditar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEditar.Image = CType(resources.GetObject("lnkEditar.Image"), System.Drawing.Image)
        Me.lnkEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkEditar.Location = New System.Drawing.Point(688, 0)
        Me.lnkEditar.Name = "lnkEditar"
        Me.lnkEditar.Size = New System.Drawing.Size(63, 24)
        Me.lnkEditar.TabIndex = 23
        Me.lnkEditar.TabStop = True
        Me.lnkEditar.Text = "Editar"
        Me.lnkEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegistros
        '
        Me.lblRegistros.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistros.ForeColor = System.Drawing.Color.Navy
        Me.lblRegistros.Location = New System.Drawing.Point(3, 1)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(292, 22)
        Me.lblRegistros.TabIndex = 29
        Me.lblRegistros.Text = "Registros:"
        Me.lblRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RecordListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ListView1)
        Me.Name = "Ak_ListView"
        Me.Size = New System.Drawing.Size(959, 470)
        Me.ContextMenu1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents lnkInsertar As LinkLabel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lnkEliminar As LinkLabel
    Friend WithEvents lnkEditar As LinkLabel
    Friend WithEvents lnkEliminarTodo As LinkLabel
    Friend WithEvents EditarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents EliminarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblRegistros As System.Windows.Forms.Label
End Class
