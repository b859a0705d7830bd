' Validates one DataRow by collecting error text from several field checks and throwing a
' System.Exception with that text if any accumulated. The checks depend on the OrigenAF and
' Diferencia values and on whether a lookup through the class's default indexer returns rows.
Imports System.Data.SqlTypes
Imports System.Math

Partial Public Class QueryBuilder

    Private Sub ValidateRow2(ByVal row As DataRow)
        Dim message As String = "", hasRows As Boolean
        Dim isEmpty As Boolean = IsDBNull(row("Diferencia"))
        ' A null Diferencia skips the CheckRecordExists lookup; otherwise a False result adds to
        ' the message.
        If isEmpty = True Then
            message = ""
        ElseIf CheckRecordExists(row("Diferencia").ToString, "AltaBorraModifi", "LiquiBorra", "B") = False Then
            message &= ""
        End If
        ' Convert.ToByte throws if OrigenAF is DBNull or outside 0 to 255; origin 1 requires a
        ' non-blank CodigoAF, and any other origin requires it empty.
        Select Case Convert.ToByte(row("OrigenAF"))
            Case Is = 1
                If row("CodigoAF").ToString.Trim = "" Then
                    message &= StringDecoder.DecodeString("'Ēɀ̰мԱصܼ࠻भ" & ChrW(&HA37) & "ଥిഺ" & ChrW(&HE74) & "༡့ᄽሼጪᐠᔬᘾᝫᠯᤥᩨᬫᰳᴢḥἱ" & ChrW(&H2062) & "ℱ⊺⍝" & ChrW(&H2452) & "╔♟❔⠚⥝⩝⬗ⱒⷆ⹚⽗しㄑ㉀㍚㑋㕉㙉㜋㡅㥋㩜㭂㱈㵀㹖㽐䁇䄁䉐䏥䑼䕱䙵䝸䡻䥴䩽䭹䱢䵰临佶偡入剱匯呧啣噪坤塸奤婩孤屯巶幪弭怏愋")
                End If
                If row("CodigoAntAF").ToString.Length > 255 Then message &= ""
                If row(StringDecoder.DecodeString("")).ToString <> "" Then
                    If row(StringDecoder.DecodeString("")).ToString.Trim = "" Then message &= ""
                End If
            Case Else
                If row("CodigoAF").ToString <> "" Then
                    message &= StringDecoder.DecodeString(ChrW(&H15) & "ĵɹ̼вԴذݴࠡष" & ChrW(&HA3D) & "଼పഠฬ༾ၫᄯሥ፨ᐫᔳᘢᜥᠱᥢᨱᮺᱝᵒṔὟ⁔ℚ≝⍝␗╒⛆❚⡗⥗⨑⭀ⱚⵋ⹉⽉》ㅅ㉋㍜㑂㕈㙀㝖㡐㥇㨁㭐㳥㵼㹱㽵䁸䅻䉴䍽䑹䕢䙰䜴䡶䥡䩥䭱䰯䵧乣佪偤典剤卩呤啯囶坪堭夏娋")
                End If
                If row(StringDecoder.DecodeString("")).ToString <> "" Then
                    message = message & ""
                End If
        End Select
        hasRows = Not (Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select().Length = 0)
        ' Only a Diferencia of 0 together with at least one looked-up row adds to the message.
        Select Case Convert.ToByte(row("Diferencia"))
            Case Byte.MinValue
                If hasRows = True Then message &= ""
        End Select
        If Me(StringDecoder.DecodeString(""), False, StringDecoder.DecodeString(""), StringDecoder.DecodeString("")).Select().Length > 0 Then
        End If
        ' All failed checks share one message, so a single exception reports them together.
        If message <> "" Then Throw New System.Exception(message)
    End Sub

End Class
