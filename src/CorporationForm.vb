''' <summary>
''' Lets the user turn a corporation option on or off and pick up to three ids in a chain of combo
''' boxes, where each later list leaves out the ids already chosen earlier. Callers may preset
''' HasDefault and the three ids before showing the form; Load copies HasDefault into the checkbox
''' and calls PonCombos, which restores any preset chain. The two SelectedIndexChanged handlers
''' rebuild the next list whenever an earlier pick changes, while the flags Fcargado and FPoniendoC
''' mute those handlers during load and restore. Accepting sends the checkbox state and the three
''' selected ids to AppGlobals.Declaracion.UpdateFlags and closes the form with DialogResult.Yes.
''' </summary>
Public Class CorporationForm
    Dim Fcargado As Boolean = False
    Dim FPoniendoC As Boolean = False
    Public HasDefault As Boolean = True
    Public FirstId As Integer = 0
    Public SecondId As Integer = 0
    Public ThirdId As Integer = 0

    '*****************************************************************************************  
    '   Carga del Formulario
    '*****************************************************************************************
    Private Sub AsignaCorp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                            Handles Me.Load
        ' Fcargado is still False here, so the CheckedChanged raised by this assignment is ignored
        ' and any preset ids survive until PonCombos has used them.
        chkCorporacion.Checked = HasDefault
        PonCombos(HasDefault)
        chkCorporacion.Focus()
        Fcargado = True
    End Sub

    '*****************************************************************************************  
    '   Tamaño del Formulario 
    '*****************************************************************************************
    Private Sub AsignaCorp_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        With Panel1
            ' Centres the panel, with a left margin of at least 14. For a 500-wide form and a
            ' 400-wide panel this gives 50; a 420-wide form gives 10, which is raised to 14.
            .Left = (Me.Width - .Width) \ 2
            If .Left < 14 Then .Left = 14
        End With
    End Sub

    '*****************************************************************************************
    '   Si se presiona el Check de Corporacion 1 y 2 y 3
    '*****************************************************************************************  
    Private Sub chkCorporacion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCorporacion.CheckedChanged
        If Not Fcargado Then Exit Sub
        ' After load, each toggle discards the preset chain, so PonCombos takes its FirstId = 0
        ' path and offers fresh lists.
        FirstId = 0 : SecondId = 0 : ThirdId = 0
        PonCombos(chkCorporacion.Checked)
    End Sub

    '*****************************************************************************************
    '   Pone los Combo de las Corporaciones 1 y 2 y 3
    '*****************************************************************************************
    Private Sub PonCombos(ByVal _Cuales As Boolean)
        Select Case _Cuales
            Case True
                ' With no preset, only the first combo is bound, to the placeholder plus 31 and
                ' 34, with the placeholder selected.
                If FirstId = 0 Then
                    SystemHelper.BindComboBox(cbCorporacion1, Corp2vacio(0, 0), 0)
                Else
                    ' Muting the cascade handlers while restoring stops them from rebinding combos
                    ' 2 and 3 to the placeholder before the preset ids are applied.
                    FPoniendoC = True
                    SystemHelper.BindComboBox(cbCorporacion1, Corp2vacio(0, 0), FirstId)
                    If SecondId <> 0 Then
                        SystemHelper.BindComboBox(cbCorporacion2, Corp2vacio(FirstId, 0), SecondId)
                        ' The third list leaves out both earlier ids. With FirstId 31 and SecondId
                        ' 34 it holds only the placeholder row.
                        If ThirdId <> 0 Then SystemHelper.BindComboBox(cbCorporacion3, Corp2vacio(FirstId, SecondId), ThirdId) _
                                    Else SystemHelper.BindComboBox(cbCorporacion3, Corp2vacio(FirstId, SecondId), 0)
                    Else
                        SystemHelper.BindComboBox(cbCorporacion2, Corp2vacio(FirstId, 0), 0)
                        ' Without a second id, the third combo gets only the placeholder row.
                        SystemHelper.BindComboBox(cbCorporacion3, Corp1vacio(), 0)
                    End If
                    FPoniendoC = False
                End If
            Case False
                ' With the option off, the first combo offers only the placeholder id 0.
                SystemHelper.BindComboBox(cbCorporacion1, Corp1vacio(), 0)
        End Select
    End Sub

    '*****************************************************************************************
    '   Completa los Combos de las Corporaciones 2 y 3
    '*****************************************************************************************  
    Private Sub cbCorporacion1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCorporacion1.SelectedIndexChanged
        If FPoniendoC Then Exit Sub
        ' Column 0 of each bound row holds the id (0, 31 or 34), so M1 = 0 means the placeholder
        ' is selected.
        Dim M1 As Integer = CInt(CType(cbCorporacion1.SelectedItem, System.Data.DataRowView).Item(0))
        Select Case M1
            Case Is = 0
                SystemHelper.BindComboBox(cbCorporacion2, Corp1vacio(), 0)
            Case Else
                ' The second list leaves out the id chosen first. Choosing 31 leaves the
                ' placeholder and 34.
                SystemHelper.BindComboBox(cbCorporacion2, Corp2vacio(M1, 0), 0)
        End Select
    End Sub

    Private Sub cbCorporacion2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCorporacion2.SelectedIndexChanged
        If FPoniendoC Then Exit Sub
        ' The first combo's id is read again so that the third list can leave out both chosen ids.
        Dim M1 As Integer = CInt(CType(cbCorporacion1.SelectedItem, System.Data.DataRowView).Item(0))
        Dim M2 As Integer = CInt(CType(cbCorporacion2.SelectedItem, System.Data.DataRowView).Item(0))
        Select Case M2
            Case Is = 0
                SystemHelper.BindComboBox(cbCorporacion3, Corp1vacio(), 0)
            Case Else
                SystemHelper.BindComboBox(cbCorporacion3, Corp2vacio(M1, M2), 0)
        End Select
    End Sub

    '*****************************************************************************************
    '   Acepta y Cancela
    '*****************************************************************************************
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim M1 As Integer = CInt(CType(cbCorporacion1.SelectedItem, System.Data.DataRowView).Item(0))
        Dim M2 As Integer = CInt(CType(cbCorporacion2.SelectedItem, System.Data.DataRowView).Item(0))
        Dim M3 As Integer = CInt(CType(cbCorporacion3.SelectedItem, System.Data.DataRowView).Item(0))
        ' When the option is on, a first id is required. Otherwise an error is shown and the form
        ' stays open with the focus on the first combo.
        If (chkCorporacion.Checked And M1 = 0) Then
            MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            cbCorporacion1.Focus() : Exit Sub
        End If
        Try
            ' Every id offered in these lists is 0, 31 or 34, so each fits the CByte conversions.
            AppGlobals.Declaracion.UpdateFlags(chkCorporacion.Checked, CByte(M1), CByte(M2), CByte(M3))
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, StringDecoder.DecodeString(""), _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            chkCorporacion.Focus()
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '*****************************************************************************************
    '   Datatable Vacio o no para la Corporacio nes 1 2 y 3
    '*****************************************************************************************
    Private Function Corp1vacio() As DataTable
        ' Builds a two-column table whose only row has id 0, the placeholder used to leave a combo
        ' empty.
        Dim nDT As DataTable = New DataTable
        Dim nDR As DataRow
        nDT.Columns.Add(StringDecoder.DecodeString(""))
        nDT.Columns.Add(StringDecoder.DecodeString(""))
        nDR = nDT.NewRow
        nDR(StringDecoder.DecodeString("")) = 0
        nDR(StringDecoder.DecodeString("")) = StringDecoder.DecodeString("")
        nDT.Rows.Add(nDR)
        Return nDT
    End Function

    Private Function Corp2vacio(Optional ByVal Cor1 As Integer = 0, _
                                Optional ByVal Cor2 As Integer = 0) As DataTable

        Dim nDT As DataTable = New DataTable
        Dim nDR As DataRow
        nDT.Columns.Add(StringDecoder.DecodeString(""))
        nDT.Columns.Add(StringDecoder.DecodeString(""))
        nDR = nDT.NewRow
        nDR(StringDecoder.DecodeString("")) = 0
        nDR(StringDecoder.DecodeString("")) = StringDecoder.DecodeString("")
        nDT.Rows.Add(nDR)
        ' And here is a bitwise And, but on two Boolean operands it acts as a logical and. The row
        ' for 31 is added only when neither earlier pick is 31.
        If Cor1 <> 31 And Cor2 <> 31 Then
            nDR = nDT.NewRow
            nDR(StringDecoder.DecodeString("")) = 31
            nDR(StringDecoder.DecodeString("")) = _
               AppGlobals.Declaracion.ResolveValue(31, True)
            nDT.Rows.Add(nDR)
        End If
        ' Same rule for 34. Corp2vacio(34, 0) yields the placeholder and 31, and Corp2vacio(31,
        ' 34) yields just the placeholder.
        If Cor1 <> 34 And Cor2 <> 34 Then
            nDR = nDT.NewRow
            nDR(StringDecoder.DecodeString("")) = 34
            nDR(StringDecoder.DecodeString("")) = _
               AppGlobals.Declaracion.ResolveValue(34, True)
            nDT.Rows.Add(nDR)
        End If
        Return nDT
    End Function

End Class
