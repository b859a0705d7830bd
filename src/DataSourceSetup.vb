Option Strict On
Option Explicit On

Module DataSourceSetup
    '--- información sobre los datos generales ---
    'las constantes del sistema
    Private Const vbAPINull As Int32 = 0&        'Valor Null

    '--- declaraciones para configurar ODBC ---
    'argumentos de la función de API ConfigDSN
    Private Const ODBC_ADD_DSN As Int16 = 1 'Agrega un nombre de origen de datos
    'función de API ConfigDSN()
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hWndParent As Int32, ByVal lngFunction As Int32, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Int32

    Private Const MSG_INSTALAR As String = "Instale a continuación el controlador de 2007 Office system: Componentes de conectividad de datos."

    Public Sub ConfigureDataSource()
        Dim lRetorno As Integer
        Dim sDriver, sAtributos As String

        sDriver = "Microsoft Access Driver (*.mdb, *.accdb)"
        sAtributos = "DESCRIPTION=acceso a Base"
        lRetorno = SQLConfigDataSource(0, ODBC_ADD_DSN, sDriver, sAtributos)

        Select Case lRetorno
            Case 0
                Dim dd As String = MSG_INSTALAR & vbCr & vbCr & "là xác định liên kết tới trang weg xin cảm ơn. ^^"
                MsgBox(dd, MsgBoxStyle.Exclamation)

            Case Else
                Dim s As String = "+Ēɖ̝ЕՓؑ܃ࠕऎਊଂౌഎฆཉဌᄔለፋᑩᕩᘫᜏ᠓ᤫᨿᬱ" & ChrW(&H1C39) & "ᵻḻό※ℸ∸⌡" & ChrW(&H243D) & "┽☧✰⠳⤦⪽⬣ⱬ" & ChrW(&H2D2E) & "⸦⽩〫ㄨ㈨㌱㐶㔬㘮㜠㠤㥐㩌㬝㱘㵞㸚㼋䀈䄇䈁䌕䑻䕕䙔䝘䡓䥊䨎䭞䱕䵘乞佌偅儝分卦呋啎噒坎塎奺婰孩屹嵨帺彽恽愷扵捺摺敶晱来桹楹橧歩汭浯渪潭灭焧牢獤瑰畬癱眯"
                MsgBox(StringDecoder.DecodeString(s), MsgBoxStyle.Information)
        End Select
        SystemHelper.OpenPath("")
        End
    End Sub
End Module
