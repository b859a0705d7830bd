''' <summary>
''' Records a mode choice in AppGlobals.ModoModelo (1 or 2) and closes; the Excel option is enabled
''' only if a helper call at load returns True.
''' </summary>
Public Class ExportChoiceForm

    Private Sub mbd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Evaluated once per load, so the button state isn't refreshed later.
        Me.btnExcel.Enabled = SystemHelper.TryKillExistingProcess()

    End Sub

    Private Sub btnDirecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirecto.Click
        AppGlobals.ModoModelo = 1
        Me.Close()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        AppGlobals.ModoModelo = 2
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Any exception is swallowed, so failures are silent.
            SystemHelper.OpenAppFile("http://www.youtube.com/watch?v=ZTGKHwv6-X8")
        Catch ex As System.Exception

        End Try
    End Sub
End Class
