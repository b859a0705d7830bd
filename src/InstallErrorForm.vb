''' <summary>
''' Form that displays an install error message assigned through Muestra and offers two exits:
''' quitting, or running ConfigureDataSource to register an ODBC data source with the Access driver.
''' Every exit path, including closing the window, ends the whole process with End.
''' </summary>
Public Class InstallErrorForm
    ''' <summary>
    ''' Propiedad de Salida del Mensaje
    ''' </summary>
    Public WriteOnly Property Muestra() As String
        Set(ByVal value As String)
            lbMensajeError.Text = value
        End Set
    End Property

    Private Sub InstallErrorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub InstallErrorForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        End
    End Sub

    Private Sub btnInstalar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstalar.Click
        Dim ex As Exception
        ' ConfigureDataSource ends the process itself after showing its result message, so the
        ' message box and End below run only if it throws.
        Try
            ConfigureDataSource()
        Catch ex
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

        End
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
