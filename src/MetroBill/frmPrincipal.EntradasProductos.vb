' Drives the incoming-voucher (entradas) tab and the product tab of the main form. For the voucher
' grid it exports each selected stamped voucher's XML as stored in the database, opens its PDF,
' emails it, prints it, colors rows by state and attaches payment proofs. Filter controls feed one
' search routine, and the _estaLlenando flag keeps those handlers quiet while a fill or PDF view
' is running. Every database and document call takes the company from cbxEmpresaEnt.SelectedValue.
' The product half reruns the product search while keeping the user's selection and scroll
' position, and opens the edit panel for an unlocked product.
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports DevComponents.Editors.DateTimeAdv
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.IO
Imports Microsoft.Win32
Imports RVCFDI
Imports MetroBill

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Administrador de Entradas"
    ''' <summary>
    ''' Exports the XML of each selected voucher to a folder the user picks. The XML is not
    ''' regenerated; it is read from the database and GeneraCFDI only writes it out. The final count
    ''' includes only files found on disk afterwards.
    ''' </summary>
    Private Sub GenerarXMLEnt() Handles bbEntradasGenerarXML.Click
        Dim contadorExitos As Integer = 0
        Dim gc_comprobante As New clsEvlaFen
        Dim mensajeFolderBrowserDialog As String = "Seleccione la carpeta donde desee exportar el archivo XML de su comprobante seleccionado."

        ' The dialog text switches to the plural wording only when more than one row is selected.
        If (dgvComprobantesEnt.SelectedRows.Count > 1) Then
            mensajeFolderBrowserDialog = "Seleccione la carpeta donde desee exportar todos sus archivos XML de los comprobantes seleccionados."
        End If

        FolderBrowserDialog1.Description = mensajeFolderBrowserDialog
        ' If the dialog is cancelled, no file is written and no summary is shown.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim metroColor As MetroColorGeneratorParameters = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters
            Dim serieEnt As String
            Dim folioEnt As String
            Dim fProgreso As New frmProgreso(metroColor.BaseColor, 100)
            Dim generadorDeXML As GeneraCFDI
            Dim archivoDestinoEnt As String
            Dim XML As String
            Dim qEnt As String
            fProgreso.Correr()
            fProgreso.Show()
            For Each ComprobanteEnt As DataGridViewRow In dgvComprobantesEnt.SelectedRows
                serieEnt = ComprobanteEnt.Cells("serieEnt").Value.ToString()
                folioEnt = ComprobanteEnt.Cells("folioEnt").Value.ToString()
                'En lugar de generar en XML desde el sistema, se debe recuperar de la BD
                If Not IsDBNull(ComprobanteEnt.Cells("uuidEnt").Value) Then
                    ' Rows with a null UUID (not stamped) are skipped without any message, so they
                    ' are simply missing from the final count.
                    generadorDeXML = New GeneraCFDI
                    ' The decimal setting is copied only when it lies within 0 to 6; any other
                    ' value leaves GeneraCFDI's own default in place.
                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        generadorDeXML.Decimales = My.Settings.NumDecimales
                    End If

                    ' The file name is the issuer RFC, series and folio joined by underscores. For
                    ' example, series A and folio 15 give "<RFC>_A_15.xml" in the chosen folder.
                    archivoDestinoEnt = My.Settings.RFCEmisor & "_" & serieEnt & "_" & folioEnt & ".xml"
                    Using dbEmpresa As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                        ' Single quotes in series and folio are doubled so they stay inside the
                        ' SQL literals, so folio O'1 is sent as 'O''1'. The company id is
                        ' concatenated without quotes.
                        qEnt = "SELECT ent_archivoxml FROM top_entradas WHERE ent_empresaID =" & cbxEmpresaEnt.SelectedValue.ToString & " AND ent_serie='" & serieEnt.Replace("'", "''") & "' AND ent_folio='" & folioEnt.Replace("'", "''") & "';"
                        XML = dbEmpresa.ejecutar_escalar(qEnt)
                    End Using
                    generadorDeXML.escribirXML(XML, FolderBrowserDialog1.SelectedPath, archivoDestinoEnt)
                    ' Success is judged by checking that the file exists after escribirXML
                    ' returns, not by a return value from that call.
                    If (System.IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & archivoDestinoEnt)) Then
                        contadorExitos += 1
                    Else
                        MessageBoxes.Show("Error al guardar el archivo XML." & vbCrLf & gc_comprobante.MensajeDeError, "Error al escribir XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Next
            fProgreso.Cerrar()
            MessageBoxes.Show("Se crearon " & contadorExitos & " archivo(s) XML", "Terminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        FolderBrowserDialog1.Dispose()
        contadorExitos = 0
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Opens the PDF of the first selected voucher. The PDF is exported to a dated folder under the
    ''' company's PDF path, then opened with Acrobat Reader if the registry lists it, or else with
    ''' the default application.
    ''' </summary>
    Private Sub VisualizarEnt() Handles bbEntradasVisualizar.Click
        If Not _estaLlenando Then
            Dim metroColor As MetroColorGeneratorParameters = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters
            Dim fProgreso As New frmProgreso(metroColor.BaseColor, 100)
            fProgreso.Correr()
            fProgreso.Show()

            ' Raising _estaLlenando stops criterios_BuscarEnt and the series handlers from
            ' starting a search while the PDF is produced. The Finally block always clears the
            ' flag and closes the progress form, even when an exception escapes.
            _estaLlenando = True
            Dim rutaPDF As String
            Try
                If dgvComprobantesEnt.SelectedRows.Count > 0 Then
                    ' Only the first selected row is used, even when several rows are selected.
                    Dim ComprobanteEnt As DataGridViewRow = dgvComprobantesEnt.Rows(dgvComprobantesEnt.SelectedRows(0).Index)
                    If IsDBNull(ComprobanteEnt.Cells("uuidEnt").Value) = False Then
                        Using comprobante_tic As New clsEvlaFen()
                            Using gce As New clsEmpresas()
                                ' The company record supplies the PDF root folder, which is kept
                                ' in the form field _carpetaPDF.
                                gce.obtener_datos(CInt(cbxEmpresaEnt.SelectedValue))
                                _carpetaPDF = gce.carpetapdf
                            End Using
                            ' The path is made of the folder returned by crear_carpetas for the
                            ' voucher date, a backslash, the name from obtener_nombre_archivo for
                            ' RFC, series and folio, and ".pdf".
                            rutaPDF = comprobante_tic.crear_carpetas(_carpetaPDF, CDate(ComprobanteEnt.Cells("fechaeEnt").Value.ToString)) & "\" & comprobante_tic.obtener_nombre_archivo(My.Settings.RFCEmisor, ComprobanteEnt.Cells("serieEnt").Value.ToString, ComprobanteEnt.Cells("folioEnt").Value.ToString) & ".pdf"
                            ' A failed export only shows a message. The existence check below
                            ' still runs, so a PDF already on disk at that path is opened anyway.
                            If comprobante_tic.exportar_pdf(CInt(cbxEmpresaEnt.SelectedValue), ComprobanteEnt.Cells("serieEnt").Value.ToString, ComprobanteEnt.Cells("folioEnt").Value.ToString, rutaPDF, True) = False Then
                                MessageBoxes.Show("Ocurrio un error al visualizar el archivo PDF del comprobante" & vbCrLf & comprobante_tic.MensajeDeError, "Error al visualizar el PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            If System.IO.File.Exists(rutaPDF) Then
                                Try
                                    Dim pInfo As New System.Diagnostics.ProcessStartInfo()
                                    'Verifica si hay una instalación de Acrobat Reader; en caso contrario se abre con la aplicación predeterminada
                                    Dim regAcroRd32 As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Microsoft").OpenSubKey("Windows").OpenSubKey("CurrentVersion").OpenSubKey("App Paths").OpenSubKey("AcroRd32.exe")
                                    ' The Acrobat path is the default value of the App Paths key.
                                    ' Any missing intermediate key in the OpenSubKey chain throws,
                                    ' and the Catch below reports it.
                                    Dim acroRd32Dir As String = ""
                                    ' When Acrobat is registered, the executable is started
                                    ' directly with the PDF path in quotes, so paths containing
                                    ' spaces arrive as one argument.
                                    If (regAcroRd32 IsNot Nothing) Then
                                        acroRd32Dir = regAcroRd32.GetValue("").ToString
                                        pInfo.FileName = acroRd32Dir
                                        pInfo.Arguments = """" & rutaPDF & """"
                                        pInfo.CreateNoWindow = False
                                        pInfo.UseShellExecute = False
                                    Else
                                        ' Without Acrobat, the PDF path itself is the file to
                                        ' start, which relies on the shell opening it with the
                                        ' associated application.
                                        pInfo.FileName = rutaPDF
                                        pInfo.CreateNoWindow = True
                                    End If
                                    ' The Using block only releases the process handle; the viewer
                                    ' keeps running and is not waited on.
                                    Using pProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(pInfo)
                                    End Using
                                Catch ex As Exception
                                    Dim errorGenerado As String = ex.Message
                                    If Not ex.InnerException Is Nothing Then
                                        errorGenerado = ex.Message & ". Mensaje Interno: " & ex.InnerException.Message
                                    End If
                                    MessageBoxes.Show("No se pudo abrir el archivo: " & errorGenerado & ".", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Else
                                MessageBoxes.Show("No se pudo abrir el archivo: " & rutaPDF & " por favor verifique la ubicación.", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End Using
                    Else
                        MessageBoxes.Show("Solo se pueden visualizar comprobantes timbrados.", "Imposible visualizar", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ComprobanteEnt = Nothing
                End If
            Finally
                fProgreso.Cerrar()
                _estaLlenando = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Emails each selected voucher after a single confirmation. Rows need both estatusEnt and
    ''' xmlEnt true; any other row gets its own error message and is skipped.
    ''' </summary>
    Private Sub EnviarEnt() Handles bbEntradasEnviarCorreo.Click
        If MessageBoxes.Show("¿Desea enviar los comprobantes seleccionados?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim metroColor As MetroColorGeneratorParameters = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters
            Dim fProgreso As New frmProgreso(metroColor.BaseColor, 100)
            fProgreso.Correr()
            fProgreso.Show()
            ' One clsEvlaFen instance serves every row, and its MensajeDeError is read after each
            ' send to decide success.
            Dim comprobante_tic As New clsEvlaFen
            Dim contador As Integer
            Dim gce As New clsEmpresas
            gce.obtener_datos(CInt(cbxEmpresaEnt.SelectedValue))
            For Each row As DataGridViewRow In dgvComprobantesEnt.SelectedRows
                If CBool(row.Cells("estatusEnt").Value) And CBool(row.Cells("xmlEnt").Value) Then
                    ' The recipient comes from txtCorreoEnt, and the supplier code is taken from
                    ' the row's codigoProveedor cell.
                    comprobante_tic.enviar_comprobante(CInt(cbxEmpresaEnt.SelectedValue), My.Settings.RFCEmisor, row.Cells("serieEnt").Value.ToString, row.Cells("folioEnt").Value.ToString, CDate(row.Cells("fechaeEnt").Value.ToString), txtCorreoEnt.Text,
                                                     row.Cells("codigoProveedor").Value.ToString)
                    If comprobante_tic.MensajeDeError = "" Then
                        contador += 1
                    Else
                        If MessageBoxes.Show("Ocurrió un error al enviar este comprobante." & vbCrLf & comprobante_tic.MensajeDeError & vbCrLf & "¿Desea corroborar sus configuración de envío por correo electrónico?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                            ' When the user answers Yes, the command of start-control tile 9 is
                            ' executed. The loop then goes on with the remaining rows.
                            _StartControl._Tiles(9).Command.Execute()
                        End If
                    End If
                Else
                    MessageBoxes.Show("Solo se pueden enviar por correo comprobantes timbrados.", "Comprobante inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Next
            fProgreso.Cerrar()
            ' The summary appears only when at least one send succeeded; when nothing succeeded,
            ' the per-row messages are the only feedback.
            If Not contador = 0 Then
                MessageBoxes.Show("Se enviaron " & contador & " entradass con éxito.", "Envío finalizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            contador = 0
            comprobante_tic.Dispose()
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Prints each selected voucher that has a UUID and true estatusEnt and xmlEnt flags. Other
    ''' rows are skipped without any message.
    ''' </summary>
    Private Sub ImprimirEnt() Handles bbEntradasImprimir.Click
        If MessageBoxes.Show("¿Desea imprimir los comprobantes seleccionados?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim metroColor As MetroColorGeneratorParameters = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters
            Dim fProgreso As New frmProgreso(metroColor.BaseColor, 100)
            fProgreso.Correr()
            fProgreso.Show()
            Dim comprobante_tic As New clsEvlaFen
            Dim contador As Integer = 0
            Dim page As New System.Windows.Forms.PageSetupDialog()
            Dim pd As New System.Drawing.Printing.PrintDocument()

            For Each ComprobanteEnt As DataGridViewRow In dgvComprobantesEnt.SelectedRows
                If IsDBNull(ComprobanteEnt.Cells("uuidEnt").Value) = False And CBool(ComprobanteEnt.Cells("estatusEnt").Value) And CBool(ComprobanteEnt.Cells("xmlEnt").Value) Then
                    ' The printer is the name typed or picked in cbxImpresoraEnt, and
                    ' rbtTicket.Checked passes the ticket option to imprimir.
                    comprobante_tic.imprimir(CInt(cbxEmpresaEnt.SelectedValue), ComprobanteEnt.Cells("serieEnt").Value.ToString, ComprobanteEnt.Cells("folioEnt").Value.ToString, cbxImpresoraEnt.Text, rbtTicket.Checked)
                    If comprobante_tic.MensajeDeError = "" Then
                        contador += 1
                    Else
                        MessageBoxes.Show(comprobante_tic.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
            fProgreso.Cerrar()
            ' The summary also requires the last row's MensajeDeError to be empty. If the final
            ' printed row failed, no summary is shown even when earlier rows succeeded.
            If contador > 0 And comprobante_tic.MensajeDeError = "" Then
                MessageBoxes.Show("Se imprimieron " & contador & " entradas(s)", "Impresión terminada", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            contador = 0
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Typing an RFC ticks its filter checkbox, and that CheckedChanged event reaches
    ''' criterios_BuscarEnt.
    ''' </summary>
    Private Sub txtRFCEnt_TextChanged(sender As Object, e As EventArgs) Handles txtRFCEnt.TextChanged
        chbRFCEnt.Checked = True
    End Sub

    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        chbProveedor.Checked = True
    End Sub

    ''' <summary>
    ''' Without a date range, the end date follows the start date, so the search covers a single
    ''' day.
    ''' </summary>
    Private Sub dtpFechainicioEnt_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaInicioEnt.ValueChanged
        If Not chbRangoEnt.Checked Then
            dtpFechaFinEnt.Value = dtpFechaInicioEnt.Value
        End If
    End Sub

    ''' <summary>
    ''' All filter controls share this handler, so any change reruns the voucher search unless a
    ''' fill is in progress.
    ''' </summary>
    Private Sub criterios_BuscarEnt(sender As Object, e As EventArgs) Handles dtpFechaFinEnt.TextChanged, _
        chbSerieEnt.CheckedChanged, chbProveedor.CheckedChanged, chbRangoEnt.CheckedChanged, chbRFCEnt.CheckedChanged, txtRFCEnt.TextChanged, txtProveedor.TextChanged, dtpFechaInicioEnt.TextChanged

        If Not _estaLlenando Then
            BuscarEntradas_click()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on MouseUp. Clicking the series combo ticks the series filter
    ''' unless a fill is in progress.
    ''' </summary>
    Private Sub cbxSerieEnt_TextChanged(sender As Object, e As EventArgs) Handles cbxSerieEnt.MouseUp

        If Not _estaLlenando Then
            chbSerieEnt.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Quote, double-quote and semicolon keystrokes are discarded in the RFC box. Any other key
    ''' ticks the RFC filter.
    ''' </summary>
    Private Sub txtRFCEnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRFCEnt.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbRFCEnt.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The tooltip repeats the combo text so that long printer names can be read in full for three
    ''' seconds.
    ''' </summary>
    Private Sub cbxImpresoraEnt_MouseHover(sender As Object, e As EventArgs) Handles cbxImpresoraEnt.MouseHover
        ToolTip1.SetToolTip(cbxImpresoraEnt, cbxImpresoraEnt.Text)
        ToolTip1.ReshowDelay = 0

        'mostramos el texto 
        ToolTip1.Show(cbxImpresoraEnt.Text, cbxImpresoraEnt, 5, 20, 3000)
    End Sub

    Private Sub dgvComprobantesEnt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvComprobantesEnt.MouseDoubleClick
        ' A double click on the pago column attaches a payment proof; anywhere else it opens the
        ' PDF. Without a current cell or a selected row (an empty list) it does nothing.
        If dgvComprobantesEnt.CurrentCell Is Nothing OrElse dgvComprobantesEnt.SelectedRows.Count = 0 Then
            Return
        End If
        If Not dgvComprobantesEnt.CurrentCell.OwningColumn.Name = "pago" Then
            If dgvComprobantesEnt.SelectedRows(0).Index >= 0 Then
                VisualizarEnt()
            End If
        Else
            ' Nothing happens when the pago cell is null. A false value offers to attach a proof
            ' file, and a true value calls adjuntar_archivo_pago with an empty path.
            If IsDBNull(dgvComprobantesEnt.Rows(dgvComprobantesEnt.SelectedRows(0).Index).Cells("PAGO").Value) = False Then
                If Not CBool(dgvComprobantesEnt.SelectedRows(0).Cells("pago").Value) Then
                    ofdArchivoPago.RestoreDirectory = True
                    ofdArchivoPago.Title = "Seleccione el comprobante de pago del CFDI"
                    ofdArchivoPago.Multiselect = False
                    ofdArchivoPago.Filter = "Archivos PDF o Imagen (*.*)|*.pdf;*.jpg;*.bmp;*.png;*.tiff;*.gif"
                    If ofdArchivoPago.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim fila As DataGridViewRow = dgvComprobantesEnt.Rows(dgvComprobantesEnt.SelectedRows(0).Index)
                        ' adjuntar_archivo_pago returns an empty string on success, and the grid
                        ' is then reloaded with Buscar_click.
                        Dim mensajeError As String = adjuntar_archivo_pago(fila.Cells("Empresa").Value.ToString, fila.Cells("Serie").Value.ToString, fila.Cells("Folio").Value.ToString, ofdArchivoPago.FileName)
                        If mensajeError = "" Then
                            Buscar_click()
                            MessageBoxes.Show("Archivo de pago adjuntado con éxito.", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBoxes.Show("Error al adjuntar el archivo de pago." & vbCrLf & mensajeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        fila = Nothing
                    End If
                Else
                    Dim fila As DataGridViewRow = dgvComprobantesEnt.Rows(dgvComprobantesEnt.SelectedRows(0).Index)
                    ' The result of this call with an empty path is not checked; the grid is
                    ' reloaded regardless.
                    Dim espagado As String = adjuntar_archivo_pago(fila.Cells("Empresa").Value.ToString, fila.Cells("Serie").Value.ToString, fila.Cells("Folio").Value.ToString, "")
                    fila = Nothing
                    Buscar_click()
                End If
            End If
        End If

    End Sub

    Private Sub cbxEmpresaEnt_MouseHover(sender As Object, e As EventArgs) Handles cbxEmpresaEnt.MouseHover
        ToolTip1.SetToolTip(cbxEmpresaEnt, cbxEmpresaEnt.Text)
        ToolTip1.ReshowDelay = 0

        'mostramos el texto 
        ToolTip1.Show(cbxEmpresaEnt.Text, cbxEmpresaEnt, 5, 20, 3000)
    End Sub
    ''' <summary>
    ''' Row colors: vouchers with a false estatusEnt are bisque. Vouchers with a true estatusEnt and
    ''' xmlEnt equal to "1" are lemon chiffon when the UUID is empty and light green when it is
    ''' present. All other rows keep the default color.
    ''' </summary>
    Private Sub dgvComprobantesEnt_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComprobantesEnt.CellFormatting
        If CBool(dgvComprobantesEnt.Rows(e.RowIndex).Cells("estatusEnt").Value) Then
            ' The xmlEnt check is made only when that column exists, so grids without it show the
            ' default color for rows with a true estatusEnt.
            If dgvComprobantesEnt.Columns.Contains("xmlEnt") Then
                If dgvComprobantesEnt.Rows(e.RowIndex).Cells("xmlEnt").Value.ToString = "1" Then
                    If dgvComprobantesEnt.Rows(e.RowIndex).Cells("uuidEnt").Value.ToString = "" Then
                        e.CellStyle.BackColor = Color.LemonChiffon
                    Else
                        ' This is opaque light green: alpha 255, red 215, green 255, blue 220.
                        e.CellStyle.BackColor = Color.FromArgb(255, 215, 255, 220)
                    End If
                End If
            End If
        Else
            e.CellStyle.BackColor = Color.Bisque
        End If
    End Sub

    ''' <summary>
    ''' Choosing a real series item (index above -1) reruns the search through buscarentradasEnt,
    ''' unless a fill is in progress.
    ''' </summary>
    Private Sub cbxSerieEnt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSerieEnt.SelectedIndexChanged
        If cbxSerieEnt.SelectedIndex > -1 And Not _estaLlenando Then
            buscarentradasEnt(True)
        End If
    End Sub

    ''' <summary>
    ''' Both range checkboxes trigger this handler, but only chbRangoEnt decides the outcome.
    ''' </summary>
    Private Sub chRangoEnt_CheckedChanged(sender As Object, e As EventArgs) Handles chbRangoEnt.CheckedChanged,
                                                                                chbRango.CheckedChanged
        If chbRangoEnt.Checked Then
            dtpFechaFinEnt.Enabled = True
        Else
            dtpFechaFinEnt.Enabled = False
            ' Turning the range off locks the end date and resets it to the current date and time.
            dtpFechaFinEnt.Value = Now
        End If
    End Sub

#End Region

#Region "Administrador de Productos y servicios"
    Private Sub bbProductoBuscar_Click(sender As Object, e As EventArgs) Handles bbProductoBuscar.Click
        buscarProductos()
    End Sub
    ''' <summary>
    ''' Reruns the product search from the ticked filters and rebinds the grid. It then tries to
    ''' reselect the previously selected product at the same on-screen offset.
    ''' </summary>
    Private Sub buscarProductos()
        ' This flag is always True here, so the button states below depend only on each button's
        ' Tag.
        Dim estaAuntorizadoParaModificar As Boolean = True
        Dim query As New clsProductos
        Dim cProd As String

        Dim desc As String
        Dim ultimoProd As String = "0"
        Dim index_selected_last_row As Integer = 0
        Dim indexRow As Integer = 0
        ' The previous selection is recorded as its product code, its row index, and its distance
        ' from the first visible row, clamped to zero.
        If Not dgvProductos.CurrentRow Is Nothing AndAlso dgvProductos.SelectedRows.Count > 0 Then
            ultimoProd = dgvProductos.SelectedRows(0).Cells("CODPROD").Value.ToString
            index_selected_last_row = dgvProductos.SelectedRows(0).Index
            ' Example: with row 40 selected and row 35 at the top, indexRow is 5.
            indexRow = dgvProductos.SelectedRows(0).Index - dgvProductos.FirstDisplayedCell.RowIndex
            If indexRow < 0 Then
                indexRow = 0
            End If
        End If
        ' An unticked filter is passed as an empty string, which busqueda_productos receives as
        ' the only marker for an unused criterion.
        If chbCodigoProducto.Checked Then
            cProd = txtCodigoProducto.Text
        Else
            cProd = ""
        End If
        If chbDescripcionProducto.Checked Then
            desc = txtDescripcionProducto.Text
        Else
            desc = ""
        End If

        Dim min As String
        If chbMinimo.Checked Then
            ' The price bounds are sent as the text of the numeric value.
            min = txtPrecioMinimo.Value.ToString()
        Else
            min = ""
        End If

        Dim max As String
        If chbMaximo.Checked Then
            max = txtPrecioMaximo.Value.ToString()
        Else
            max = ""
        End If

        dgvProductos.AutoGenerateColumns = False
        ' AutoGenerateColumns is False, so only the designer's columns appear, bound by their data
        ' property names.
        dgvProductos.DataSource = query.busqueda_productos(cProd, desc, min, max)

        If query.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la búsqueda de los productos" & vbCrLf & query.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If dgvProductos.RowCount > 0 Then
            ' Each button's Tag holds a Boolean. It is combined with the authorization flag and
            ' applied only when rows exist.
            bbProductoEditar.Enabled = CBool(bbProductoEditar.Tag) And estaAuntorizadoParaModificar
            bbProductoBloquear.Enabled = CBool(bbProductoBloquear.Tag) And estaAuntorizadoParaModificar
        Else
            bbProductoEditar.Enabled = False
            bbProductoBloquear.Enabled = False
        End If
        If dgvProductos.Rows.Count > 0 Then
            For Each row As DataGridViewRow In dgvProductos.Rows
                ' When nothing was selected before, ultimoProd stays "0", so a product whose code
                ' is "0" would be selected.
                If row.Cells("CODPROD").Value.ToString = ultimoProd Then
                    ' Rebinding selects row 0 by default, so it is cleared before the remembered
                    ' product is selected.
                    dgvProductos.Rows(0).Selected = False
                    row.Selected = True
                    Try
                        ' Continuing the example, if the product is now at row 42, the grid
                        ' scrolls so that row 37 is at the top. Scroll errors are ignored.
                        dgvProductos.FirstDisplayedScrollingRowIndex = row.Index - indexRow
                    Catch

                    End Try
                    Exit For
                End If
            Next
            ' If the product was not found, row 0 is still selected. The same index is then
            ' reselected when it is above 0 and still within the new row count.
            If dgvProductos.Rows(0).Selected And index_selected_last_row > 0 And index_selected_last_row < dgvProductos.Rows.Count Then
                dgvProductos.Rows(index_selected_last_row).Selected = True
                dgvProductos.FirstDisplayedScrollingRowIndex = index_selected_last_row - indexRow
            End If
        End If
        query.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Opens the edit panel for the selected product; runs from a double click on the grid or from
    ''' the Edit button.
    ''' </summary>
    Private Sub editarProducto_Click(sender As Object, e As EventArgs) Handles dgvProductos.DoubleClick, bbProductoEditar.Click
        If bbProductoEditar.Enabled And dgvProductos.SelectedRows.Count > 0 Then
            ' Disabling the button first makes a second click or double click fail the Enabled
            ' guard while the panel is opening. The button is not re-enabled on this path.
            bbProductoEditar.Enabled = False
            Dim row As DataGridViewRow = dgvProductos.SelectedRows(0)
            ' A true BORRA cell marks a locked product, which cannot be edited.
            If Not CBool(row.Cells("BORRA").Value) Then
                ' Only one product panel may exist at a time, and the New product command is
                ' disabled while it is open.
                Debug.Assert(_ProductControl Is Nothing)
                _Commands.ProductCommands.New.Enabled = False
                _ProductControl = New ProductoNuevoControl()
                _ProductControl.Commands = _Commands
                _ProductControl.codigoProducto = row.Cells("CODPROD").Value.ToString()
                ' The product code must be set before LlenarDatos, which fills the panel for that
                ' product.
                _ProductControl.LlenarDatos()
                ' _controlActual names the panel as a string, which RedimensionarControlActual
                ' uses to size the active panel.
                _controlActual = "_ProductControl"
                RedimensionarControlActual()
                ShowModalPanel(_ProductControl, eSlideSide.Left)
                If Not _StartControl.Visible Then
                    _StartControl.SlideOutButtonVisible = False
                End If
                CambioDeEstilo(False)
            Else
                MessageBoxes.Show("No puede editar un producto que ha sido bloqueado", "Acción no disponible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' For a locked product no panel opens, so the button is re-enabled here.
                bbProductoEditar.Enabled = True
            End If
            row = Nothing
        End If
    End Sub
#End Region

End Class
End Namespace
