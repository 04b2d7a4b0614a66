' Holds the configuration form's database repair routines, its setup and load steps, and its
' button handlers. Each repair routine reads every row of top_cfd through clsConectorBD and
' inspects the invoice XML stored as text. It writes corrections back row by row and shows a
' message box for each failing invoice without stopping the loop. Config_Load fills the form in a
' fixed order: the saved settings, then the about text, then the local-tax grid. Saving runs the
' three guardar routines before guardarConfiguracion and closes the form only when all of them
' return True.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Data.Common
Imports System.Globalization

Partial Public Class frmConfiguracion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    ''' <summary>
    ''' Removes two exact text fragments from every stored XML: the extra schema-location pairs and
    ''' the namespace declarations for the iedu and donat prefixes. Because plain Replace is used,
    ''' only text that matches character for character, including spacing and order, is removed.
    ''' Every non-empty row is written back, even when nothing changed.
    ''' </summary>
    Private Sub arreglarArchivosXMLCabecerasExtra()
        Using cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim nuevoXML As String = ""
            Dim strCFDID As String = ""
            Dim dtbDatos As New DataTable
            Dim dwfila As DataRow
            dtbDatos = cBD.consultar_tabla("SELECT cfdi_ID, cfdi_archivoxml FROM top_cfd")
            If Not dtbDatos Is Nothing Then
                For Each dwfila In dtbDatos.Rows
                    nuevoXML = dwfila("cfdi_archivoxml").ToString
                    If nuevoXML <> "" Then
                        nuevoXML = nuevoXML.Replace(" http://www.sat.gob.mx/iedu http://www.sat.gob.mx/sitio_internet/cfd/iedu/iedu.xsd http://www.sat.gob.mx/donat http://www.sat.gob.mx/sitio_internet/cfd/donat/donat11.xsd", "")
                        nuevoXML = nuevoXML.Replace("xmlns:iedu=""http://www.sat.gob.mx/iedu"" xmlns:donat=""http://www.sat.gob.mx/donat"" ", "")
                        ' Single quotes are doubled so the XML can sit inside the SQL string
                        ' literal.
                        strCFDID = cBD.ejecutar_escalar("UPDATE top_cfd SET cfdi_archivoxml = '" & nuevoXML.Replace("'", "''") & "' WHERE cfdi_ID = " & dwfila("cfdi_ID").ToString)

                        ' mensaje_de_error is read right after each UPDATE, so a failure is
                        ' reported against the invoice that caused it, and the loop moves on to
                        ' the next row.
                        If cBD.mensaje_de_error <> "" Then
                            MessageBoxes.Show("Error al corregir comprobante: " & dwfila("cfdi_ID").ToString & vbNewLine & cBD.mensaje_de_error, "Error al corregir")
                        End If
                    End If
                Next
                MessageBoxes.Show("Procesos terminado")
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Brings rel_impuesto_cfdi into line with the local-tax amount written in each invoice's XML.
    ''' It inserts the row with impuesto ID 1 when it is missing and updates it when its stored text
    ''' differs. idCFDI counts the inserts and updates that succeeded, not an ID.
    ''' </summary>
    Private Sub arreglarISHenBD()
        Using cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim nuevoXML As String = ""
            Dim importeISH As String = ""
            Dim ISH As String = ""
            Dim importeNuevo As String = Nothing
            Dim idCFDI As Integer = 0
            Dim dtbDatos As New DataTable
            Dim dwfila As DataRow
            dtbDatos = cBD.consultar_tabla("SELECT cfdi_ID, cfdi_archivoxml, cfdi_empresaID FROM top_cfd")
            If Not dtbDatos Is Nothing Then
                For Each dwfila In dtbDatos.Rows
                    nuevoXML = dwfila("cfdi_archivoxml").ToString
                    ' Only invoices whose XML carries the ImpLocTrasladado attribute are touched.
                    ' All other rows are skipped.
                    If nuevoXML.Contains("ImpLocTrasladado=") Then
                        importeISH = cBD.ejecutar_escalar("SELECT ric_importe FROM rel_impuesto_cfdi WHERE ric_cfdID=" & dwfila("cfdi_ID").ToString & " AND ric_impuestoID = 1")
                        ' An empty scalar result means there is no row yet for this invoice, so
                        ' the amount read from the XML is inserted.
                        If importeISH = "" Then
                            ISH = buscar_valor_XML_en_Cadena(nuevoXML, "Importe", "TrasladosLocales")
                            importeNuevo = importeSQL(ISH)
                            ' A value from the XML that does not parse as a number is reported and
                            ' skipped, so no malformed number reaches the SQL text.
                            If importeNuevo Is Nothing Then
                                MessageBoxes.Show("Error al corregir comprobante: " & dwfila("cfdi_ID").ToString & vbNewLine & "Importe no válido: " & ISH, "Error al corregir")
                            Else
                                ISH = "INSERT INTO rel_impuesto_cfdi (ric_impuestoID,ric_cfdID,ric_importe) VALUES (1," & dwfila("cfdi_ID").ToString & "," & importeNuevo & ");"

                                cBD.ejecutar_escalar(ISH)

                                If cBD.mensaje_de_error <> "" Then
                                    MessageBoxes.Show("Error al corregir comprobante: " & dwfila("cfdi_ID").ToString & vbNewLine & cBD.mensaje_de_error, "Error al corregir")
                                Else
                                    idCFDI = idCFDI + 1
                                End If
                            End If
                        Else
                            ISH = buscar_valor_XML_en_Cadena(nuevoXML, "Importe", "TrasladosLocales")
                            ' The comparison is textual. For example, a stored "10.00" against
                            ' "10.0" from the XML counts as different and triggers an UPDATE,
                            ' while identical text leaves the row alone.
                            If importeISH = ISH Then
                            Else
                                importeNuevo = importeSQL(ISH)
                                If importeNuevo Is Nothing Then
                                    MessageBoxes.Show("Error al corregir comprobante: " & dwfila("cfdi_ID").ToString & vbNewLine & "Importe no válido: " & ISH, "Error al corregir")
                                Else
                                    ISH = "UPDATE rel_impuesto_cfdi SET ric_importe = " & importeNuevo & " WHERE ric_cfdID=" & dwfila("cfdi_ID").ToString & " AND ric_impuestoID = 1"
                                    cBD.ejecutar_escalar(ISH)

                                    If cBD.mensaje_de_error <> "" Then
                                        MessageBoxes.Show("Error al corregir comprobante: " & dwfila("cfdi_ID").ToString & vbNewLine & cBD.mensaje_de_error, "Error al corregir")
                                    Else
                                        idCFDI = idCFDI + 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                MessageBoxes.Show("Procesos terminado con " & idCFDI.ToString & " éxitos.")
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Turns a number read from XML into SQL-ready text using the invariant culture, so a dot is
    ''' always the decimal separator whatever the machine's locale. For example, "1,234.50" parses
    ''' as 1234.50 and returns "1234.50", since Decimal keeps the trailing zero. Text that does not
    ''' parse, such as "abc", returns Nothing, and callers treat that as invalid.
    ''' </summary>
    Private Function importeSQL(ByVal valor As String) As String
        Dim importe As Decimal
        If Decimal.TryParse(valor, NumberStyles.Number, CultureInfo.InvariantCulture, importe) Then
            Return importe.ToString(CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Collects the distinct TipoPercepcion and TipoDeduccion codes from all payroll 1.1 invoices,
    ''' then adds them to each company's catalogs. The FROM clause pairs every company with the
    ''' matching catalog row, so one code inserts one row per company.
    ''' </summary>
    Private Sub arreglarCatalogosNominaEnBD()
        Using cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim nuevoXML As String = ""
            Dim percepcionesAgregar As New List(Of String)
            Dim deduccionesAgregar As New List(Of String)
            Dim dtbDatos As New DataTable
            Dim dwfila As DataRow
            dtbDatos = cBD.consultar_tabla("SELECT cfdi_ID, cfdi_archivoxml, cfdi_empresaID FROM top_cfd")
            If Not dtbDatos Is Nothing Then
                For Each dwfila In dtbDatos.Rows
                    nuevoXML = dwfila("cfdi_archivoxml").ToString
                    ' The test is a plain substring match on the opening tag text. A payroll
                    ' element written with different attribute order or quoting is not picked up.
                    If nuevoXML.Contains("<nomina:Nomina Version=""1.1""") Then
                        'tipos percepcion
                        'tipos deduccion
                        Using cLeerXML As New clsLeerXML
                            ' clsLeerXML turns the XML into a DataSet with one table per element
                            ' name. The Percepcion and Deduccion tables may be absent, so each is
                            ' checked before it is read.
                            Dim dstCFDINomina As DataSet = cLeerXML.LeerXML(nuevoXML)
                            If dstCFDINomina.Tables.Contains("Percepcion") Then
                                For Each dwfPercepcion As DataRow In dstCFDINomina.Tables("Percepcion").Rows
                                    ' List.Contains keeps each code once across all invoices, so a
                                    ' code found in many invoices causes only one INSERT round.
                                    If Not percepcionesAgregar.Contains(dwfPercepcion("TipoPercepcion").ToString) Then
                                        percepcionesAgregar.Add(dwfPercepcion("TipoPercepcion").ToString)
                                    End If
                                Next
                            End If
                            If dstCFDINomina.Tables.Contains("Deduccion") Then
                                For Each dwfDeduccion As DataRow In dstCFDINomina.Tables("Deduccion").Rows
                                    If Not deduccionesAgregar.Contains(dwfDeduccion("TipoDeduccion").ToString) Then
                                        deduccionesAgregar.Add(dwfDeduccion("TipoDeduccion").ToString)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Next
                ' The lists hold the codes from all invoices, so the inserts run once for
                ' each code after every invoice has been read.
                For Each perc As String In percepcionesAgregar
                    cBD.ejecutar_escalar("INSERT INTO rel_empresa_percepciones (rep_empresaID, rep_codigo, rep_clave, rep_descripcion, rep_estatus) " &
                                         " SELECT emp_ID AS rep_empresaID, per_codigo AS rep_codigo , per_codigo AS rep_clave,per_descripcion AS rep_descripcion, true AS rep_estatus " &
                                         "FROM cat_empresas, cat_percepciones where per_codigo = '" & perc.Replace("'", "''") & "';")
                Next
                For Each dedu As String In deduccionesAgregar
                    cBD.ejecutar_escalar("INSERT INTO rel_empresa_deducciones (red_empresaID, red_codigo, red_clave, red_descripcion, red_estatus) " &
                                         " SELECT emp_ID AS red_empresaID, ded_codigo AS red_codigo , ded_codigo AS red_clave,ded_descripcion AS red_descripcion, true AS red_estatus " &
                                         "FROM cat_empresas, cat_deducciones where ded_codigo = '" & dedu.Replace("'", "''") & "';")
                Next
            End If
            ' The counts are distinct codes found, not rows inserted. The message also appears,
            ' with zeros, when the query returns no table.
            MessageBoxes.Show("Catalogos de nómina generados." & vbNewLine &
                              "Percepciones agregadas: " & percepcionesAgregar.Count & vbNewLine &
                              "Deducciones agregadas: " & deduccionesAgregar.Count)
        End Using
    End Sub
    ''' <summary>
    ''' Lists only the file names, without paths, of the .rsp backups directly inside the respaldos
    ''' folder next to the executable. When that folder is missing, the list is simply left empty.
    ''' </summary>
    Private Sub cargarRespaldosLBX()
        lbxRespaldos.Items.Clear()
        If IO.Directory.Exists(Application.StartupPath & "\respaldos") Then
            Dim archivos() As String = New IO.DirectoryInfo(Application.StartupPath & "\respaldos").GetFiles("*.rsp", IO.SearchOption.TopDirectoryOnly).Select(Function(c) c.FullName).ToArray
            For Each archivo In archivos
                Dim arch As String = System.IO.Path.GetFileName(archivo)
                lbxRespaldos.Items.Add(arch)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides every label and button of the click game together, and refreshes the record
    ''' from the saved Clicks setting first.
    ''' </summary>
    Private Sub MostrarMiniGame(ByVal mostrar As Boolean)
        System.Media.SystemSounds.Exclamation.Play()
        lblRecord.Text = "Record: " & My.Settings.Clicks
        lblTitSeg.Visible = mostrar
        lblInstrucciones.Visible = mostrar
        lblTitClicks.Visible = mostrar
        lblSegundos.Visible = mostrar
        lblClicks.Visible = mostrar
        btnRestart.Visible = mostrar
        lblRecord.Visible = mostrar
        ' An empty Tag becomes False, so later code can read it as a Boolean state.
        If Timer1.Tag.ToString = "" Then Timer1.Tag = False
    End Sub
    ''' <summary>
    ''' The order matters for reading: settings load first, then the about text, and the local-tax
    ''' grid last.
    ''' </summary>
    Private Sub Config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarConfiguracion()
        cargar_Acerca_De()
        cargarImpuestosLocales()
    End Sub
    Public Sub New()
        InitializeComponent()
        ' The window icon follows the configured product name, and any name not listed falls back
        ' to LogoIcon.
        Select Case My.Settings.NombreProducto
            Case "PRILALIN Factura Electronica"
                Me.Icon = My.Resources.LogoIcon
            Case "DORRILIA Escritorio"
                Me.Icon = My.Resources.LogoIcon
            Case "Mirovio Facturas"
                Me.Icon = My.Resources.faviconMirovio
            Case "FC Escritorio"
                Me.Icon = My.Resources.faviconFC
            Case "RFC Facturas"
                Me.Icon = My.Resources.faviconRFC
            Case "TF Facturas"
                Me.Icon = My.Resources.LogoIconTF
            Case "MIDAREX CFDI"
                Me.Icon = My.Resources.faviconMIDAREX
            Case Else
                Me.Icon = My.Resources.LogoIcon
        End Select
        ' Printer filling and logo loading share one Try. A failure in either is ignored so the
        ' form still opens, but if the printer step fails, the logo is not loaded either.
        Try
            Using cFunciones As New clsFunciones
                cFunciones.colocar_impresoras(cbxImpresora)
            End Using
            Dim imgLogo As Image = Image.FromFile("imagenes\Logo.png")
            ReflectionImage1.Image = imgLogo
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds the local-tax grid, then ticks loc_usar on each row whose loc_ID text equals an entry
    ''' of mostrarImpsLocs after trimming. For example, an entry " 3" marks the row with ID 3.
    ''' </summary>
    Private Sub cargarImpuestosLocales()
        Using cImpLoc As New clsImpLocales
            dgvImpLocales.DataSource = cImpLoc.obtener_imp_locales
            If Not mostrarImpsLocs Is Nothing And dgvImpLocales.Rows.Count > 0 Then
                For Each impLoc As String In mostrarImpsLocs
                    For Each fila As DataGridViewRow In dgvImpLocales.Rows
                        If fila.Cells("loc_ID").Value.ToString = impLoc.Trim Then
                            fila.Cells("loc_usar").Value = True
                        End If
                    Next
                Next
            End If
        End Using
    End Sub
    Private Sub cargar_Acerca_De()
        lblAcecade.Text = lblAcecade.Text.Replace("[PRODUCTO]", My.Settings.NombreProducto)
        lblDescrHerramientas.Text = lblDescrHerramientas.Text.Replace("[PRODUCTO]", My.Settings.NombreProducto)
        lblAcecade.Text = lblAcecade.Text.Replace("[VERSION]", My.Application.Info.Version.ToString)
        ' Takes the text between "Provider=" and ";Data Source" in the connection string. For
        ' example, "Provider=X;Data Source=..." gives start 0+9=9 and length 10-9=1, so the result
        ' is "X". Both markers must be present, in that order.
        lblAcecade.Text = lblAcecade.Text.Replace("[BASEDEDATOS]", My.Settings.CadenaConexion.Substring(My.Settings.CadenaConexion.IndexOf("Provider=") + 9, My.Settings.CadenaConexion.IndexOf(";Data Source") - (My.Settings.CadenaConexion.IndexOf("Provider=") + 9)))
        Dim myFileVersionInfo As FileVersionInfo
        Using cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim versiónRV As String = cBD.ejecutar_escalar("SELECT conf_version FROM configuracion")
            lblAcecade.Text = lblAcecade.Text.Replace("[BDVERSION]", versiónRV)
        End Using
        ' The version lookup for GeneraCFD.dll is wrapped so a missing file leaves its placeholder
        ' unchanged. The TimbradoRV.dll lookup below has no such wrapper.
        Try
            myFileVersionInfo = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\\GeneraCFD.dll")
            lblAcecade.Text = lblAcecade.Text.Replace("[GENERACFD]", myFileVersionInfo.FileVersion)

        Catch ex As Exception

        End Try

        myFileVersionInfo = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\\TimbradoRV.dll")
        lblAcecade.Text = lblAcecade.Text.Replace("[TIMBRADORV]", myFileVersionInfo.FileVersion)

        lblAcecade.Text = lblAcecade.Text.Replace("[DIR]", My.Application.Info.DirectoryPath)
    End Sub
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' And is not short-circuiting, so all three guardar routines run even when an earlier one
        ' returns False. guardarConfiguracion runs only if all three succeed. If it returns False,
        ' no message is shown here and the form stays open.
        If guardar_impuestos() And guardar_opciones_calculos() And guardar_generales() Then
            If guardarConfiguracion() Then
                MessageBoxes.Show("Datos guardados con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Else
            MessageBoxes.Show("Hubo un problema al guardar los datos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
    Private Sub btnRestablecer_Click(sender As Object, e As EventArgs) Handles btnRestablecer.Click
        RestablecerValoresPredeterminados()
    End Sub
End Class
