''' <summary>
''' Reports whether a prior installation exists: the constructor's case number enables or disables
''' the install button and sets the label text through the write-only Muestra property, while
''' closing the form or clicking exit ends the whole application.
''' </summary>
Public Class InstallStatusForm

    Public Tipo As Integer

    Public WriteOnly Property Muestra() As String
        Set(ByVal cadena As String)
            lbMensajeError.Text = cadena
        End Set
    End Property
    Public Sub New(ByVal Tipo As Integer)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Any value other than 1 or 2 leaves the button in its designer state and the label text
        ' unchanged.
        Select Case Tipo
            Case 1
                btnInstalar.Enabled = True
                Muestra = "Se encontró que NO existe una instalación previa del software, haga clic en el Botón Instalar para proceder con la instalación"
            Case 2
                btnInstalar.Enabled = False
                Muestra = "Se encontró que ya existe una instalación del software ANÁLISIS RELACIONES URBANAS KR 15 ENTRE CALLES 72 Y 99 (Consultora Ejemplo S.A.S.), es necesario desinstalar el software primero para poder continuar"
        End Select

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' End stops the process at once, so no caller regains control after this form closes.
    ''' </summary>
    Private Sub InstallStatusForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub InstallStatusForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CerrarVentana(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        End
    End Sub
End Class
