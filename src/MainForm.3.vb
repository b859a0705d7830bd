' Builds an XML export of the form's data and saves it to a file the user picks. The validation
' errors from AppGlobals.Declaracion are checked first, and any error stops the export before a
' dialog opens. The document has a root Modelos element whose first child, Declaracion, holds one
' element per single-value field read from the UsrDatos1, UsrCorporaciones1, UsrRed1 and
' UsrTransparencia1 controls. After it come up to nine list sections, one per list view, each
' added only when its list has rows; each row becomes one element whose cell texts are stored as
' attributes. The finished tree goes through SignDocument and is then saved, while a progress
' panel is shown and the form's controls are disabled until the work ends.
Imports System.Xml

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Convertir Xml"
    ''' <summary>
    ''' Handler for the XML menu item; the whole export runs here on the UI thread, in a fixed
    ''' order: error check, output folder, file dialog, document build, signing call, save, UI
    ''' restore. Any failure after the user confirms a file name is caught by the outer Try, shown
    ''' in a message box, and leaves no file written, because Save is the last step inside that Try.
    ''' Cancelling the dialog, or an empty file name, ends the method without touching the UI state.
    ''' </summary>
    Private Sub ExportToXml(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        'Comprobamos Errores
        Dim le As ArrayList = AppGlobals.Declaracion.GetErrors()
        Dim c As Integer = le.Count
        ' The While loop runs its body at most once, because Exit Sub leaves on the first pass, so
        ' it works as an If: with one or more errors the list is shown in a modal ErrorListForm
        ' and the export stops; with zero errors the body is skipped.
        While c > 0
            ' The form gets the same ArrayList that GetErrors returned, so it shows exactly the
            ' errors that blocked this export.
            Dim pE As New ErrorListForm
            pE.ListaErrores = le
            ' ShowDialog blocks until the user closes the error list; only after that does Exit
            ' Sub return, with nothing built or saved.
            pE.ShowDialog()
            Exit Sub
        End While

        'Vemos si existe la carpeta escritorio o la creamos
        Dim ruta As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The desktop path is used as the dialog's starting folder, so it is created if it does
        ' not exist; when it already exists nothing is changed.
        If Not IO.Directory.Exists(ruta) Then
            MkDir(ruta)
        End If

        ' A save dialog, filtered to .xml files, chooses the output path; SaveFileDialog asks
        ' before overwriting an existing file by default, so a confirmed name may replace a file
        ' already there.
        Dim analizador As New SaveFileDialog
        analizador.Filter = "Archivos xml (*.xml)|*.xml"
        analizador.Title = "Elige el archivo xml para guardar el modelo"
        analizador.InitialDirectory = ruta
        ' The proposed file name is the ROAC label text plus ".xml", e.g. a label reading S1234
        ' proposes S1234.xml; an empty label proposes just ".xml".
        analizador.FileName = UsrDatos1.CEtiquetaROAC.Texto + ".xml"
        ' Only DialogResult.OK is handled; Cancel or closing the dialog falls through the Select
        ' Case and the method ends with no UI change.
        Select Case analizador.ShowDialog
            Case DialogResult.OK
                ' Guards against an OK with an empty file name, which would give Save nothing to
                ' write to.
                If analizador.FileName <> "" Then
                    ' The busy state set here (wait cursor, disabled controls, visible progress
                    ' panel) is undone in the Finally block, so it is restored whether the build
                    ' succeeds or throws.
                    Me.Cursor = Cursors.WaitCursor
                    SetControlsEnabled(False)
                    ' First progress update, with a caption; the later calls pass an empty caption
                    ' and larger step numbers as the export advances.
                    UpdateProgressPanel("Creando Fichero XML", 1, 2, 0)
                    pnlCarga.Visible = True
                    pnlCarga.BringToFront()
                    ' Refresh forces the panel and cursor to paint now, because the long build
                    ' that follows runs on the UI thread and gives the form no chance to repaint
                    ' until it ends.
                    Me.Refresh()
                    ' Everything from building the tree to saving the file is inside this Try, so
                    ' an exception at any point, such as a missing list column, shows its message
                    ' and skips the save.
                    Try
                        'Creamos el Documento
                        Dim AC As XmlAttribute
                        ' An XmlDataDocument is used here only through its XmlDocument methods:
                        ' nodes are created by the document and then attached, because a node can
                        ' only be added to the document that created it.
                        Dim objDoc As New XmlDataDocument
                        ' Creamos la sección de declaración del documento
                        Dim xmlDeclaracion As XmlDeclaration = objDoc.CreateXmlDeclaration("1.0", "", "")

                        ' Setting Encoding on the declaration makes the saved file declare UTF-8,
                        ' and XmlDocument.Save writes the file in the encoding its declaration
                        ' names.
                        xmlDeclaracion.Encoding = "UTF-8"
                        ' With PreserveWhitespace set to True, Save writes the nodes as built,
                        ' without adding indentation or line breaks between elements.
                        objDoc.PreserveWhitespace = True
                        ' The declaration is appended before the root element, keeping it the
                        ' first node of the document as XML requires.
                        objDoc.AppendChild(xmlDeclaracion)
                        ' Modelos is the single root; Declaracion and every list section below are
                        ' appended directly under it, in the order the code reaches them.
                        Dim ctrl As XmlElement = objDoc.CreateElement("Modelos")
                        objDoc.AppendChild(ctrl)
                        ' Cp and CP1 are declared As Object, so calls such as AppendChild on them
                        ' are late bound and resolved at run time on the XmlElement they hold; CP2
                        ' is typed as XmlNode.
                        Dim Cp, CP1 As Object, CP2 As XmlNode

                        ' Declaracion is created and attached before it has any children, so the
                        ' following appends fill it in place; it is always present, even when
                        ' every field is empty.
                        Cp = objDoc.CreateElement("Declaracion")
                        ctrl.AppendChild(Cp)

                        ' One XmlNode variable is reused for every single-value field: each
                        ' CreateElement gives a new node, and the previous one stays in the tree
                        ' because it was already appended.
                        Dim Elemento As XmlNode

                        ' The eleven fields from UsrDatos1 become the first children of
                        ' Declaracion, in this order; each takes the Texto of the label named on
                        ' its line.
                        With UsrDatos1
                            Elemento = objDoc.CreateElement("Modelo")
                            ' Modelo is written with a fixed value, not read from any control, so
                            ' it is the same on every export.
                            Elemento.InnerText = CStr(2018)
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("BaseImponible")
                            ' The element names and the controls feeding them are paired only by
                            ' these lines, e.g. BaseImponible takes the text of
                            ' CEtiquetaTipoDocumento; a change to either side must keep the pairs
                            ' as the file's readers expect them.
                            Elemento.InnerText = .CEtiquetaTipoDocumento.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("TipoDocumento")
                            Elemento.InnerText = .CEtiquetaDocumento.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("CodigoROAC")
                            Elemento.InnerText = .CEtiquetaROAC.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("Nombre")
                            Elemento.InnerText = .CEtiquetaNombre.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("Apellidos")
                            Elemento.InnerText = .CEtiquetaApellidos.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("PeriodoDesde")
                            ' Mid keeps at most the first ten characters, so a text such as
                            ' "05/03/2020 0:00:00" becomes "05/03/2020", and a shorter text is
                            ' written unchanged.
                            Elemento.InnerText = Mid(.CEtiquetadDesde.Texto, 1, 10)
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("PeriodoHasta")
                            ' PeriodoHasta is trimmed the same way as PeriodoDesde, so both period
                            ' bounds keep only their first ten characters.
                            Elemento.InnerText = Mid(.CEtiquetahasta.Texto, 1, 10)
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("CorreoElectronico")
                            Elemento.InnerText = .CEtiquetaEmail.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("PaginaWebCNMV")
                            Elemento.InnerText = .CEtiquetaWeb.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("FaxDomicilioOficinaCN")
                            Elemento.InnerText = .CEtiquetaFax.Texto
                            Cp.AppendChild(Elemento)
                        End With


                        ' Three corporation names follow, still under Declaracion; they come from
                        ' three separate labels and are written as entered, empty or not.
                        With UsrCorporaciones1
                            Elemento = objDoc.CreateElement("NombreCorporacion1")
                            Elemento.InnerText = .CEtiquetaCN1.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("NombreCorporacion2")
                            Elemento.InnerText = .CEtiquetaCN2.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("NombreCorporacionDominante")
                            Elemento.InnerText = .CEtiquetaCN3.Texto
                            Cp.AppendChild(Elemento)

                        End With

                        ' UsrRed1 feeds two parts of the export: these three scalar fields go into
                        ' Declaracion here, and its list view feeds the DatosFirma section further
                        ' down.
                        With UsrRed1
                            Elemento = objDoc.CreateElement("CodigoConsultura")
                            Elemento.InnerText = .CEtiquetaInfoCodigo.Texto
                            Cp.AppendChild(Elemento)

                            Elemento = objDoc.CreateElement("Lugar")
                            Elemento.InnerText = .CEtiquetaLugar.Texto
                            Cp.AppendChild(Elemento)

                            ' Both branches create a Fecha element, so the element is always
                            ' present; a non-empty text is cut to its first ten characters, and an
                            ' empty one gives an element with empty text.
                            If .CEtiquetafecha.Texto <> "" Then
                                Elemento = objDoc.CreateElement("Fecha")
                                Elemento.InnerText = Mid(.CEtiquetafecha.Texto, 1, 10)
                                Cp.AppendChild(Elemento)
                            Else
                                Elemento = objDoc.CreateElement("Fecha")
                                Elemento.InnerText = ""
                                Cp.AppendChild(Elemento)
                            End If

                        End With

                        ' The last two Declaracion fields come from UsrTransparencia1; after
                        ' these, every later element goes directly under the root instead of under
                        ' Declaracion.
                        With UsrTransparencia1
                            Elemento = objDoc.CreateElement("DireccionInternet")
                            Elemento.InnerText = .CEtiquetaInternet.Texto
                            Cp.AppendChild(Elemento)

                            ' Vigencia follows the same rule as Fecha: always emitted, cut to ten
                            ' characters when there is text, empty otherwise.
                            If .CEtiquetaVigencia.Texto <> "" Then
                                Elemento = objDoc.CreateElement("Vigencia")
                                Elemento.InnerText = Mid(.CEtiquetaVigencia.Texto, 1, 10)
                                Cp.AppendChild(Elemento)
                            Else
                                Elemento = objDoc.CreateElement("Vigencia")
                                Elemento.InnerText = ""
                                Cp.AppendChild(Elemento)
                            End If

                        End With

                        ' Each list section below follows one pattern: when the list view has at
                        ' least one row, a section element is appended to the root and every row
                        ' becomes one child element; an empty list leaves the section out of the
                        ' file entirely.
                        With UsrOficinas1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("RelacionOficinas")
                                ctrl.AppendChild(CP1)
                                ' Rows are read in the list view's display order, so the child
                                ' elements appear in the same order as the rows on screen.
                                For i As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("InformacionOficinas")
                                    ' The ID attribute comes from the row's own Text (its first
                                    ' column); the remaining attributes come from SubItems by
                                    ' fixed column index.
                                    AC = objDoc.CreateAttribute("ID")
                                    AC.Value = .Items(i).Text
                                    CP2.Attributes.Append(AC)
                                    ' AppendChild is called again after every attribute, but
                                    ' appending a node that is already the last child of the same
                                    ' parent leaves it in place, so each row still gives exactly
                                    ' one child element.
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PAIS")
                                    ' The column indexes are fixed: this section reads SubItems 2
                                    ' to 12 and 14 to 20, so column 1 and column 13 are not
                                    ' exported, and a row with fewer columns throws and aborts the
                                    ' whole export.
                                    AC.Value = .Items(i).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Provincia")
                                    AC.Value = .Items(i).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Localidad")
                                    AC.Value = .Items(i).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CodigoPostal")
                                    AC.Value = .Items(i).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Direccion")
                                    AC.Value = .Items(i).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("TelefonoFax")
                                    AC.Value = .Items(i).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CorreoElectronico")
                                    AC.Value = .Items(i).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PropietarioArrendatario")
                                    AC.Value = .Items(i).SubItems(9).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NombreOficina")
                                    AC.Value = .Items(i).SubItems(10).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("TelefonoTemporal")
                                    AC.Value = .Items(i).SubItems(11).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NombreContacto")
                                    AC.Value = .Items(i).SubItems(12).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Tipo")
                                    AC.Value = .Items(i).SubItems(14).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Attribute names such as this one contain accented letters;
                                    ' they are valid XML names and are saved in the declared UTF-8
                                    ' encoding.
                                    AC = objDoc.CreateAttribute("PaisUbicaciónServidores")
                                    AC.Value = .Items(i).SubItems(15).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DireccionServidores")
                                    AC.Value = .Items(i).SubItems(16).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PropiedadServidores")
                                    AC.Value = .Items(i).SubItems(17).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EmpresaQueProporcionaServidores")
                                    AC.Value = .Items(i).SubItems(18).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Activa and Activo are written as flags, not as the cell
                                    ' text: a cell reading exactly "Si" gives 1, and any other
                                    ' text, including an empty one, gives 0; the comparison is
                                    ' case-sensitive.
                                    Dim Activa As Integer = IIf(.Items(i).SubItems(19).Text = "Si", 1, 0)
                                    Dim Activo As Single = IIf(.Items(i).SubItems(20).Text = "Si", 1, 0)

                                    AC = objDoc.CreateAttribute("Activa")
                                    ' Assigning the Integer (and below the Single) to Value
                                    ' converts it to text, so the attribute holds "1" or "0".
                                    AC.Value = Activa
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Activo")
                                    AC.Value = Activo
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With

                        ' The exterior offices use a shorter row: the country is in SubItems(1)
                        ' here, not in SubItems(2) as for the main offices, so the indexes of the
                        ' two sections cannot be swapped.
                        With UsrOficinasE1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("OficinasExteriores")
                                ctrl.AppendChild(CP1)
                                For o As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("InformacionOficinasE")

                                    AC = objDoc.CreateAttribute("ID")
                                    AC.Value = .Items(o).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Pais")
                                    ' This section reads SubItems 1 to 10 in order with no gaps,
                                    ' so a row with fewer than eleven columns makes the export
                                    ' fail.
                                    AC.Value = .Items(o).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Provincia")
                                    AC.Value = .Items(o).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Localidad")
                                    AC.Value = .Items(o).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CodigoPostal")
                                    AC.Value = .Items(o).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Direccion")
                                    AC.Value = .Items(o).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("TelefonoFax")
                                    AC.Value = .Items(o).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CorreoElectronico")
                                    AC.Value = .Items(o).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PropietarioArrendatario")
                                    AC.Value = .Items(o).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Same "Si"-to-1 rule as in the office section, applied to
                                    ' columns 9 and 10 of this list.
                                    Dim Activa As Integer = IIf(.Items(o).SubItems(9).Text = "Si", 1, 0)
                                    Dim Activo As Single = IIf(.Items(o).SubItems(10).Text = "Si", 1, 0)

                                    AC = objDoc.CreateAttribute("Activa")
                                    AC.Value = Activa
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Activo")
                                    AC.Value = Activo
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With

                        ' The registration history section writes four plain text attributes per
                        ' row: ID from Text, then Tipo, Fecha and Motivo from SubItems 1 to 3,
                        ' with no trimming or conversion.
                        With UsrInscripcion1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("InscripcionRegAuditores")
                                ctrl.AppendChild(CP1)
                                For i As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("HistoricoInscripcion")
                                    AC = objDoc.CreateAttribute("ID")
                                    AC.Value = .Items(i).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Tipo")
                                    AC.Value = .Items(i).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Fecha")
                                    AC.Value = .Items(i).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Motivo")
                                    AC.Value = .Items(i).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With
                        ''Personal Auditor
                        With UsrPersonalAuditor1.CListview1.ListView1
                            ' In the auditor staff list the first column holds the name and
                            ' SubItems(1) holds the ID, so ID and Nombre are read in the opposite
                            ' order from the office sections.
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("PersonalAuditor")
                                ctrl.AppendChild(CP1)
                                For a As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("AuditoresDelModelo")
                                    AC = objDoc.CreateAttribute("ID")
                                    ' Columns 5, 9, 10, 14 and 15 of this list are not read; the
                                    ' exported columns are 1 to 4, 6 to 8, 11 to 13 and 16 to 18.
                                    AC.Value = .Items(a).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Nombre")
                                    AC.Value = .Items(a).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Apellidos")
                                    AC.Value = .Items(a).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DNI")
                                    AC.Value = .Items(a).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumeroAbreviado")
                                    AC.Value = .Items(a).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CorreoElectronico")
                                    AC.Value = .Items(a).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Nacionalidad")
                                    ' Some cells hold two values joined by a hyphen; Split breaks
                                    ' them apart and element 0 is the text before the first
                                    ' hyphen, e.g. "ES-FR" gives Nacionalidad "ES".
                                    AC.Value = Split(.Items(a).SubItems(7).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PaisDeResidencia")
                                    ' Element 1 is the text between the first and second hyphen,
                                    ' so "ES-FR" gives "FR"; a cell with no hyphen, including an
                                    ' empty one, has only element 0, so this index throws and the
                                    ' outer Catch shows the error with no file saved.
                                    AC.Value = Split(.Items(a).SubItems(7).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumeroPasaporte")
                                    AC.Value = .Items(a).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("TelefonoContacto")
                                    AC.Value = .Items(a).SubItems(11).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PuestoAuditor1")
                                    ' Column 12 is split the same way: the part before the first
                                    ' hyphen goes to PuestoAuditor1 and the part after it to
                                    ' PuestoAuditor, so this cell must also contain a hyphen.
                                    AC.Value = Split(.Items(a).SubItems(12).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PuestoAuditor")
                                    AC.Value = Split(.Items(a).SubItems(12).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FInicioFuncionesEnElPuesto")
                                    AC.Value = .Items(a).SubItems(13).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FFinalFuncionesEnElPuesto")
                                    ' FFinalFuncionesEnElPuesto is read from column 16, not 14, so
                                    ' columns 14 and 15 are skipped between the start and end
                                    ' dates.
                                    AC.Value = .Items(a).SubItems(16).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("SocioEmpleadoCorporaciones")
                                    ' Column 17 also holds two hyphen-joined parts; a value such
                                    ' as "Socio-01/01/2019" gives "Socio" and "01/01/2019". A date
                                    ' written with hyphens, such as "Socio-01-01-2019", gives only
                                    ' "01" as FechaContratacion, because element 1 stops at the
                                    ' next hyphen.
                                    AC.Value = Split(.Items(a).SubItems(17).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaContratacion")
                                    AC.Value = Split(.Items(a).SubItems(17).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaCese")
                                    AC.Value = .Items(a).SubItems(18).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With

                        ''Personal No Auditor
                        With UsrPersonalNoAuditor1.CListview1.ListView1
                            ' The non-auditor staff section has the same ID/Nombre column order as
                            ' the auditor section but different later columns, and adds two cells,
                            ' 12 and 16, that may be empty.
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("PersonalNoAuditor")
                                ctrl.AppendChild(CP1)
                                For nA As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("PersonalNoAuditores")
                                    AC = objDoc.CreateAttribute("ID")
                                    AC.Value = .Items(nA).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Nombre")
                                    AC.Value = .Items(nA).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Apellidos")
                                    AC.Value = .Items(nA).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DNI")
                                    AC.Value = .Items(nA).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CorreoElectronico")
                                    AC.Value = .Items(nA).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Nacionalidad")
                                    ' Column 6 must hold a hyphen, as must columns 8, 10 and 14
                                    ' below; an empty or unhyphenated value in any of them stops
                                    ' the export with an index error.
                                    AC.Value = Split(.Items(nA).SubItems(6).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PaisDeResidencia")
                                    AC.Value = Split(.Items(nA).SubItems(6).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("TelefonoContacto")
                                    AC.Value = .Items(nA).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' The location cell is read once into a variable and split
                                    ' twice: the part before the first hyphen becomes Ubicacion
                                    ' and the part after it UbicacionDetalle.
                                    Dim Ubicacion As String
                                    Ubicacion = .Items(nA).SubItems(8).Text

                                    AC = objDoc.CreateAttribute("Ubicacion")
                                    AC.Value = Split(Ubicacion, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("UbicacionDetalle")
                                    AC.Value = Split(Ubicacion, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumeroAbreviado")
                                    AC.Value = .Items(nA).SubItems(9).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PuestoAuditor1")
                                    AC.Value = Split(.Items(nA).SubItems(10).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PuestoAuditor")
                                    AC.Value = Split(.Items(nA).SubItems(10).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaInicioFunciones")
                                    AC.Value = .Items(nA).SubItems(11).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    Dim F As String
                                    F = .Items(nA).SubItems(12).Text

                                    ' Column 12 may be empty: in that case both attributes are
                                    ' written with empty text, which avoids indexing element 1 of
                                    ' an empty Split result; otherwise the cell is split at its
                                    ' hyphens as for the other paired columns.
                                    If F = "" Then
                                        AC = objDoc.CreateAttribute("SocioEmpleadoAuditorPaís")
                                        AC.Value = F
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)

                                        AC = objDoc.CreateAttribute("FInicioEntidadCorporación")
                                        AC.Value = F
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    Else
                                        AC = objDoc.CreateAttribute("SocioEmpleadoAuditorPaís")
                                        AC.Value = Split(F, "-")(0)
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)

                                        AC = objDoc.CreateAttribute("FInicioEntidadCorporación")
                                        AC.Value = Split(F, "-")(1)
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    End If

                                    ' The end date in column 13 is copied as-is, empty or not.
                                    AC = objDoc.CreateAttribute("FinEntidadCorporación")
                                    AC.Value = .Items(nA).SubItems(13).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Column 14 holds the initial and final period joined by a
                                    ' hyphen; unlike columns 12 and 16 it has no empty-value
                                    ' branch.
                                    AC = objDoc.CreateAttribute("PeriodoInicial")
                                    AC.Value = Split(.Items(nA).SubItems(14).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PeriodoFinal")
                                    AC.Value = Split(.Items(nA).SubItems(14).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("HechoRelevante")
                                    AC.Value = .Items(nA).SubItems(15).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    Dim FH As String
                                    FH = .Items(nA).SubItems(16).Text

                                    ' The relevant-fact link in column 16 follows the same rule as
                                    ' column 12: an empty cell gives two empty attributes, and
                                    ' anything else is split, so a non-empty value without a
                                    ' hyphen still throws.
                                    If FH = "" Then
                                        AC = objDoc.CreateAttribute("VinculacióHechoRelevante")
                                        AC.Value = FH
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)

                                        AC = objDoc.CreateAttribute("Fecha")
                                        AC.Value = FH
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    Else
                                        AC = objDoc.CreateAttribute("VinculacióHechoRelevante")
                                        AC.Value = Split(FH, "-")(0)
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)

                                        AC = objDoc.CreateAttribute("Fecha")
                                        AC.Value = Split(FH, "-")(1)
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    End If

                                Next
                            End If
                        End With


                        ' The signing section comes from UsrRed1's list view; the first column
                        ' goes to NumeroAuditor and SubItems(1) to Codigo, so the two are again
                        ' read in swapped order.
                        With UsrRed1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("DatosFirma")
                                ctrl.AppendChild(CP1)
                                For fr As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("FirmaAuditores")
                                    AC = objDoc.CreateAttribute("Codigo")
                                    AC.Value = .Items(fr).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumeroAuditor")
                                    AC.Value = .Items(fr).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NombreApellidosAuditorNacionalFirmante")
                                    AC.Value = .Items(fr).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaFirma")
                                    AC.Value = .Items(fr).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Columns 4 to 8 are exported under numbered names (Dato4 to
                                    ' Dato8) matching their SubItems indexes, so every row must
                                    ' have at least nine columns.
                                    AC = objDoc.CreateAttribute("Dato4")
                                    AC.Value = .Items(fr).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato5")
                                    AC.Value = .Items(fr).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato6")
                                    AC.Value = .Items(fr).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato7")
                                    AC.Value = .Items(fr).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato8")
                                    AC.Value = .Items(fr).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)
                                Next
                            End If
                        End With


                        ' The reports section is the widest: it reads SubItems up to index 43, so
                        ' every row must have at least 44 columns or the export stops with an
                        ' error.
                        With UsrInformes1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("RelacionInformes")
                                ctrl.AppendChild(CP1)
                                For i As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("InformesDeLaSociedad")
                                    AC = objDoc.CreateAttribute("Codigo")
                                    ' Codigo comes from SubItems(1) and NumeroCorrelativo from the
                                    ' first column, the same swapped order as the signing section.
                                    AC.Value = .Items(i).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumeroCorrelativo")
                                    AC.Value = .Items(i).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Tipo")
                                    AC.Value = .Items(i).SubItems(2).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    Dim Codigo1 As String
                                    ' Column 3 is copied through a local variable unchanged, and
                                    ' column 4 is not exported; the next attribute reads column 5.
                                    Codigo1 = .Items(i).SubItems(3).Text

                                    AC = objDoc.CreateAttribute("Codigo1")
                                    AC.Value = Codigo1
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("CIF")
                                    AC.Value = .Items(i).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' NIF is a flag, not the cell text: an empty column 6 gives 1
                                    ' and any text gives 0, so the attribute reads "1" or "0".
                                    Dim NIF As Integer = IIf(.Items(i).SubItems(6).Text = "", 1, 0)

                                    AC = objDoc.CreateAttribute("NIF")
                                    AC.Value = NIF
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Entidades")
                                    AC.Value = .Items(i).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DenominacionSocial")
                                    AC.Value = .Items(i).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("InformeInscritoMVNR")
                                    AC.Value = .Items(i).SubItems(9).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    Dim ES As String

                                    ' Column 10 is copied through ES unchanged and exported as
                                    ' Dato10.
                                    ES = .Items(i).SubItems(10).Text
                                    AC = objDoc.CreateAttribute("Dato10")
                                    AC.Value = ES
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' PaisSede and FechaCierre are Strings filled from IIf with
                                    ' numbers, so they hold "1" when their cell is empty and "0"
                                    ' when it has text; the country and date themselves are not
                                    ' written.
                                    Dim PaisSede As String = IIf(.Items(i).SubItems(11).Text = "", 1, 0)
                                    Dim FechaCierre As String = IIf(.Items(i).SubItems(12).Text = "", 1, 0)

                                    AC = objDoc.CreateAttribute("PaisUbicaciónSedeSociedad")
                                    AC.Value = PaisSede
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaCierreEjercicio")
                                    AC.Value = FechaCierre
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EstadosCUentasAnuales")
                                    AC.Value = .Items(i).SubItems(13).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("InformePropuestaAplicacionBeneficios")
                                    AC.Value = .Items(i).SubItems(14).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FechaInicioEncarg")
                                    AC.Value = .Items(i).SubItems(15).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("AgrupAuditoriasYInformesEspeciales")
                                    AC.Value = .Items(i).SubItems(16).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DelGrupoIntrag")
                                    ' DelGrupoIntrag follows the same empty-means-1 rule for
                                    ' column 17; the IIf result is converted straight to text on
                                    ' assignment.
                                    AC.Value = IIf(.Items(i).SubItems(17).Text = "", 1, 0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Informeatribuidos")
                                    AC.Value = .Items(i).SubItems(18).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Numinfo")
                                    ' Column 19 is skipped between Informeatribuidos and Numinfo,
                                    ' and columns 21 and 22 between Numinfo and FDInicial.
                                    AC.Value = .Items(i).SubItems(20).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FDInicial")
                                    ' Columns 23 to 27 each hold a start and end value joined by a
                                    ' hyphen, split into an Initial/Final pair of attributes; each
                                    ' of the five cells must contain a hyphen, so an empty range
                                    ' stops the export.
                                    AC.Value = Split(.Items(i).SubItems(23).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FDFinal")
                                    AC.Value = Split(.Items(i).SubItems(23).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EInicial")
                                    AC.Value = Split(.Items(i).SubItems(24).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EFinal")
                                    AC.Value = Split(.Items(i).SubItems(24).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F1IInicial")
                                    AC.Value = Split(.Items(i).SubItems(25).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F1FFinal")
                                    AC.Value = Split(.Items(i).SubItems(25).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F2IInicial")
                                    AC.Value = Split(.Items(i).SubItems(26).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F2FFinal")
                                    AC.Value = Split(.Items(i).SubItems(26).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F3IInicial")
                                    AC.Value = Split(.Items(i).SubItems(27).Text, "-")(0)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("F3FFinal")
                                    AC.Value = Split(.Items(i).SubItems(27).Text, "-")(1)
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EncDirCurso")
                                    ' From here the reads skip columns 29, 31, 40 and 41; the
                                    ' remaining columns up to 43 are copied as text.
                                    AC.Value = .Items(i).SubItems(28).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("EncGrupIntCur")
                                    AC.Value = .Items(i).SubItems(30).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumInfTrabInf")
                                    AC.Value = .Items(i).SubItems(32).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NombAudi")
                                    AC.Value = .Items(i).SubItems(33).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DNIAudi")
                                    AC.Value = .Items(i).SubItems(34).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("NumROAC")
                                    AC.Value = .Items(i).SubItems(35).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Pais1")
                                    AC.Value = .Items(i).SubItems(36).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Tiposocsorcredex")
                                    AC.Value = .Items(i).SubItems(37).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Grupaudi")
                                    AC.Value = .Items(i).SubItems(38).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DGrupoaudi")
                                    AC.Value = .Items(i).SubItems(39).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("GrupoNoaud")
                                    AC.Value = .Items(i).SubItems(42).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DGrupoNoaud")
                                    AC.Value = .Items(i).SubItems(43).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)
                                Next
                            End If
                        End With
                        ''honorarios facturacion

                        With UsrInformesFacturacion1.CListview1.ListView1
                            ' The billing section writes one row element per list row; columns 2
                            ' and 12 are not written as text, and column 12 only decides the HF
                            ' flag.
                            If .Items.Count > 0 Then
                                ' HF is declared outside the loop and assigned on every row before
                                ' use, so no value carries over from one row to the next.
                                Dim HF As Integer
                                CP1 = objDoc.CreateElement("HonorariosFacturacion")
                                ctrl.AppendChild(CP1)
                                For i As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("DatosGastosHonorarios")
                                    AC = objDoc.CreateAttribute("Ubicacion")
                                    AC.Value = .Items(i).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Codigo")
                                    AC.Value = .Items(i).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DenominacionSocialSociedad")
                                    AC.Value = .Items(i).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Numginformes")
                                    AC.Value = .Items(i).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' HF is 1 when column 12 is empty and 0 when it has text; e.g.
                                    ' an empty column 12 writes HonorariosFact="1".
                                    HF = IIf(.Items(i).SubItems(12).Text = "", 1, 0)

                                    AC = objDoc.CreateAttribute("HonorariosFact")
                                    AC.Value = HF
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' The flag chooses what FacturaPresentadas holds: with HF 1
                                    ' (column 12 empty) it is written empty, with HF 0 it gets
                                    ' column 5's text; either way the attribute is present.
                                    If HF <> 0 Then
                                        AC = objDoc.CreateAttribute("FacturaPresentadas")
                                        AC.Value = ""
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    Else
                                        AC = objDoc.CreateAttribute("FacturaPresentadas")
                                        AC.Value = .Items(i).SubItems(5).Text
                                        CP2.Attributes.Append(AC)
                                        CP1.AppendChild(CP2)
                                    End If

                                    AC = objDoc.CreateAttribute("PorcEnCurso")
                                    AC.Value = .Items(i).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("IPTotal")
                                    AC.Value = .Items(i).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("IPPS")
                                    AC.Value = .Items(i).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    ' Columns 9 to 11 are exported as Dato9 to Dato11, named after
                                    ' their indexes, so each row needs at least twelve columns, as
                                    ' column 12 is also read above.
                                    AC = objDoc.CreateAttribute("Dato9")
                                    AC.Value = .Items(i).SubItems(9).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato10")
                                    AC.Value = .Items(i).SubItems(10).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Dato11")
                                    AC.Value = .Items(i).SubItems(11).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With

                        ' The network billing section repeats the billing layout without the flag:
                        ' FacturaPresentadas is always column 5's text, and only columns 0, 1 and
                        ' 3 to 8 are read.
                        With UsrFacturacionRed1.CListview1.ListView1
                            If .Items.Count > 0 Then
                                CP1 = objDoc.CreateElement("HonorariosFacturacionRed")
                                ctrl.AppendChild(CP1)
                                For i As Integer = 0 To .Items.Count - 1
                                    CP2 = objDoc.CreateElement("DatosGastosHonorariosRed")
                                    AC = objDoc.CreateAttribute("Ubicacion")
                                    AC.Value = .Items(i).SubItems(1).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Codigo")
                                    AC.Value = .Items(i).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("DenominacionSocialSociedad")
                                    AC.Value = .Items(i).SubItems(3).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("Numginformes")
                                    AC.Value = .Items(i).SubItems(4).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("FacturaPresentadas")
                                    AC.Value = .Items(i).SubItems(5).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("PorcEnCurso")
                                    AC.Value = .Items(i).SubItems(6).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("IPTotal")
                                    AC.Value = .Items(i).SubItems(7).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                    AC = objDoc.CreateAttribute("IPPS")
                                    AC.Value = .Items(i).SubItems(8).Text
                                    CP2.Attributes.Append(AC)
                                    CP1.AppendChild(CP2)

                                Next
                            End If
                        End With

                        ' At this point the tree is complete; the signing call and the save are
                        ' the only steps left.
                        Call UpdateProgressPanel("", 2, 3, 1)
                        ' Any exception from SignDocument is caught and ignored, so the file is
                        ' still saved, with the document in whatever state that call left it.
                        Try
                            SignDocument(objDoc)
                        Catch ex As Exception
                        End Try
                        Call UpdateProgressPanel("", 3, 3, 1)
                        ' Save writes the whole document to the chosen path; it is the last step
                        ' in the Try, so an error anywhere earlier in the build means no file is
                        ' written.
                        objDoc.Save(analizador.FileName)

                        Call UpdateProgressPanel("", 3, 3, 1)

                    Catch ex As Exception
                        ' The exception's message is the only feedback on failure; the busy state
                        ' is still cleared by the Finally block that follows.
                        MsgBox(ex.Message)
                    Finally
                        ' Finally runs after success, after a failure, and after the message box
                        ' closes, so the panel is hidden, the controls are enabled again and the
                        ' cursor is reset in every case.
                        pnlCarga.Visible = False
                        SetControlsEnabled(True)
                        Me.Cursor = Cursors.Arrow
                        Me.Refresh()
                    End Try
                End If
        End Select
    End Sub

#End Region

End Class
