' Runs the main form's actions on the rows selected in dgvComprobantes. These actions fetch and
' open acknowledgement files, check stamped CFDIs against the SAT and correct their stored status,
' email and print documents, and attach or view payment proof files. Each multi-row action asks
' for confirmation, opens a frmProgreso window and loops over SelectedRows. It reports each row's
' outcome in its own message box, then closes the progress window and disposes its clsEvlaFen. SQL
' statements are built by concatenation, with single quotes doubled in every quoted value. The
' payment folder path is shared through the field _carpetaPago, which is set when a file is
' attached and read when one is viewed.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports MetroBill.clsConectorBD
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports MetroBill

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Acuse"
    ''' <summary>
    ''' For each stamped row, asks clsEvlaFen for an acknowledgement file, passing company, series,
    ''' folio, UUID and date as strings. It treats the returned value as a file path to open. One
    ''' clsEvlaFen serves every row and is disposed only after the loop.
    ''' </summary>
    Private Sub Obtener_Acuse_CFDI() Handles bbFacturaAcuse.Click
        Dim msgObtenerAcuse As String = "¿Desea recuperar el acuse de este comprobante?"
        ' The wording switches to plural only for two or more selected rows; one or zero rows keep
        ' the singular text.
        If dgvComprobantes.SelectedRows.Count > 1 Then msgObtenerAcuse = "¿Desea recuperar los acuses de estos comprobantes?"
        If MessageBoxes.Show(msgObtenerAcuse, "Confirme obtención de acuse", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then


            Dim EvlaFen As New clsEvlaFen
            '   progresss
            Dim progressForm = New frmProgreso(DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
            progressForm.Correr()
            progressForm.Show()


            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' And evaluates both sides, so ToString also runs for a DBNull cell. DBNull's
                ' ToString returns an empty string, so such a row simply fails the test and
                ' reaches the toast branch.
                If Not IsDBNull(fila.Cells("UUID").Value) And fila.Cells("UUID").Value.ToString <> "" Then
                    Dim uuid As String = ""
                    Dim xmlAcuse As New clsXML
                    uuid = fila.Cells("UUID").Value.ToString
                    ' The result is used only as a path. Success is judged by MensajeDeError below
                    ' and by whether the path exists on disk.
                    Dim archivoAcuse = EvlaFen.obtener_acuse_CFDI(fila.Cells("empresa").Value.ToString, fila.Cells("SERIE").Value.ToString, fila.Cells("FOLIO").Value.ToString, uuid, fila.Cells("FECHA").Value.ToString)
                    ' An empty MensajeDeError is the success signal. Any other text is an error,
                    ' except the one exact message handled below.
                    If EvlaFen.MensajeDeError = "" Then
                        If System.IO.File.Exists(archivoAcuse) Then

                            Try
                                ' Starting a document path rather than an executable opens the
                                ' file in the program associated with its extension.
                                Dim ProcessStartInfo As New ProcessStartInfo
                                ProcessStartInfo.FileName = archivoAcuse
                                ProcessStartInfo.CreateNoWindow = True
                                ' The Using block only releases the Process handle; it does not
                                ' wait for the viewer to close. If an already running viewer takes
                                ' the file, Process.Start can return Nothing, which Using accepts.
                                Using proceso = Process.Start(ProcessStartInfo)
                                End Using
                            Catch ex As Exception
                                MessageBoxes.Show("No se pudo abrir el archivo: " + ex.Message + ".", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Else
                            ' Reached when the call reported no error but the returned path is not
                            ' an existing file; the path is shown so the user can check it.
                            MessageBoxes.Show("No se pudo abrir el archivo: " + archivoAcuse + " por favor verifique la ubicación.", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        ' An exact match on this message text is treated as "receipt not issued
                        ' yet" and shown as information rather than an error. Any change to that
                        ' text in clsEvlaFen turns it into the error branch.
                        If EvlaFen.MensajeDeError = "UUID no encontrado en la base de datos." Then
                            MessageBoxes.Show("Acuse de cancelación no disponible." + vbNewLine + "Por favor consultelo más tarde.", "Acuse no encontrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ' Any error other than the not-found text is shown verbatim under the
                            ' error icon.
                            MessageBoxes.Show("Hubo un error al obtener este el acuse de cancelación de este CFDI" + vbNewLine + EvlaFen.MensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If

                    ' References to this row's objects are dropped before the collection that
                    ' follows, so each row's objects can be reclaimed inside the loop.
                    uuid = Nothing
                    archivoAcuse = Nothing
                    xmlAcuse = Nothing
                    GC.Collect()
                Else
                    ' Shown once per unstamped row, so a selection with several such rows produces
                    ' several toasts.
                    ToastNotification.Show(Me, "Acuse de CFDI no disponible" + vbNewLine + "Solo se pueden obtener acuses de comprobantes timbrados", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
                End If
            Next
            EvlaFen.Dispose()
            GC.Collect()
            '  progressss
            progressForm.Cerrar()
        End If

    End Sub

#End Region
    'CORROBORACION

#Region "VERIFICACION DE COMPROBANTE"

    ''' <summary>
    ''' Reads each stamped row's stored XML from top_cfd by UUID and passes it to
    ''' verificaVigenciaXML. It shows the SAT's series, folio and status, and offers to correct the
    ''' local status when the SAT reports the CFDI as cancelled.
    ''' </summary>
    Private Sub bbFacturaCorroborarCFDI_Click(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles bbFacturaCorroborarCFDI.Click
        Dim mensajeVerificar As String = "¿Desea consultar la vigencia de este CFDI en el SAT?"
        If dgvComprobantes.SelectedRows.Count > 1 Then mensajeVerificar = "¿Desea consultar la vigencia de estos CFDIs en el SAT?"
        If MessageBoxes.Show(mensajeVerificar, "Confirme consulta vigencia", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Dim EvlaFen As New clsEvlaFen
            Dim progressForm = New frmProgreso(DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor, 100)

            Dim hayCambios As Boolean = False

            progressForm.Correr()
            progressForm.Show()

            ' One connection serves the whole loop and is disposed before the grid is reloaded.
            Using conexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                    If Not IsDBNull(fila.Cells("UUID").Value) And fila.Cells("UUID").Value.ToString <> "" Then
                        '  uuid
                        Dim uuid As String = ""
                        Dim xmlCFDI As String = ""
                        Dim resulta As New resumenXML
                        ' ESTATUS True means the local system holds the CFDI as active. It is read
                        ' before any update, so the comparison below uses the grid's value, not
                        ' the database's.
                        Dim estatus As Boolean = CBool(fila.Cells("ESTATUS").Value)
                        uuid = fila.Cells("UUID").Value.ToString
                        ' Doubling single quotes keeps the UUID inside the SQL string literal.
                        xmlCFDI = conexion.ejecutar_escalar("SELECT cfdi_archivoXML from top_cfd WHERE cfdi_uuid='" + uuid.Replace("'", "''") + "'")

                        ' An empty string is treated as "no XML stored" and sent to the error
                        ' message rather than to the SAT query.
                        If xmlCFDI <> "" Then
                            resulta = EvlaFen.verificaVigenciaXML(xmlCFDI)


                            ' A Nothing result is reported as an empty server reply, and the row's
                            ' local status is left unchanged.
                            If Not resulta Is Nothing Then
                                MessageBoxes.Show("CFDI con folio fiscal: " + uuid + vbNewLine + "Serie: " + resulta.serie + vbNewLine + "Folio: " + resulta.folio + vbNewLine + "Estado: " + resulta.vigencia, "Respuesta del servidor del SAT", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Only the exact text "Cancelado" can trigger a correction, and
                                ' only from active to cancelled. A locally cancelled CFDI that the
                                ' SAT reports as valid is not changed.
                                If resulta.vigencia = "Cancelado" Then
                                    If estatus Then
                                        If MessageBoxes.Show("El estado del CFDI en su sistema es diferente al del SAT." + vbNewLine + "¿Desea corregir el estado de su comprobante en su sistema?", "Estado del CFDI incorrecto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                            ' hayCambios makes the grid reload once after the loop
                                            ' instead of once per corrected row.
                                            conexion.ejecutar_escalar("UPDATE top_cfd SET cfdi_estatus=false WHERE cfdi_uuid='" + uuid.Replace("'", "''") + "'")
                                            hayCambios = True
                                        End If
                                    End If
                                End If
                            Else
                                MessageBoxes.Show("Respuesta del servidor vacia. Vuelva a intentarlo más tarde.", "Error al consultar la vigencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Else
                            MessageBoxes.Show("El comprobante no tiene guardado un xml en base de datos.", "Error al consultar vigencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                        uuid = Nothing
                        GC.Collect()
                    Else
                        MessageBoxes.Show("Solo se puede verificar la vigencia de comprobantes timbrados", "Consulta de vigencia no disponible", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Next

            End Using

            ' Reloads only when at least one status was changed, after the connection has been
            ' closed.
            If hayCambios Then
                buscarFacturas(False)
            End If

            EvlaFen.Dispose()
            GC.Collect()
            '  progressss
            progressForm.Cerrar()

        End If
    End Sub


#End Region

#Region "Envio de comprobante "
    ''' <summary>
    ''' Emails each selected row that is flagged both active and with XML, to the address in
    ''' txtCorreo, and counts the successes. Failures get guidance that depends on TipoVersion and
    ''' on the error text.
    ''' </summary>
    Private Sub Enviar() Handles bbFacturaEnviarCorreo.Click, mailButton.Click
        Dim enviados As Integer
        If MessageBoxes.Show("¿Desea enviar los comprobantes seleccionados?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Dim progressForm = New frmProgreso(DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
            progressForm.Correr()
            progressForm.Show()

            Dim cfd As New clsEvlaFen
            '  empresa
            Dim Empresa As New clsEmpresas
            Empresa.obtener_datos(CInt(cbxEmpresa.SelectedValue))

            '  envio por correo electrónico

            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' Rows must have both flags set; any other row gets the "only stamped" error, one
                ' box per row.
                If CBool(fila.Cells("ESTATUS").Value) And CBool(fila.Cells("XML").Value) Then
                    ' A new object per row, so an earlier row's error is not read again.
                    cfd.Dispose()
                    cfd = New clsEvlaFen
                    ' Every row is sent to the same txtCorreo address, with the row's CODCLI
                    ' identifying the client.
                    cfd.enviar_comprobante(cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, fila.Cells("SERIE").Value.ToString, fila.Cells("FOLIO").Value.ToString, fila.Cells("FECHA").Value.ToString, txtCorreo.Text, fila.Cells("CODCLI").Value.ToString)
                    If cfd.MensajeDeError = "" Then
                        enviados += 1
                    Else
                        'CORRECCION DE ERROR CUANDO NO TIENE CORREO Y VERSION DE PRUEBA
                        If My.Settings.TipoVersion <> 1 Then
                            'HUBO UN ERROR
                            If cfd.MensajeDeError = "El cliente no tiene agregado un correo electrónico" Then
                                If MessageBoxes.Show("Ocurrió un error al enviar este comprobante." + vbNewLine + cfd.MensajeDeError + vbNewLine + "¿Desea editar al cliente y agregar un correo electrónico?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                                    ' Debug-only check that no client editor is already open,
                                    ' since _ClientControl is replaced just below.
                                    Debug.Assert(_ClientControl Is Nothing)

                                    _Commands.ClientCommands.New.Enabled = False

                                    ' The client editor is loaded with this row's CODCLI and
                                    ' becomes the current control. It is sized by
                                    ' RedimensionarControlActual and shown as a modal panel that
                                    ' slides in from the left.
                                    _ClientControl = New ClienteNuevoControl

                                    _ClientControl.Commands = _Commands
                                    _ClientControl.IDCliente = fila.Cells("CODCLI").Value.ToString()
                                    _ClientControl.LlenarDatos()

                                    _controlActual = "_ClientControl"
                                    RedimensionarControlActual()
                                    ShowModalPanel(_ClientControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
                                    If Not _StartControl.Visible Then _StartControl.SlideOutButtonVisible = False

                                    CambioDeEstilo(False)
                                End If
                            ElseIf cfd.MensajeDeError.Contains("Correo incorrecto:") Then
                                MessageBoxes.Show("Ocurrió un error al enviar este comprobante." + vbNewLine + cfd.MensajeDeError + vbNewLine + "Por favor verifique que el correo electrónica este escrito correctamente", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' Selects the whole address and focuses the box so the user can
                                ' retype it directly.
                                txtCorreo.Select(0, txtCorreo.TextLength)
                                txtCorreo.Focus()
                            Else
                                If MessageBoxes.Show("Ocurrió un error al enviar este comprobante." + vbNewLine + cfd.MensajeDeError + vbNewLine + "¿Desea corroborar sus configuración de envío por correo electrónico?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                                    ' Depends on the tile order in _StartControl; index 9 must
                                    ' exist when this branch runs.
                                    _StartControl._Tiles(9).Command.Execute()
                                End If
                            End If
                        Else
                            MessageBoxes.Show("Ocurrió un error al enviar este comprobante." + vbNewLine + cfd.MensajeDeError + "." + vbNewLine + "El envío de correo electrónico en versión gratuita esta sujeto a disponibilidad del servidor de correo.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    MessageBoxes.Show("Solo se pueden enviar por correo comprobantes timbrados.", "Comprobante inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Next
            progressForm.Cerrar()
            ' The toast appears only when at least one row was sent. Failed rows are not counted,
            ' so 3 selected rows with 1 failure report 2.
            If enviados <> 0 Then ToastNotification.Show(Me, "Envío finalizado con éxito" + vbNewLine + "Se enviaron " + CStr(enviados) + " facturas por correo electrónico.", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
            enviados = 0

            cfd.Dispose()
            GC.Collect()
        End If
    End Sub


#End Region

#Region "IMPRESION DE COMPROBANTE"
    ''' <summary>
    ''' Prints each selected row that has a UUID and is flagged active with XML. It uses the printer
    ''' named in cbxImpresora and the ticket layout when rbtTicket is checked. Rows that fail the
    ''' test are skipped without a message.
    ''' </summary>
    Private Sub Imprimir() Handles bbFacturaImprimir.Click, printInvoiceButton.Click
        If MessageBoxes.Show("¿Desea imprimir los comprobantes seleccionados?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            '   progresss
            Dim progressForm = New frmProgreso(DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
            progressForm.Correr()
            progressForm.Show()

            Dim cfd As New clsEvlaFen

            '   impresion
            Dim printed As Integer = 0
            Dim dlg As New PageSetupDialog()
            Dim _printer As New Printing.PrintDocument
            For Each fila As DataGridViewRow In dgvComprobantes.SelectedRows
                ' Unlike the acknowledgement loop, this test does not check for an empty UUID
                ' string, only DBNull.
                If Not IsDBNull(fila.Cells("UUID").Value) And CBool(fila.Cells("ESTATUS").Value) And CBool(fila.Cells("XML").Value) Then
                    ' A new object per row, so an earlier row's error is not read again.
                    cfd.Dispose()
                    cfd = New clsEvlaFen
                    ' The printer is passed by its displayed name, and rbtTicket.Checked selects
                    ' the ticket format per call.
                    cfd.imprimir(cbxEmpresa.SelectedValue, fila.Cells("SERIE").Value.ToString, fila.Cells("FOLIO").Value.ToString, cbxImpresora.Text, rbtTicket.Checked)
                    If cfd.MensajeDeError = "" Then
                        printed += 1
                    Else
                        MessageBoxes.Show(cfd.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
            '  progress
            progressForm.Cerrar()
            ' The summary appears only when something printed; rows that failed already showed
            ' their own message.
            If printed > 0 Then MessageBoxes.Show("Se imprimieron " + printed.ToString + " factura(s)", "Impresión terminada", MessageBoxButtons.OK, MessageBoxIcon.Information)
            printed = 0

            cfd.Dispose()
            _printer.Dispose()
            dlg.Dispose()

            GC.Collect()
        End If
    End Sub


#End Region

#Region "Verificación de datos"
    ''' <summary>
    ''' Returns True when clsEmpresas reports no error for the selected company's conditions.
    ''' Otherwise it shows the error text as a warning and returns False; the result is set through
    ''' the function name.
    ''' </summary>
    Private Function esInformacionCompleta() As Boolean
        Dim Empresa As New clsEmpresas
        Empresa.cumple_condiciones(cbxEmpresa.SelectedValue.ToString, True)
        If Empresa.mensajeDeError = "" Then
            esInformacionCompleta = True
        Else
            MessageBoxes.Show(Empresa.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            esInformacionCompleta = False
        End If
        Empresa.Dispose()
        GC.Collect()
    End Function


#End Region

    ''' <summary>
    ''' Any edit in the RFC box switches the RFC filter on.
    ''' </summary>
    Private Sub txtRFC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        chbRFC.Checked = True
    End Sub

    ''' <summary>
    ''' Any edit in the client name box switches the name filter on.
    ''' </summary>
    Private Sub txtCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        chbNombre.Checked = True
    End Sub

    ''' <summary>
    ''' Without a date range, the end date follows the start date, so both pickers always hold the
    ''' same value.
    ''' </summary>
    Private Sub dtpFechaInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaInicio.ValueChanged
        If Not chbRango.Checked Then
            dtpFechaFin.Value = dtpFechaInicio.Value
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the window title on every paint from the product name, the application version and
    ''' the name of the TipoVersion enum value. It also adds the issuer's name and RFC from
    ''' settings.
    ''' </summary>
    Private Sub MainForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Text = My.Settings.NombreProducto + " " + My.Application.Info.Version.ToString + " (" + CType(My.Settings.TipoVersion, clsConfiguracion.tipoDeVersion).ToString() + "). " + My.Settings.nombreEmisor + " (" + My.Settings.RFCEmisor + ")"

        clsConfiguracion.tipoDeVersion.Empresarial.ToString()
    End Sub

    ''' <summary>
    ''' Exports the grid's DataSource through clsExcel, only when the grid has rows, and shows any
    ''' strError that the export leaves.
    ''' </summary>
    Private Sub AcuseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcuseButton.Click
        If dgvComprobantes.Rows.Count > 0 Then
            '   exportar a excel
            Dim excel As New clsExcel
            excel.ExportExcel(dgvComprobantes.DataSource)
            If excel.strError <> "" Then MessageBoxes.Show(excel.strError)
            excel.Dispose()
        End If
    End Sub

    '   Buscar
    Private Sub criterios_Buscar(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaInicio.TextChanged, txtCliente.TextChanged, chbNombre.CheckedChanged, txtRFC.TextChanged, chbRFC.CheckedChanged, dtpFechaFin.TextChanged, chbRango.CheckedChanged, chbSerie.CheckedChanged
        ' _estaLlenando suppresses the search while the form fills its controls, so a programmatic
        ' value change does not start a query.
        If Not _estaLlenando Then Buscar_click()
    End Sub

    '   Buscar serie
    Private Sub cbxSerie_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxSerie.MouseUp
        ' Runs on MouseUp, not on text change. Ticking chbSerie raises CheckedChanged, which
        ' starts a search through criterios_Buscar.
        If Not _estaLlenando Then chbSerie.Checked = True
    End Sub

    Private Sub txtRFC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFC.KeyPress
        ' Setting Handled drops single quotes, double quotes and semicolons as they are typed. Any
        ' other key switches the RFC filter on.
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbRFC.Checked = True
        End If
    End Sub

    Private Sub cbxImpresora_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles cbxImpresora.MouseHover
        ' Shows the full printer name for three seconds, offset 5,20 from the combo, since long
        ' names can be cut off in the box.
        ToolTip1.SetToolTip(cbxImpresora, cbxImpresora.Text)
        ToolTip1.ReshowDelay = 0
        ToolTip1.Show(cbxImpresora.Text, cbxImpresora, 5, 20, 3000)
    End Sub

#Region "Pagos"
    ''' <summary>
    ''' Attaches a payment file to the first selected row only. It prompts for the file only when
    ''' that row's "pago" cell is not DBNull.
    ''' </summary>
    Private Sub payArchiveButton_Click(sender As Object, e As EventArgs) Handles payArchiveButton.Click, bbFacturaAdjuntarPago.Click
        If dgvComprobantes.RowCount > 0 Then
            Dim resultDialog As String
            Dim fila As DataGridViewRow
            ' Rows(SelectedRows(0).Index) is the same row as SelectedRows(0); it is looked up
            ' through the grid's Rows collection.
            If Not IsDBNull(dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index).Cells("pago").Value) Then
                ofdArchivoPago.RestoreDirectory = True
                ofdArchivoPago.Title = "Seleccione el comprobante de pago del CFDI"
                ofdArchivoPago.Multiselect = False
                ofdArchivoPago.Filter = "Archivos PDF o Imagen (*.*)|*.pdf;*.xps;*.jpg;*.bmp;*.png;*.tiff;*.gif|Todos los archivos (*.*)|*.*"
                If ofdArchivoPago.ShowDialog = DialogResult.OK Then
                    fila = dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index)
                    ' Formatted cell values are passed as the key, so they must match how the
                    ' company, series and folio are stored in top_cfd.
                    resultDialog = adjuntar_archivo_pago(fila.Cells("empresa").FormattedValue.ToString(), fila.Cells("SERIE").FormattedValue.ToString(), fila.Cells("FOLIO").FormattedValue.ToString(), ofdArchivoPago.FileName)
                    If resultDialog = "" Then
                        ' An empty result means success. The search reruns so the grid shows the
                        ' new attachment state before the confirmation appears.
                        Buscar_click()
                        MessageBoxes.Show("Archivo de pago adjuntado con éxito.", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBoxes.Show("Error al adjuntar el archivo de pago." + vbNewLine + resultDialog, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    fila = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen file into the company's payment folder under a free name and records that
    ''' name in top_cfd for the matching company, series and folio. It returns an empty string on
    ''' success or the error text.
    ''' </summary>
    Private Function adjuntar_archivo_pago(empresa As String, serie As String, folio As String, nombreArchivo As String) As String
        Dim mensaje As String
        Using conexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
            If File.Exists(nombreArchivo) Then
                ' The folder is looked up per call and kept in _carpetaPago, which the viewer then
                ' reuses without another lookup.
                _carpetaPago = conexion.ejecutar_escalar("select emp_carpetapagos from cat_empresas where emp_ID = '" + empresa.Replace("'", "''") + "'")

                Try
                    Dim nombre As String = _carpetaPago + "\" + Path.GetFileName(nombreArchivo)
                    Dim contadorNombres As Integer = 1
                    ' Each retry builds the name from the original file, not the last attempt. If
                    ' pago.pdf exists it tries pago_1.pdf, then pago_2.pdf, and so on until a name
                    ' is free.
                    While File.Exists(nombre)
                        nombre = _carpetaPago + "\" + Path.GetFileNameWithoutExtension(nombreArchivo) + "_" + CStr(contadorNombres) + Path.GetExtension(nombreArchivo)
                        contadorNombres = contadorNombres + 1
                    End While
                    ' The copy does not overwrite, so if a file with the chosen name appears after
                    ' the check, the copy throws and its message is returned.
                    File.Copy(nombreArchivo, nombre)
                    ' Only the file name is stored, not the folder. The viewer joins it with
                    ' _carpetaPago, so moving the folder setting changes where every stored name
                    ' resolves.
                    Dim sql As String = "UPDATE top_cfd SET cfdi_archivopago ='" + Path.GetFileName(nombre).Replace("'", "''") + "' WHERE cfdi_empresaID = '" + empresa.Replace("'", "''") + "' AND cfdi_serie='" + serie.Replace("'", "''") + "' AND cfdi_folio='" + folio.Replace("'", "''") + "'"
                    conexion.ejecutar_escalar(sql)
                    ' Database failures arrive through mensaje_de_error, not as exceptions, so
                    ' they are checked explicitly after the update.
                    If conexion.mensaje_de_error <> "" Then
                        mensaje = conexion.mensaje_de_error
                    Else
                        mensaje = ""
                    End If
                Catch ex As Exception
                    mensaje = ex.Message
                End Try
            Else
                mensaje = "Este archivo no existe o no se puede tener acceso a él"
                ' A missing source file also clears any existing attachment for that document by
                ' setting the column to NULL.
                conexion.ejecutar_escalar("UPDATE top_cfd SET cfdi_archivopago = NULL WHERE cfdi_empresaID = '" + empresa.Replace("'", "''") + "' AND cfdi_serie='" + serie.Replace("'", "''") + "' AND cfdi_folio='" + folio.Replace("'", "''") + "'")
            End If
        End Using

        Return mensaje
    End Function

    ''' <summary>
    ''' Opens the payment file of the first selected row in FrmVisorPDF when its "pago" cell
    ''' converts to True.
    ''' </summary>
    Private Sub showPatButton_Click(sender As Object, e As EventArgs) Handles showPayButton.Click, bbFacturaVerPago.Click
        If dgvComprobantes.RowCount > 0 Then
            Dim fila As DataGridViewRow = dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index)
            If Not IsDBNull(fila.Cells("pago").FormattedValue) Then
                If CBool(dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index).Cells("pago").FormattedValue) Then
                    ' The folder is loaded from the selected company only while _carpetaPago is
                    ' still Nothing. Once set, by this lookup or by an earlier attach, it is
                    ' reused as is.
                    If _carpetaPago Is Nothing Then
                        Using empresa As New clsEmpresas
                            empresa.obtener_datos(CInt(cbxEmpresa.SelectedValue))
                            _carpetaPago = empresa.carpetapagos
                        End Using
                    End If
                    ' The viewer opens without blocking, on the folder path joined to the stored
                    ' file name with a backslash.
                    Dim visor As New FrmVisorPDF(_carpetaPago + "\" + fila.Cells("archivoPago").FormattedValue.ToString())
                    visor.Show()

                End If
            End If
            fila = Nothing

        End If

    End Sub

#End Region
End Class
End Namespace
