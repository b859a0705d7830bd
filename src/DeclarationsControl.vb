' Shows a list of records inside a user control, with four labels whose totals are computed by the
' shared AppGlobals.Declaracion object. LoadDeclarations fills the list from the table that
' GetRecordsByIdH returns, and the insert, edit, delete and delete-all events of CListview1 either
' open ReportEntryForm or remove rows. Data moves as text: form controls are copied into a fixed
' sequence of subitems, and editing copies those same indices back into the form before showing
' it. After each change actualizarTotales rereads the totals and UpdateCountLabel refreshes the
' row count. Renaming a name during an edit also rewrites matching text in two list views on
' MainForm.
Imports System.Windows.Forms.ListView
Imports System.Data.OleDb

''' <summary>
''' Rows use a fixed subitem layout: 0 document, 1 document type, 2 Denominacion, 3 report id, 4 id
''' label, 5 first audited date, 6 constitution flag, 7–8 dates, 9 entity, 10 issuer value, 11–12
''' flags, 13–16 Cifra and Plantilla values, 17 flag, 18–19 work type value and text, 20 issue date,
''' 21 ROAC and signer, 22 co-audit flag, 23–27 co-auditors, 28–31 opinion and province value and
''' text, 32–39 audit and H/Horas values, 40–41 totals, 42–43 CifraActivo values.
''' </summary>
Public Class DeclarationsControl
    ''' <summary>
    ''' Reads and writes lblTitulo.Text directly, with no backing field; nuevo and modificar copy it
    ''' into the caption of ReportEntryForm.
    ''' </summary>
    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal Valor As String)
            lblTitulo.Text = Valor
        End Set
    End Property


    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' Defina las columnas del listView.

        Me.CListview1.LoadColumns( _
                                  100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 300, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 120, StringDecoder.DecodeString(""), _
                                  100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
                                  0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
                                  100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
                                  0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
                                  100, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
                                  100, StringDecoder.DecodeString(""), _
                                  0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""), _
                                  100, StringDecoder.DecodeString(""), 100, StringDecoder.DecodeString(""), _
                                  0, StringDecoder.DecodeString(""), 0, StringDecoder.DecodeString(""))
    End Sub

#Region "Botones"
    ''' <summary>
    ''' Handles the insert event by opening ReportEntryForm in new-entry mode and, only when the
    ''' dialog returns OK, appending one ListViewItem built in the same subitem order that modificar
    ''' and LoadDeclarations use.
    ''' </summary>
    Private Sub nuevo() Handles CListview1.EvtInsertar
        ' Counts the rows of the table BuildFilterTable returns; the loop below acts as a single
        ' check on that count.
        Dim numFilas As Integer = AppGlobals.Declaracion.BuildFilterTable().Rows.Count
        Dim i As Integer = 0
        ' With i fixed at 0 and Exit Sub inside, the body runs at most once: any count above zero
        ' shows the warning and returns before the form opens, so a new entry proceeds only when
        ' the table is empty.
        While numFilas > i

            MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


            Exit Sub
        End While

        Dim frm As New ReportEntryForm
        With frm
            .Text = Me.Titulo
            ' The same form class serves both the insert and edit paths, told apart by ModoEditar;
            ' modificar sets it to True and fills the fields before showing the form.
            .ModoEditar = False


            ' ShowDialog blocks until the form closes, so DialogResult is read only after the user
            ' has finished; any result other than OK leaves the list and the totals untouched.
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                With Me.CListview1.ListView1
                    ' The item text is column 0 and each SubItems.Add appends the next index, so
                    ' the order of these calls defines the column layout.
                    Dim nuevoItem As New ListViewItem(frm.CCajaTextoDocumento1.Texto)
                    nuevoItem.SubItems.Add(frm.CCajaTextoDocumento1.TipoDocumento)
                    nuevoItem.SubItems.Add(frm.CCajaTextoDenominacion.Texto)

                    nuevoItem.SubItems.Add(frm.CEtiquetaIdInformeDeCuentas.Texto)
                    ' CInt throws if the label text is not numeric, which aborts the insert after
                    ' the dialog has already returned OK.
                    Dim idinformedeCuentas As Integer = CInt(frm.CEtiquetaIdInformeDeCuentas.Texto)
                    ' Column 4 gets a label built from the id's position within its hundred: 100
                    ' becomes 1 (100 − 99) and 199 becomes 100. The column is added only when the
                    ' id lies in 100–199 or 200–299, and the fixed indices from 5 on that
                    ' modificar reads assume it is present.
                    If idinformedeCuentas >= 100 And idinformedeCuentas <= 199 Then
                        nuevoItem.SubItems.Add(StringDecoder.DecodeString("") & CStr(idinformedeCuentas - 99) & StringDecoder.DecodeString("("))

                    End If
                    ' The second range counts from 200 in the same way: 230 gives 31 (230 − 199)
                    ' and 299 gives 100. The two ranges do not overlap, so at most one label is
                    ' added.
                    If idinformedeCuentas >= 200 And idinformedeCuentas <= 299 Then
                        nuevoItem.SubItems.Add(StringDecoder.DecodeString("") & CStr(idinformedeCuentas - 199) & StringDecoder.DecodeString("("))
                    End If


                    nuevoItem.SubItems.Add(frm.CCajaTextoFecha1EjercicoAuditado.Fecha)
                    ' Each check box becomes one of two decoded marker strings; modificar and
                    ' LoadDeclarations compare against the same first marker, and a box reads back
                    ' as checked only on an exact match.
                    nuevoItem.SubItems.Add(IIf(frm.chkConstitucion.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    nuevoItem.SubItems.Add(frm.CCajaTextoFechaCierreAuditado.Fecha)
                    nuevoItem.SubItems.Add(frm.CCajaTextoFechaEjercicioFinal.Fecha)
                    nuevoItem.SubItems.Add(frm.CEntidad1.Texto)

                    ' Combo boxes contribute Valor; for work type, opinion and province, both
                    ' Valor and Texto get their own columns (18–19, 28–29, 30–31).
                    nuevoItem.SubItems.Add(frm.CComboDescriptoraEmisoraValores.Valor)
                    nuevoItem.SubItems.Add(IIf(frm.chkParticipesAuditado.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    nuevoItem.SubItems.Add(IIf(frm.chkParticipesAnterior.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoCifraAuditado.Texto)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoCifraAnterior.Texto)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoPlantillaAuditado.Texto)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoPlantillaAnterior.Texto)

                    nuevoItem.SubItems.Add(IIf(frm.chkEsIP.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))

                    nuevoItem.SubItems.Add(frm.CComboDescriptoraTipoTrabajo.Valor)
                    nuevoItem.SubItems.Add(frm.CComboDescriptoraTipoTrabajo.Texto)
                    nuevoItem.SubItems.Add(frm.CCajaTextoFechaEmisionInforme.Fecha)
                    ' Column 21 joins the ROAC number and the signer with a decoded separator;
                    ' modificar splits it back with its own decoded separator and reads parts 0
                    ' and 1.
                    nuevoItem.SubItems.Add(frm.CCajaTextoROACa1.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCajaTextoFirmante.Texto)


                    ' Column 22 holds the flag from IsCoauditChecked, followed by five joined
                    ' pairs in columns 23–27, each made of a ROAC box and its matching text box.
                    nuevoItem.SubItems.Add(IIf(frm.CCoAuditoria1.IsCoauditChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))
                    nuevoItem.SubItems.Add(frm.CCoAuditoria1.CCajaTextoROAC1.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto1.Texto)
                    nuevoItem.SubItems.Add(frm.CCoAuditoria1.CCajaTextoROAC2.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto2.Texto)
                    nuevoItem.SubItems.Add(frm.CCoAuditoria1.CCajaTextoROAC3.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto3.Texto)
                    nuevoItem.SubItems.Add(frm.CCoAuditoria1.CCajaTextoROAC4.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto4.Texto)
                    nuevoItem.SubItems.Add(frm.CCoAuditoria1.CCajaTextoROAC5.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto5.Texto)
                    nuevoItem.SubItems.Add(frm.CComboDescriptoraTipoOpinion.Valor)
                    nuevoItem.SubItems.Add(frm.CComboDescriptoraTipoOpinion.Texto)

                    nuevoItem.SubItems.Add(frm.CComboDescriptoraProvincia.Valor)
                    nuevoItem.SubItems.Add(frm.CComboDescriptoraProvincia.Texto)

                    ' Columns 32–39 hold the audit values and the three H/Horas pairs of
                    ' COtroTipoDeTrabajo1; columns 40 and 41 take that control's CEtiquetaH and
                    ' CEtiquetaHoras, the same positions LoadDeclarations fills with summed
                    ' values.
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoFAuditoria.Texto)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoHAuditoria.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.CEtiquetaH.Texto)
                    nuevoItem.SubItems.Add(frm.COtroTipoDeTrabajo1.CEtiquetaHoras.Texto)

                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoCifraActivo.Texto)
                    nuevoItem.SubItems.Add(frm.UcCajaTextoNumericoCifraActivoAnterior.Texto)

                    ' Tag records the position the item will occupy, read before Items.Add: with
                    ' three items already present, the new one gets 3.
                    nuevoItem.Tag = Me.CListview1.ListView1.Items.Count
                    nuevoItem.Selected = True
                    nuevoItem.Focused = True
                    .Items.Add(nuevoItem)


                End With
                ' The count label and totals are refreshed only after the item is in the list;
                ' actualizarTotales reads AppGlobals.Declaracion, not the list rows.
                Me.CListview1.UpdateCountLabel()
                frm.Close()
                frm = Nothing
                Me.actualizarTotales()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Handles the edit event by copying the selected row's subitems into a ReportEntryForm in edit
    ''' mode and showing it. On OK it writes the form back over the same indices and propagates a
    ''' changed name.
    ''' </summary>
    Private Sub modificar() Handles CListview1.EvtEditar
        Dim frm As New ReportEntryForm
        With frm
            .Text = Me.Titulo
            .ModoEditar = True

            ' SelectedItems(0) throws ArgumentOutOfRangeException when the selection is empty, so
            ' this path requires a selected row.
            Dim item As ListViewItem = Me.CListview1.ListView1.SelectedItems(0)

            ' Column 1 must hold an integer document type, because CInt converts it for
            ' SetDocument together with the document text from column 0.
            frm.CCajaTextoDocumento1.SetDocument(CInt(item.SubItems(1).Text), item.Text)
            frm.CCajaTextoDenominacion.Texto = item.SubItems(2).Text
            frm.CEtiquetaIdInformeDeCuentas.Texto = item.SubItems(3).Text

            ' Rebuilds the id label with the same two ranges nuevo uses rather than reading column
            ' 4, so an id of 150 yields 51.
            Dim idinformedeCuentas As Integer = CInt(item.SubItems(3).Text)
            If idinformedeCuentas >= 100 And idinformedeCuentas <= 199 Then
                frm.CEtiquetaInformeDeCuentas.Texto = StringDecoder.DecodeString("") _
                & CStr(idinformedeCuentas - 99) & StringDecoder.DecodeString("(")
            End If
            If idinformedeCuentas >= 200 And idinformedeCuentas <= 299 Then
                frm.CEtiquetaInformeDeCuentas.Texto = StringDecoder.DecodeString("") _
                & CStr(idinformedeCuentas - 199) & StringDecoder.DecodeString("(")
            End If


            ' Dates are read from columns 5, 7 and 8; column 6 is handled separately below, where
            ' it is paired with RefreshConstitution.
            frm.CCajaTextoFecha1EjercicoAuditado.Fecha = item.SubItems(5).Text
            frm.CCajaTextoFechaCierreAuditado.Fecha = item.SubItems(7).Text
            frm.CCajaTextoFechaEjercicioFinal.Fecha = item.SubItems(8).Text
            frm.CEntidad1.Texto = item.SubItems(9).Text


            ' The check box is set before RefreshConstitution is called, so that call sees the
            ' restored state.
            frm.chkConstitucion.Checked = item.SubItems(6).Text = StringDecoder.DecodeString("Y")
            frm.RefreshConstitution()

            frm.CComboDescriptoraEmisoraValores.Valor = item.SubItems(10).Text
            frm.chkParticipesAuditado.Checked = item.SubItems(11).Text = StringDecoder.DecodeString("Y")
            frm.chkParticipesAnterior.Checked = item.SubItems(12).Text = StringDecoder.DecodeString("Y")
            frm.UcCajaTextoNumericoCifraAuditado.Texto = item.SubItems(13).Text
            frm.UcCajaTextoNumericoCifraAnterior.Texto = item.SubItems(14).Text
            frm.UcCajaTextoNumericoPlantillaAuditado.Texto = item.SubItems(15).Text
            frm.UcCajaTextoNumericoPlantillaAnterior.Texto = item.SubItems(16).Text
            ' RefreshThresholds is called after all four values from columns 13–16 are set, so it
            ' works on the restored figures rather than the form's initial ones.
            frm.RefreshThresholds()

            Dim esIp As Boolean = item.SubItems(17).Text = StringDecoder.DecodeString("Y")
            ' Column 17 is compared with the checked marker. Column 19 is not read back; only
            ' Valor from column 18 is set for the work type.
            frm.chkEsIP.CheckState = IIf(esIp, CheckState.Checked, CheckState.Unchecked)
            ' Tipo de Trabajo
            frm.CComboDescriptoraTipoTrabajo.Valor = item.SubItems(18).Text

            ' Fecha Emision de Informe
            frm.CCajaTextoFechaEmisionInforme.Fecha = item.SubItems(20).Text

            ' NumRegistroRoac
            frm.CCajaTextoROACa1.Texto = Split(item.SubItems(21).Text, StringDecoder.DecodeString("/ġ"))(0)
            ' Split runs again for each part, and index 1 throws IndexOutOfRangeException when the
            ' stored text contains no separator, for example when the column is empty.
            frm.CCajaTextoFirmante.Texto = Split(item.SubItems(21).Text, StringDecoder.DecodeString("/ġ"))(1)

            ' CoAuditoria

            frm.CCoAuditoria1.chkCoauditoria.Checked = item.SubItems(22).Text = StringDecoder.DecodeString("Y")

            ' Columns 23–27 are split the same way into the five ROAC boxes and the paired text
            ' boxes of CCoAuditoria1, after the co-audit box has been set from column 22.
            frm.CCoAuditoria1.CCajaTextoROAC1.Texto = Split(item.SubItems(23).Text, StringDecoder.DecodeString("/ġ"))(0)
            frm.CCoAuditoria1.CCajaTexto1.Texto = Split(item.SubItems(23).Text, StringDecoder.DecodeString("/ġ"))(1)
            frm.CCoAuditoria1.CCajaTextoROAC2.Texto = Split(item.SubItems(24).Text, StringDecoder.DecodeString("/ġ"))(0)
            frm.CCoAuditoria1.CCajaTexto2.Texto = Split(item.SubItems(24).Text, StringDecoder.DecodeString("/ġ"))(1)
            frm.CCoAuditoria1.CCajaTextoROAC3.Texto = Split(item.SubItems(25).Text, StringDecoder.DecodeString("/ġ"))(0)
            frm.CCoAuditoria1.CCajaTexto3.Texto = Split(item.SubItems(25).Text, StringDecoder.DecodeString("/ġ"))(1)
            frm.CCoAuditoria1.CCajaTextoROAC4.Texto = Split(item.SubItems(26).Text, StringDecoder.DecodeString("/ġ"))(0)
            frm.CCoAuditoria1.CCajaTexto4.Texto = Split(item.SubItems(26).Text, StringDecoder.DecodeString("/ġ"))(1)
            frm.CCoAuditoria1.CCajaTextoROAC5.Texto = Split(item.SubItems(27).Text, StringDecoder.DecodeString("/ġ"))(0)
            frm.CCoAuditoria1.CCajaTexto5.Texto = Split(item.SubItems(27).Text, StringDecoder.DecodeString("/ġ"))(1)
            frm.CComboDescriptoraTipoOpinion.Valor = item.SubItems(28).Text

            ' Only Valor is restored for opinion type (28) and province (30); their text columns
            ' 29 and 31 are rewritten from the combo Texto on OK.
            frm.CComboDescriptoraProvincia.Valor = item.SubItems(30).Text

            frm.UcCajaTextoNumericoFAuditoria.Texto = item.SubItems(32).Text
            frm.UcCajaTextoNumericoHAuditoria.Texto = item.SubItems(33).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto = item.SubItems(34).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto = item.SubItems(35).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto = item.SubItems(36).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto = item.SubItems(37).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto = item.SubItems(38).Text
            frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto = item.SubItems(39).Text
            ' RecalculateTotals runs after all six values from columns 34–39 are set. Columns 40
            ' and 41 are not copied in, and the OK path takes them from CEtiquetaH and
            ' CEtiquetaHoras.
            frm.COtroTipoDeTrabajo1.RecalculateTotals()

            frm.UcCajaTextoNumericoCifraActivo.Texto = item.SubItems(42).Text
            frm.UcCajaTextoNumericoCifraActivoAnterior.Texto = item.SubItems(43).Text

            ' Only the local reference is cleared; the row is fetched again from SelectedItems
            ' after the dialog closes.
            item = Nothing

            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                With Me.CListview1.ListView1.SelectedItems
                    ' Takes the first selected item again. Columns 3 and 4 are not written, so the
                    ' id and its label keep their values.
                    Dim sel = .Item(0)
                    sel.Text = frm.CCajaTextoDocumento1.Texto
                    sel.SubItems(1).Text = CStr(frm.CCajaTextoDocumento1.TipoDocumento)
                    sel.SubItems(2).Text = frm.CCajaTextoDenominacion.Texto

                    sel.SubItems(5).Text = frm.CCajaTextoFecha1EjercicoAuditado.Fecha
                    sel.SubItems(6).Text = IIf(frm.chkConstitucion.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    sel.SubItems(7).Text = frm.CCajaTextoFechaCierreAuditado.Fecha
                    sel.SubItems(8).Text = frm.CCajaTextoFechaEjercicioFinal.Fecha
                    sel.SubItems(9).Text = frm.CEntidad1.Texto

                    sel.SubItems(10).Text = frm.CComboDescriptoraEmisoraValores.Valor
                    sel.SubItems(11).Text = IIf(frm.chkParticipesAuditado.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    sel.SubItems(12).Text = IIf(frm.chkParticipesAnterior.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")).ToString
                    sel.SubItems(13).Text = frm.UcCajaTextoNumericoCifraAuditado.Texto
                    sel.SubItems(14).Text = frm.UcCajaTextoNumericoCifraAnterior.Texto
                    sel.SubItems(15).Text = frm.UcCajaTextoNumericoPlantillaAuditado.Texto
                    sel.SubItems(16).Text = frm.UcCajaTextoNumericoPlantillaAnterior.Texto

                    sel.SubItems(17).Text = IIf(frm.chkEsIP.Checked, StringDecoder.DecodeString("Y"), StringDecoder.DecodeString(""))

                    sel.SubItems(18).Text = frm.CComboDescriptoraTipoTrabajo.Valor
                    sel.SubItems(19).Text = frm.CComboDescriptoraTipoTrabajo.Texto

                    sel.SubItems(20).Text = frm.CCajaTextoFechaEmisionInforme.Fecha
                    sel.SubItems(21).Text = frm.CCajaTextoROACa1.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCajaTextoFirmante.Texto



                    sel.SubItems(22).Text = IIf(frm.CCoAuditoria1.IsCoauditChecked(), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString(""))
                    sel.SubItems(23).Text = frm.CCoAuditoria1.CCajaTextoROAC1.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto1.Texto
                    sel.SubItems(24).Text = frm.CCoAuditoria1.CCajaTextoROAC2.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto2.Texto
                    sel.SubItems(25).Text = frm.CCoAuditoria1.CCajaTextoROAC3.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto3.Texto
                    sel.SubItems(26).Text = frm.CCoAuditoria1.CCajaTextoROAC4.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto4.Texto
                    sel.SubItems(27).Text = frm.CCoAuditoria1.CCajaTextoROAC5.Texto & StringDecoder.DecodeString("#įȡ") & frm.CCoAuditoria1.CCajaTexto5.Texto
                    sel.SubItems(28).Text = frm.CComboDescriptoraTipoOpinion.Valor
                    sel.SubItems(29).Text = frm.CComboDescriptoraTipoOpinion.Texto

                    sel.SubItems(30).Text = frm.CComboDescriptoraProvincia.Valor
                    sel.SubItems(31).Text = frm.CComboDescriptoraProvincia.Texto

                    sel.SubItems(32).Text = frm.UcCajaTextoNumericoFAuditoria.Texto
                    sel.SubItems(33).Text = frm.UcCajaTextoNumericoHAuditoria.Texto
                    sel.SubItems(34).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH0.Texto
                    sel.SubItems(35).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras0.Texto
                    sel.SubItems(36).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH1.Texto
                    sel.SubItems(37).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras1.Texto
                    sel.SubItems(38).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoH2.Texto
                    sel.SubItems(39).Text = frm.COtroTipoDeTrabajo1.UcCajaTextoNumericoHoras2.Texto
                    sel.SubItems(40).Text = frm.COtroTipoDeTrabajo1.CEtiquetaH.Texto
                    sel.SubItems(41).Text = frm.COtroTipoDeTrabajo1.CEtiquetaHoras.Texto

                    sel.SubItems(42).Text = frm.UcCajaTextoNumericoCifraActivo.Texto
                    sel.SubItems(43).Text = frm.UcCajaTextoNumericoCifraActivoAnterior.Texto

                    ' Tag is treated as the previous name. When it differs from the edited text,
                    ' UpdateRowValue receives the new text and then the old one, and every list
                    ' that shows the old text is rewritten.
                    If frm.CCajaTextoDenominacion.Tag <> frm.CCajaTextoDenominacion.Texto Then
                        AppGlobals.Declaracion.UpdateRowValue(frm.CCajaTextoDenominacion.Texto, frm.CCajaTextoDenominacion.Tag)

                        ' Rewrites column 2 of every row in this list whose text equals Tag, so
                        ' other records with the same name follow the edit; the selected row
                        ' already holds the new text.
                        For i As Integer = 0 To Me.CListview1.ListView1.Items.Count - 1
                            If Me.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Tag Then
                                Me.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Texto
                            End If
                        Next


                        'buscar en la lista informes facturas

                        For i As Integer = 0 To MainForm.UsrInformesFacturacion1.CListview1.ListView1.Items.Count - 1

                            ' In the UsrInformesFacturacion1 list on MainForm the name can appear
                            ' in column 2 or column 5, and each column is checked separately, so a
                            ' row that matches in both is changed in both.
                            If MainForm.UsrInformesFacturacion1.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Tag Then


                                MainForm.UsrInformesFacturacion1.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Texto
                            End If

                            If MainForm.UsrInformesFacturacion1.CListview1.ListView1.Items(i).SubItems(5).Text = frm.CCajaTextoDenominacion.Tag Then


                                MainForm.UsrInformesFacturacion1.CListview1.ListView1.Items(i).SubItems(5).Text = frm.CCajaTextoDenominacion.Texto
                            End If


                        Next

                        'buscar en la lista facturacion red

                        For i As Integer = 0 To MainForm.UsrFacturacionRed1.CListview1.ListView1.Items.Count - 1

                            ' UsrFacturacionRed1 is checked in column 2 only.
                            If MainForm.UsrFacturacionRed1.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Tag Then

                                MainForm.UsrFacturacionRed1.CListview1.ListView1.Items(i).SubItems(2).Text = frm.CCajaTextoDenominacion.Texto
                            End If

                        Next

                    End If
                    ' The edited row is selected and focused again once all changes are written.
                    sel.Selected = True
                    sel.Focused = True
                End With
                frm.Close()
                frm = Nothing
                Me.actualizarTotales()
            End If
        End With
    End Sub


    ''' <summary>
    ''' Handles the delete event after a Yes answer: it builds a key from the selected row, removes
    ''' the matching data through RemoveBySwappedPair, then removes the list row.
    ''' </summary>
    Private Sub eliminar() Handles CListview1.EvtEliminar
        Dim resp As DialogResult = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resp = Windows.Forms.DialogResult.Yes Then
            Try

                ' The key is column 3, a decoded separator and then column 0, in that order. An
                ' empty selection throws inside the Try and ends up in the error message box.
                Dim filtro As String = Me.CListview1.ListView1.SelectedItems.Item(0).SubItems(3).Text & _
                                StringDecoder.DecodeString(";") & Me.CListview1.ListView1.SelectedItems.Item(0).Text

                AppGlobals.Declaracion.RemoveBySwappedPair(filtro)
                ' Removal from the shared data comes first, so if RemoveBySwappedPair throws, the
                ' row stays visible and the totals are not recomputed.
                Me.CListview1.ListView1.SelectedItems.Item(0).Remove()
                Me.actualizarTotales()
                Me.CListview1.UpdateCountLabel()
            Catch ex As Exception
                MessageBox.Show(ex.Message, StringDecoder.DecodeString(""), _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles the delete-all event after a Yes answer by resetting the shared data and then
    ''' emptying the list.
    ''' </summary>
    Private Sub eliminarTodo() Handles CListview1.EvtEliminarTodo
        Dim resp As DialogResult = MessageBox.Show(StringDecoder.DecodeString(""), StringDecoder.DecodeString(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If resp = Windows.Forms.DialogResult.Yes Then
            Try

                ' ResetCache runs before the list is cleared, so a failure there leaves every row
                ' in place and shows the exception message instead.
                AppGlobals.Declaracion.ResetCache()
                Me.CListview1.ListView1.Items.Clear()

                Me.actualizarTotales()
                Me.CListview1.UpdateCountLabel()
            Catch ex As Exception
                MessageBox.Show(ex.Message, StringDecoder.DecodeString(""), _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Resets the four total labels to 0 and empties the list without touching
    ''' AppGlobals.Declaracion, so the next actualizarTotales call shows whatever totals that object
    ''' still computes.
    ''' </summary>
    Public Sub ClearView()
        Me.CEtiquetaImporte.Texto = CStr(0)
        Me.CEtiquetaHoras.Texto = CStr(0)
        Me.CEtiquetaNoImporte.Texto = CStr(0)
        Me.CEtiquetaNoHoras.Texto = CStr(0)

        Me.CListview1.Visible = True
        Me.CListview1.ListView1.Items.Clear()

        Me.CListview1.UpdateCountLabel()
    End Sub

    ''' <summary>
    ''' Appends one row per record returned by GetRecordsByIdH to whatever the list already holds;
    ''' nothing is cleared first, so two calls without ClearView show each record twice.
    ''' </summary>
    Public Sub LoadDeclarations()
        ' SuspendLayout and ResumeLayout bracket the bulk add, so layout work is deferred until
        ' every row is in.
        Me.CListview1.ListView1.SuspendLayout()
        ' The totals are computed before any row is read; this works because they come from
        ' AppGlobals.Declaracion and not from the list.
        Me.actualizarTotales()

        Dim newtabla As DataTable = AppGlobals.Declaracion.GetRecordsByIdH()

        With newtabla



            For Each row As DataRow In .Rows
                With Me.CListview1.ListView1
                    Dim item As New ListViewItem(row.Item(StringDecoder.DecodeString("")).ToString)
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")).ToString)
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")).ToString)

                    ' The same id field is read as an integer to choose the column 4 label; a null
                    ' or non-numeric value throws here.
                    Dim n As Integer = CInt(row.Item(StringDecoder.DecodeString("")))

                    If n >= 100 And n <= 199 Then
                        item.SubItems.Add(StringDecoder.DecodeString("") & CStr(n - 99) & StringDecoder.DecodeString("("))
                    End If
                    If n >= 200 And n <= 299 Then
                        item.SubItems.Add(StringDecoder.DecodeString("") & CStr(n - 199) & StringDecoder.DecodeString("("))

                    End If

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    ' Boolean fields serve directly as the IIf condition and become the same
                    ' marker strings that nuevo writes.
                    item.SubItems.Add(IIf(row.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("Gōɏ͗")))
                    item.SubItems.Add(IIf(row.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))
                    item.SubItems.Add(IIf(row.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    item.SubItems.Add(IIf(row.Item(StringDecoder.DecodeString("AŰɋ͑")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    ' Joins two fields with the separator nuevo uses, producing the column 21 text
                    ' that modificar splits.
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(IIf(row.Item(StringDecoder.DecodeString("")), StringDecoder.DecodeString("Y"), StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")) & StringDecoder.DecodeString("#įȡ") & row.Item(StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))


                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))


                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    ' hI, hIV and hV are decimals, and HJ, HK and HL are integers, read from six
                    ' fields; they are not stored on their own but summed for columns 40 and 41.
                    ' CDec and CInt throw on a null field.
                    Dim hI As Decimal = CDec(row.Item(StringDecoder.DecodeString("")))
                    Dim HJ As Integer = CInt(row.Item(StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    Dim hIV As Decimal = CDec(row.Item(StringDecoder.DecodeString("")))
                    Dim HK As Integer = CInt(row.Item(StringDecoder.DecodeString("")))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))


                    Dim hV As Decimal = CDec(row.Item(StringDecoder.DecodeString("")))
                    Dim HL As Integer = CInt(row.Item(StringDecoder.DecodeString("")))



                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    ' Columns 40 and 41 are the sums of the three decimals and the three integers:
                    ' 1.5, 2 and 0.25 give 3.75, and 2, 3 and 1 give 6.
                    item.SubItems.Add(CStr(hI + hIV + hV))
                    item.SubItems.Add(CStr(HJ + HK + HL))

                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))
                    item.SubItems.Add(row.Item(StringDecoder.DecodeString("")))

                    ' Tag is the position before the add, as in nuevo, and every loaded item is
                    ' also marked selected and focused.
                    item.Tag = Me.CListview1.ListView1.Items.Count
                    item.Selected = True
                    item.Focused = True
                    .Items.Add(item)
                End With
            Next
        End With
        Me.CListview1.UpdateCountLabel()
        Me.CListview1.ListView1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Formats four values computed by AppGlobals.Declaracion into the total labels. It never reads
    ''' the list rows, so it reflects the shared data at the moment it is called.
    ''' </summary>
    Private Sub actualizarTotales()
        Me.CEtiquetaImporte.Texto = Format(AppGlobals.Declaracion.ComputeDecimal(), StringDecoder.DecodeString(""))
        Me.CEtiquetaHoras.Texto = Format(AppGlobals.Declaracion.ComputeLong(), StringDecoder.DecodeString(""))
        Me.CEtiquetaNoImporte.Texto = Format(AppGlobals.Declaracion.SumThreeDecimals(), StringDecoder.DecodeString(""))
        Me.CEtiquetaNoHoras.Texto = Format(AppGlobals.Declaracion.SumThreeLongs(), StringDecoder.DecodeString(""))
    End Sub

End Class
