Module AppGlobals

    Public Declaracion As QueryBuilder

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   VALORES FIJOS A PARAMETRIZAR SEGUN LA APLICACION                         <<<<<
    'Cambien del proyecto el titulo del Form0 y pongan este mismo para en el Main.mdi
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Const Ejercicio As Integer = 2018
    Public Const TITULOMDI As String = "Modelo 02 -(2018) "
    Public Const WEB As String = "http://www.icac.minhap.es"
    Public Const SEDE As String = "https://sede.mineco.gob.es/portal/site/sede/icac"
    Public Const MANUAL As String = "\Ayuda\manual.pdf"
    Public Const RESOLUCION As String = "\Ayuda\Resolucion.pdf"
    Public Const MANUALEXCEL As String = "\Ayuda\excel.pdf"
    Public Const NOVEDADES As String = "\Ayuda\Novedades.rtf"
    Public Const RESOLUCION20MARZO As String = "\Ayuda\ResolucionICAC30-03-2016.pdf"
    Public Const CONSULTA103 As String = "\Ayuda\ConsultaEIBOICAC103-2.pdf"
    Public Const OFFICE_COMPONENTES As String = "http://www.microsoft.com/es-es/download/details.aspx?id=23734"

    Public NombreModelo As String
    Public ModoModelo As Integer
    Public CargaPrincipal As Boolean = False
    Public Pagina As Integer = 0

    'PARA USAR EN ALTAS y BAJAS  (p.e. Proveedores.id)
    Public CurrentId As Integer = -1

    Public Sub ResetState()
        'LImpiar el modelo para que al cambiar de ejercicio no saque datos anteriores
        CurrentId = -1             'LImpiar el modelo para que al cambiar de ejercicio no saque datos anteriores
        NombreModelo = Nothing
        ModoModelo = 0
        CargaPrincipal = False
        Pagina = 0
    End Sub


    '''''''''''''''''''''''''''''''''''''''''
    '   COMUNES
    ''''''''''''''''''''''''''''''''''''''''''
    Public arrMes() As String = {ChrW(0), ChrW(0), ChrW(0), StringDecoder.DecodeString("DŦɱͫѭ"), StringDecoder.DecodeString("IŢɻͮ"), StringDecoder.DecodeString("OűɭͫѮ"), StringDecoder.DecodeString("OűɯͫѮ"), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0)}
    Public Titulo() As String = {ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0), ChrW(0)}

End Module
