' Runs the main form's per-comprobante actions over the rows selected in dgvComprobantes: stamping
' rows not yet stamped, exporting PDFs or XMLs to a chosen folder, opening one PDF for viewing,
' and cancelling or deleting records. Each action reads SERIE, FOLIO, UUID, ESTATUS, FECHA and
' empresa from the grid row. It then either pulls the stored XML from the top_cfd table through
' clsConectorBD or hands the row keys to clsEvlaFen. In Timbrar, a GeneraCFDI normally reseals the
' stored XML with the company's certificate and key, and that same object is passed to clsEvlaFen
' for stamping. All actions share cbxEmpresa's selected company, My.Settings values and a
' frmProgreso shown while the loop runs. Per-row failures go to message boxes, and totals appear
' in a final toast; Timbrar and Cancelar end by calling buscarFacturas.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports MySql.Data
Imports RVCFDI
Imports TimbradoRV
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports RVDocumentosElectronicos
Imports ContabilidadElectronica
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.WinForms.DataGridViewCheckBoxColumn

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "timbrar"
    ''' <summary>
    ''' Stamps each selected row that is active (ESTATUS true) and has no UUID yet.
    ''' esNecesariaPregunta controls both the opening confirmation and the warning toasts for
    ''' skipped rows, so a caller passing False gets no prompts except error boxes and the 72-hour
    ''' question.
    ''' </summary>
    Private Sub Timbrar(ByVal esNecesariaPregunta As Boolean, ByVal impresionAutomatica As Boolean)
        Dim respuestaTimbra As System.Windows.Forms.DialogResult
        If esNecesariaPregunta Then
            respuestaTimbra = MessageBoxes.Show("¿Desea timbrar los comprobantes seleccionados?", "Confirme acción", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Question)
        Else
            ' Without the question the answer is forced to OK, so a non-interactive call always
            ' goes on to the loop.
            respuestaTimbra = Windows.Forms.DialogResult.OK
        End If
        If respuestaTimbra = Windows.Forms.DialogResult.OK Then
            Dim parametros As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = StyleManager.MetroColorGeneratorParameters
            Dim progreso As frmProgreso = New frmProgreso(parametros.BaseColor, 100)
            progreso.Correr()
            progreso.Show()
            Dim timbrados As Integer = 0
            ' The company record is loaded once, for the company chosen in cbxEmpresa, and its
            ' certificate, key and key password are reused for every row; it is disposed after the
            ' loop.
            Dim datosEmpresa As New clsEmpresas
            datosEmpresa.obtener_datos(CInt(cbxEmpresa.SelectedValue))
            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' Each row gets its own GeneraCFDI, and its Xml and MensajeError are what the
                ' later steps read for that row only.
                Dim timbrando As RVCFDI.GeneraCFDI = New RVCFDI.GeneraCFDI
                ' The decimals setting is applied only within 0 to 6 inclusive; a setting of 2 is
                ' applied, while 8 or -1 leaves the object's own value.
                If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                    timbrando.Decimales = My.Settings.NumDecimales
                End If
                ' Only active rows lacking a UUID qualify; IsDBNull catches a null UUID and the
                ' string test catches an empty one. Because Or evaluates both sides, ToString also
                ' runs on DBNull, which yields an empty string.
                If CBool(fila.Cells("ESTATUS").Value) And (IsDBNull(fila.Cells("UUID").Value) Or fila.Cells("UUID").Value.ToString = "") Then
                    ' FECHA holds a T between date and time (the same pattern written back after a
                    ' date change), so replacing it with a space gives a value CDate can parse.
                    Dim fechaEmision As Date = CDate(fila.Cells("FECHA").Value.ToString.Replace("T", " "))
                    Dim serieComprobante As String = fila.Cells("SERIE").Value.ToString
                    Dim folioComprobante As String = fila.Cells("FOLIO").Value.ToString
                    Dim timbrado As New clsEvlaFen
                    ' A non-empty MensajeDeError right after construction sends the row to the
                    ' error box at the end of this branch instead of stamping it.
                    If timbrado.MensajeDeError = "" Then
                        '--------------------------------------xml
                        Dim xml_local As String = ""
                        Using connEstablecimiento As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CInt(My.Settings.TipoConexion))
                            ' The stored XML text is looked up by the row's own empresa, serie and
                            ' folio. Single quotes are doubled so an apostrophe in serie or folio
                            ' stays inside the SQL string literal, and Val turns a non-numeric
                            ' empresa into 0.
                            xml_local = connEstablecimiento.ejecutar_escalar("SELECT cfdi_archivoxml FROM top_cfd WHERE cfdi_empresaID =" & Val(fila.Cells("empresa").Value.ToString) & " AND cfdi_serie='" & serieComprobante.Replace("'", "''") & "' AND cfdi_folio='" & folioComprobante.Replace("'", "''") & "';")
                        End Using
                        ' An empty result means no XML is stored under this key, and the row is
                        ' reported as unreadable rather than stamped.
                        If xml_local <> "" Then
                            ' The path is rooted at the current drive and serie-folio is appended
                            ' right after "temp" with no separator; serie A and folio 15 give
                            ' \tempA-15.xml.
                            Dim rutaXML As String = "\temp" & serieComprobante & "-" & folioComprobante & ".xml"
                            ' The written copy only feeds the existence check below; the text in
                            ' xml_local, not the file, goes on to resealing.
                            Using archivoXML As New StreamWriter(rutaXML)
                                archivoXML.WriteLine(xml_local)
                                archivoXML.Flush()
                            End Using
                            If IO.File.Exists(rutaXML) Then
                                ' Comprobantes older than three days (72 hours) trigger a prompt:
                                ' one emitted four days ago passes this test, while one emitted
                                ' two days ago goes straight to resealing in the Else branch.
                                If fechaEmision < Now.AddDays(-3) Then
                                    Dim resp As Boolean = MessageBoxes.Show("El comprobante ha superado las 72 horas de emisión" & vbNewLine & _
                                                                 "¿Desea actualizar la fecha de emisión?", "Confirme acción", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK
                                    ' Accepting moves the emission date to now, writes it into the
                                    ' Comprobante element's fecha attribute in sortable "s" form,
                                    ' and reseals so the seal covers the new date. If declined,
                                    ' nothing is resealed here and the row goes on to stamping
                                    ' with timbrando as it stands.
                                    If resp Then
                                        fechaEmision = Now
                                        xml_local = remplazaValorXML(xml_local, "fecha", "Comprobante", fechaEmision.ToString("s"))
                                        timbrando.resellarXMLBase64(xml_local, datosEmpresa.certificadoBase64, datosEmpresa.llaveBase64, datosEmpresa.clavellave, "")
                                        If timbrando.MensajeError = "" Then
                                            ' Only a clean reseal replaces xml_local; on failure
                                            ' MensajeError stays set and the check below reports
                                            ' it as a date-change error.
                                            xml_local = timbrando.Xml
                                        End If
                                        ' The grid cell gets the new date in the same T-separated
                                        ' pattern the parse above expects, so a later run reads it
                                        ' back correctly.
                                        fila.Cells("FECHA").Value = fechaEmision.ToString("yyyy-MM-ddTHH:mm:ss")
                                    End If
                                    timbrados = 0
                                Else
                                    ' Within three days the XML is resealed without asking,
                                    ' keeping its original emission date.
                                    timbrando.resellarXMLBase64(xml_local, datosEmpresa.certificadoBase64, datosEmpresa.llaveBase64, datosEmpresa.clavellave, "")
                                End If
                                ' Stamping happens only if the last reseal left no error;
                                ' timbrando is passed whole to timbrar_comprobante together with
                                ' the selected company and the RFCEmisor setting.
                                If timbrando.MensajeError = "" Then
                                    timbrado.timbrar_comprobante(timbrando, CInt(cbxEmpresa.SelectedValue), My.Settings.RFCEmisor, True, False)
                                    If timbrado.MensajeDeError = "" Then
                                        ' Only rows whose MensajeDeError is empty after stamping
                                        ' count toward the success toast.
                                        timbrados += 1
                                    Else 'hubo un error al timbrar
                                        MessageBoxes.Show("Ocurrio un error al timbrar el comprobante " & serieComprobante & "-" & folioComprobante & "." & vbNewLine & _
                                                      "Respuesta del error: " & timbrado.MensajeDeError, "Error al timbrar", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBoxes.Show("Ocurrio un error al timbrar el comprobante " & serieComprobante & "-" & folioComprobante & "." & vbNewLine & _
                                                      "Error al cambiar fecha de generación: " & timbrando.MensajeError, "Error al timbrar", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                                End If
                            Else
                                ' This branch covers the case where the temporary file is not
                                ' found after writing.
                                MessageBoxes.Show("Ocurrio un error al timbrar el comprobante " & serieComprobante & "-" & folioComprobante & "." & vbNewLine & _
                                               "No se pudo acceder al xml: " & timbrando.MensajeError, "Error al timbrar", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                            End If
                        Else
                            MessageBoxes.Show("El archivo XML no se guardo correctamente en Base de datos." & vbNewLine & "Archivo " & serieComprobante & "-" & folioComprobante & ".", "No se pudo leer XML", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        End If
                        '---------------------------------------------------------------------------
                    Else
                        MessageBoxes.Show("Hubo un error al timbrar este CFDI" & vbNewLine & timbrando.MensajeError, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                    ' timbrado is disposed for every qualifying row, whatever the outcome.
                    timbrado.Dispose()
                Else
                    ' Rows that are already stamped or inactive produce a warning toast only in
                    ' interactive mode; a silent call skips them without notice.
                    If esNecesariaPregunta Then ToastNotification.Show(Me, "Timbrado no disponible" & vbNewLine & "Solo se pueden timbrar comprobantes que no se han timbrado", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomRight)
                End If
                timbrando = Nothing
            Next
            progreso.Cerrar()
            ' The success toast appears only when at least one row was counted; the progress form
            ' is closed before it.
            If timbrados > 0 Then
                ToastNotification.Show(Me, "Timbrado exitoso" & vbNewLine & "Se timbraron " & timbrados & " XML(s)", My.Resources.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomRight)
            End If
            datosEmpresa.Dispose()
            GC.Collect()
            ' The search runs with False after every confirmed run, including runs where nothing
            ' was stamped.
            buscarFacturas(False)
        End If
    End Sub
#End Region

#Region "exportar_pdf"
    ''' <summary>
    ''' Exports the PDFs of selected stamped rows into a user-picked folder, naming each file
    ''' RFCEmisor_SERIE_FOLIO.pdf; RFCEmisor X, serie A and folio 15 give X_A_15.pdf. A single
    ''' clsEvlaFen instance serves all rows.
    ''' </summary>
    Private Sub Exportar() Handles bbFacturaExportarPDF.Click, PDFButton.Click
        Dim fbConf As New FolderBrowserDialog
        Dim mensaje_de_error As String
        Dim timbrado As New clsEvlaFen
        mensaje_de_error = "Seleccione la carpeta donde desee exportar el archivo PDF de su comprobante seleccionado."
        ' The prompt switches to plural wording when more than one row is selected.
        If dgvComprobantes.SelectedRows.Count > 1 Then
            mensaje_de_error = "Seleccione la carpeta donde desee exportar todos los archivos PDF de los comprobantes seleccionados."
        End If
        fbConf.Description = mensaje_de_error
        If fbConf.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim parametros As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = StyleManager.MetroColorGeneratorParameters
            Dim progreso As frmProgreso = New frmProgreso(parametros.BaseColor, 100)
            progreso.Correr()
            progreso.Show()
            Dim totalArchivos As Integer = 0
            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' DBNull.ToString gives an empty string, so a null UUID and an empty one both
                ' count as not stamped here.
                If fila.Cells("UUID").Value.ToString <> "" Then 'solo exporta los pdf de comrpobtnes ya timbrados
                    Dim fic As String 'String para ruta de archivo
                    With fila
                        fic = fbConf.SelectedPath & "\" & My.Settings.RFCEmisor & "_" & .Cells("SERIE").Value.ToString & "_" & .Cells("FOLIO").Value.ToString & ".pdf"
                        Dim exportando As Boolean = timbrado.exportar_pdf(CInt(cbxEmpresa.SelectedValue), .Cells("SERIE").Value.ToString, .Cells("FOLIO").Value.ToString, fic, True)
                        ' Success is judged by the shared clsEvlaFen's MensajeDeError; each
                        ' failure shows its own information box and the loop goes on to the next
                        ' row.
                        If timbrado.MensajeDeError = "" Then
                            totalArchivos += 1
                        Else
                            MessageBoxes.Show(timbrado.MensajeDeError, "Exportación incompleta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End With
                Else
                    ' A toast is raised for each unstamped row, so a selection with several of
                    ' them shows several toasts.
                    ToastNotification.Show(Me, "Exportación de PDF(s) incompleta" & vbNewLine & "Solo se pueden exportar comprobantes timbrados.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomRight)
                End If
            Next
            progreso.Cerrar()
            If totalArchivos > 0 Then
                ToastNotification.Show(Me, "Exportación de PDF(s) exitosa" & vbNewLine & "Se exportaron " & totalArchivos & " facturas", My.Resources.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomRight)
            End If
        End If
        ' The dialog is disposed whether or not the user confirmed a folder.
        fbConf.Dispose()
        GC.Collect()
    End Sub
#End Region

#Region "exportar_xml"
    ''' <summary>
    ''' Writes the stored XML of selected rows as RFCEmisor_SERIE_FOLIO.xml into the folder chosen
    ''' in FolderBrowserDialog1. The counter errores is incremented when the file is found on disk
    ''' after each write, and it is reported as the number of files created.
    ''' </summary>
    Private Sub GenerarXML() Handles bbFacturaGenerarXML.Click, XMLButton.Click
        Dim errores As Integer = 0
        Dim mensaje_de_error As String
        Dim timbrado As New clsEvlaFen
        mensaje_de_error = "Seleccione la carpeta donde desee exportar el archivo XML de su comprobante seleccionado."
        If dgvComprobantes.SelectedRows.Count > 1 Then
            mensaje_de_error = "Seleccione la carpeta donde desee exportar todos sus archivos XML de los comprobantes seleccionados."
        End If
        FolderBrowserDialog1.Description = mensaje_de_error
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Dim parametros As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = StyleManager.MetroColorGeneratorParameters
            Dim progreso As frmProgreso = New frmProgreso(parametros.BaseColor, 100)
            progreso.Correr()
            progreso.Show()
            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                Dim serieComprobante As String = fila.Cells("SERIE").Value.ToString
                Dim folioComprobante As String = fila.Cells("FOLIO").Value.ToString
                ' Only IsDBNull is tested, so a row whose UUID is an empty string still goes
                ' through the export, unlike the test in Exportar.
                If Not IsDBNull(fila.Cells("UUID").Value) Then 'solo exporta los xml de comprobntes ya timbrados
                    Dim timbrando As New GeneraCFDI
                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        timbrando.Decimales = My.Settings.NumDecimales
                    End If
                    Dim nombre_archivo As String = My.Settings.RFCEmisor & "_" & serieComprobante & "_" & folioComprobante & ".xml"
                    Dim xmlComprobante As String
                    Using cnEstablecimiento As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CInt(My.Settings.TipoConexion))
                        ' The XML is looked up by the company chosen in cbxEmpresa, not by the
                        ' row's empresa cell as in Timbrar; apostrophes are doubled the same way.
                        xmlComprobante = cnEstablecimiento.ejecutar_escalar("SELECT cfdi_archivoxml FROM top_cfd WHERE cfdi_empresaID =" & Val(cbxEmpresa.SelectedValue.ToString) & " AND cfdi_serie='" & serieComprobante.Replace("'", "''") & "' AND cfdi_folio='" & folioComprobante.Replace("'", "''") & "';")
                    End Using
                    ' escribirXML receives the text, the chosen folder and the file name
                    ' separately; the path checked next is built from the same two parts.
                    timbrando.escribirXML(xmlComprobante, FolderBrowserDialog1.SelectedPath, nombre_archivo)
                    ' File existence is the only success signal, so a file of the same name left
                    ' by an earlier export also counts.
                    If IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & nombre_archivo) Then
                        errores += 1
                    Else
                        MessageBoxes.Show("Error al guardar el archivo XML." & vbNewLine & timbrado.MensajeDeError, "Error al escribir XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Next
            progreso.Cerrar()
            ' The toast is shown even when no file was counted, reporting zero.
            ToastNotification.Show(Me, "Exportación de XML(s) exitosa" & vbNewLine & "Se crearon " & errores & " archivo(s) XML", My.Resources.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomRight)
        End If
        FolderBrowserDialog1.Dispose()
        errores = 0
        GC.Collect()
    End Sub
#End Region

#Region "visualizar_pdf"
    ''' <summary>
    ''' Opens the PDF of the first selected row only. _estaLlenando blocks re-entry, so a second
    ''' click while this runs does nothing, and the Finally block resets it and closes the progress
    ''' form even if a step throws.
    ''' </summary>
    Private Sub Visualizar() Handles bbFacturaVisualizar.Click
        If Not _estaLlenando Then
            Dim parametros As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = StyleManager.MetroColorGeneratorParameters
            Dim progreso As frmProgreso = New frmProgreso(parametros.BaseColor, 100)
            progreso.Correr()
            progreso.Show()
            _estaLlenando = True
            Try
                If dgvComprobantes.SelectedRows.Count > 0 Then
                    ' SelectedRows(0) is resolved to its Rows entry through Index, so the cell
                    ' reads below come from the grid row itself.
                    Dim fila As DataGridViewRow = dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index)
                    If Not IsDBNull(fila.Cells("UUID").Value) Then
                        'Mandamos a llamar a la función
                        Using documento_para_visualizar As New clsEvlaFen
                            Using EstaEmpresa As New clsEmpresas
                                EstaEmpresa.obtener_datos(CInt(cbxEmpresa.SelectedValue))
                                ' The company's PDF folder is kept in the _carpetaPDF field, and
                                ' the clsEmpresas instance is disposed right after reading it.
                                _carpetaPDF = EstaEmpresa.carpetapdf
                            End Using
                            ' The path joins the folder returned by crear_carpetas (given the PDF
                            ' folder and the row's FECHA) with the name from
                            ' obtener_nombre_archivo for RFC, serie and folio, plus .pdf.
                            Dim nombre_documento_pdf As String = documento_para_visualizar.crear_carpetas(_carpetaPDF, CDate(fila.Cells("FECHA").Value.ToString)) & "\" & _
                                                                              documento_para_visualizar.obtener_nombre_archivo(My.Settings.RFCEmisor, fila.Cells("SERIE").Value.ToString, fila.Cells("FOLIO").Value.ToString) & ".pdf"
                            'validamos que no exista el archivo para ver si lo eliminamos 
                            If IO.File.Exists(nombre_documento_pdf) Then
                                ' Any existing file is deleted so the viewer opens a freshly
                                ' exported copy; if this throws, the Finally block still resets
                                ' the guard.
                                IO.File.Delete(nombre_documento_pdf)
                            End If
                            ' A failed export only shows an information box; the existence check
                            ' still runs, so the location error follows if nothing was written.
                            If Not documento_para_visualizar.exportar_pdf(CInt(cbxEmpresa.SelectedValue), _
                                                                                           fila.Cells("SERIE").Value.ToString, _
                                                                                           fila.Cells("FOLIO").Value.ToString, _
                                                                                           nombre_documento_pdf, True) Then
                                MessageBoxes.Show("Ocurrio un error al visualizar el archivo PDF del comprobante" & vbNewLine & documento_para_visualizar.MensajeDeError, "Error al visualizar el PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            If IO.File.Exists(nombre_documento_pdf) Then
                                Try
                                    Dim AdobeInfo As New ProcessStartInfo
                                    ' Read the path of the acrobat reader from the registry of the client machine
                                    Dim AdobeReg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Microsoft").OpenSubKey("Windows").OpenSubKey("CurrentVersion").OpenSubKey("App Paths").OpenSubKey("AcroRd32.exe")
                                    ' Get the path from the default value in the sub key
                                    Dim AdobePath As String = ""
                                    If Not AdobeReg Is Nothing Then
                                        ' The key's unnamed default value holds the executable
                                        ' path; the quoted argument keeps a path with spaces as
                                        ' one argument, and UseShellExecute False runs the
                                        ' executable directly.
                                        AdobePath = AdobeReg.GetValue("").ToString()
                                        AdobeInfo.FileName = AdobePath
                                        AdobeInfo.Arguments = """" & nombre_documento_pdf & """"
                                        AdobeInfo.CreateNoWindow = False
                                        AdobeInfo.UseShellExecute = False
                                    Else
                                        ' Without a Reader entry, the PDF path itself is started,
                                        ' with UseShellExecute left at its default.
                                        AdobeInfo.FileName = nombre_documento_pdf
                                        AdobeInfo.CreateNoWindow = True
                                    End If
                                    ' Launch Adobe Acrobat
                                    Using p As Process = Process.Start(AdobeInfo)
                                    End Using
                                Catch ex As Exception
                                    Dim mensaje_error As String = ex.Message
                                    ' The inner exception's message is appended when present, so
                                    ' the box shows both levels.
                                    If ex.InnerException IsNot Nothing Then
                                        mensaje_error = ex.Message & ". Mensaje Interno: " & ex.InnerException.Message
                                    End If
                                    MessageBoxes.Show("No se pudo abrir el archivo: " & mensaje_error & ".", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Else
                                MessageBoxes.Show("No se pudo abrir el archivo: " & nombre_documento_pdf & " por favor verifique la ubicación.", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End Using
                    Else
                        ToastNotification.Show(Me, "Vista preevia no disponible" & vbNewLine & "Solo se pueden visualizar comprobantes timbrados", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomRight)
                    End If
                    fila = Nothing
                End If
            Finally
                progreso.Cerrar()
                _estaLlenando = False
            End Try
        End If
    End Sub
#End Region

#Region "cancelar_comprobante"
    ''' <summary>
    ''' Cancels the selected rows after a single confirmation. A stamped, active row is cancelled. A
    ''' stamped row with ESTATUS false asks whether to retry. An unstamped row offers to delete its
    ''' record so the folio can be reused, and that row is never sent to cancellation.
    ''' </summary>
    Private Sub Cancelar() Handles bbFacturaCancelar.Click, deleteButton.Click
        Dim CancelaTodos = MessageBoxes.Show("¿Desea cancelar este(os) comprobante(s)?", "Confirme cancelación", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK
        If CancelaTodos Then
            Dim cancelados As Integer = 0
            Dim porra As Integer = 0
            Dim datosEstablecimiento As New clsEvlaFen
            Dim parametros As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = StyleManager.MetroColorGeneratorParameters
            Dim progreso As frmProgreso = New frmProgreso(parametros.BaseColor, 100)
            progreso.Correr()
            progreso.Show()
            Dim miindex As Integer = 0
            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' miindex ends up holding the grid index of the last row the loop visited, which
                ' decides the search call after the loop.
                miindex = fila.Index
                Dim serieComprobante As String = fila.Cells("SERIE").Value.ToString
                Dim folioComprobante As String = fila.Cells("FOLIO").Value.ToString
                Dim empres As Integer = CInt(fila.Cells("empresa").Value.ToString)
                Dim se_cancela As Boolean = False
                ' ToString makes DBNull and an empty UUID both count as unstamped.
                If fila.Cells("UUID").Value.ToString <> "" Then
                    If CBool(fila.Cells("ESTATUS").Value) Then
                        se_cancela = True
                    Else
                        'ya se cancelo verificar
                        If MessageBoxes.Show("El comprobante " & serieComprobante & "-" & folioComprobante & " ya ha sido cancelado." & vbNewLine & "¿Desea intentar cancelarlo nuevamente?", "Comprobante previamente cancelado", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                            se_cancela = True
                        End If
                    End If
                Else
                    If MessageBoxes.Show("Este comprobante no ha sido timbrado y no se puede cancelar." & vbNewLine & "¿Desea borrar este registro en su base datos para usar su folio?", "Borrar registro de comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Deletion passes the row's empresa, serie and folio as text; se_cancela
                        ' stays False, so the cancellation block is skipped for this row.
                        datosEstablecimiento.borrar_comprobante_seguro(fila.Cells("empresa").Value.ToString, fila.Cells("SERIE").Value.ToString, fila.Cells("FOLIO").Value.ToString)
                    End If
                End If
                If se_cancela Then
                    Dim UUID As String = ""
                    Dim xmlCanc As New clsXML
                    Dim xmlComprobante As String
                    ' When the row's XML flag is set, the UUID is taken from the stored XML parsed
                    ' by clsXML; otherwise an empty UUID is passed to cancelar_comprobante.
                    If CBool(fila.Cells("XML").Value) Then
                        xmlComprobante = datosEstablecimiento.obtener_xml_comprobante(empres, serieComprobante, folioComprobante)
                        xmlCanc.AgregarXML(xmlComprobante)
                        UUID = xmlCanc.UUID
                    End If
                    datosEstablecimiento.cancelar_comprobante(empres.ToString, serieComprobante, folioComprobante, fila.Cells("FECHA").Value.ToString, UUID)
                    ' The one clsEvlaFen instance serves every row, and each row's result is read
                    ' from its MensajeDeError right after the call.
                    If datosEstablecimiento.MensajeDeError = "" Then
                        cancelados += 1
                    Else
                        MessageBoxes.Show("Hubo un error al cancelar este CFDI" & vbNewLine & datosEstablecimiento.MensajeDeError, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                    ' References are cleared and a collection forced after each cancelled row,
                    ' before the next iteration.
                    UUID = Nothing
                    xmlComprobante = Nothing
                    xmlCanc = Nothing
                    GC.Collect()
                End If
            Next
            progreso.Cerrar()
            If cancelados > 0 Then
                If cancelados = 1 Then
                    ' With exactly one success, the toast names the folio of SelectedRows(0), the
                    ' first entry in the selection collection.
                    ToastNotification.Show(Me, "Cancelación exitosa" & vbNewLine & "Se canceló el comprobante: " & dgvComprobantes.SelectedRows(0).Cells("FOLIO").Value.ToString, My.Resources.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomRight)
                Else
                    ToastNotification.Show(Me, "Cancelación exitosa" & vbNewLine & "Se cancelaron " & cancelados & " comprobantes", My.Resources.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomRight)
                End If
            End If
            ' With 10 rows in the grid, a last visited index of 9 is not below 9, so
            ' buscarFacturas gets True; an index of 4 gives False.
            If miindex < (dgvComprobantes.Rows.Count - 1) Then
                buscarFacturas(False)
            Else
                buscarFacturas(True)
            End If
            cancelados = 0
            porra = 0
            datosEstablecimiento.Dispose()
            GC.Collect()
        End If
    End Sub
#End Region

End Class
End Namespace
