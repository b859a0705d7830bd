' Main window that disables itself and shows a loading dialog while it builds the home page and
' navigation tree, then re-enables itself. The tree and the next/previous buttons all change the
' shared AppGlobals.Pagina index and then call ShowCurrentPage. Closing asks for confirmation and,
' on Yes, saves, staying open if that save failed. Resizing keeps the loading panel and Panel1
' centred.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents ModeloExcel As AuditExcelWriter


    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Printing is enabled only when TryKillExistingProcess returns True, and the menu item
        ' follows the same result.
        PrintToolStripButton.Enabled = SystemHelper.TryKillExistingProcess()
        ToolStripMenuItem1.Enabled = PrintToolStripButton.Enabled

        ' Blocks user input for the whole load; it is turned back on near the end of this method.
        Me.Enabled = False

        Me.Text = TITULOMDI

        SplitContainer1.Dock = DockStyle.Fill
        'Las páginas se ajustan al panel antes de mostrarse (Mono no admite controles de tamaño negativo)
        For Each pagina As Control In SplitContainer1.Panel1.Controls
            pagina.Dock = DockStyle.Fill
        Next
        ' The form is shown first so the owned loading dialog appears over a visible window.
        Me.Show()

        Dim FCarga As New LoadDialog
        FCarga.ModoCarga = True
        FCarga.ControlBox = False

        FCarga.Owner = Me
        FCarga.Show()
        ' Each DoEvents lets pending painting run, since loading happens on the UI thread.
        My.Application.DoEvents()

        ShowHomePage()
        My.Application.DoEvents()

        BuildTreeNodes()
        My.Application.DoEvents()

        SystemHelper.CenterPanel(Panel1)

        My.Application.DoEvents()
        ' Keeps the loading dialog up two more seconds while the UI thread is blocked.
        Threading.Thread.Sleep(2000)
        FCarga.Close()
        FCarga.Dispose()
        My.Application.DoEvents()
        Me.Enabled = True
        My.Application.DoEvents()
    End Sub

    Private Sub CenterLoadingPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        With pnlCarga
            ' Integer division centres the panel, e.g. a client height of 600 and a panel height
            ' of 200 give Top = 200.
            .Top = (Me.ClientSize.Height - .Height) \ 2
            .Left = (Me.ClientSize.Width - .Width) \ 2
        End With
        SystemHelper.CenterPanel(Panel1)
    End Sub

    Private Sub ConfirmClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While UsrPrincipal1 is visible, the answer to this warning alone decides the close, and
        ' the exit question is skipped.
        Do While UsrPrincipal1.Visible = True
            e.Cancel = (MessageBox.Show("Se van a cerrar todos los modelos abiertos." + Chr(13) + Chr(10) + "La aplicación se cerrará." + Chr(13) + Chr(10) + "Debe cerrar todos los modelos para continuar. ¿Desea continuar?", StringDecoder.DecodeString("Vťɯͫѳ"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No)
            Exit Sub
        Loop
        Select Case MessageBox.Show(("¿Desea salir de la aplicación?"), StringDecoder.DecodeString("Vťɯͫѳ"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                SaveDeclarationWithProgress(Nothing, Nothing)
                ' The flag set by the save keeps the form open when saving fails.
                e.Cancel = _guardadoFallido
            Case DialogResult.No
            Case DialogResult.Cancel
                e.Cancel = True
        End Select
    End Sub

    Private Sub OpenSelectedPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.AfterSelect
        ' A node without a Tag selects no page.
        If TreeView1.SelectedNode.Tag Is Nothing Then
            Exit Sub
        End If
        AppGlobals.Pagina = CInt(TreeView1.SelectedNode.Tag)
        ShowCurrentPage()
    End Sub


    Private Sub ToggleTreeView(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDirectorio.LinkClicked
        ' Static keeps the flag between clicks, so the first click hides the tree and fixes the
        ' splitter.
        Static _initialized As Boolean = False
        TreeView1.Visible = _initialized
        If _initialized Then
            ' E.g. a height of 900 gives a splitter distance of 600.
            _loadStamp = CType(Me.Height - (Me.Height / 3), Long)
            SplitContainer1.SplitterDistance = _loadStamp
            SplitContainer1.IsSplitterFixed = False

        Else
            SplitContainer1.SplitterDistance = Me.Height - (pnlDeclaracion.Height - 300)
            SplitContainer1.IsSplitterFixed = True
        End If
        _initialized = (_initialized = False)
    End Sub

    Private Sub NextPage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click
        ' This is the same shared index the tree sets, so the buttons and the tree stay in step.
        AppGlobals.Pagina += 1
        ShowCurrentPage()
    End Sub

    Private Sub PreviousPage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        AppGlobals.Pagina -= 1
        ShowCurrentPage()
    End Sub

End Class
