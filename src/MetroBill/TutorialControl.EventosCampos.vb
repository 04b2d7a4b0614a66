Imports System.IO
Imports System.Text.RegularExpressions
Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' The wizard's field, grid, licence and manifest handlers, done as EmpresaNuevaControl and
''' EmpleadoNuevoControl do them for the same fields. The licence buttons only ask the licence
''' server (GeneraLic / clsLicencia); what it sends back is what gets loaded.
''' </summary>
Partial Public Class TutorialControl

#Region "Datos generales"
    Private Sub txtRFC_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRFC.TextChanged
        ' A changed RFC has to be verified again.
        strRFC = ""
        txtRFC.BackColor = Color.White
        ' Verification is allowed from 12 trimmed characters, since a company RFC has 12 and a
        ' person's 13. For example, "ABC123456XYZ" enables the button.
        btnRFCVerificar.Enabled = txtRFC.Text.Trim.Length >= 12
    End Sub

    Private Sub txtRFC_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtRFC.Leave
        ' Only the RFC's structure is checked on leaving the field; an empty field is left
        ' uncoloured.
        If txtRFC.Text <> "" Then
            Using ValidaCliente As New clsCliente
                If ValidaCliente.validar_RFC(txtRFC.Text) Then
                    txtRFC.BackColor = colorValido
                Else
                    txtRFC.BackColor = colorInvalido
                    ToastNotification.Show(Me, "Estructura de RFC incorrecta." & vbNewLine & "Por favor introduzca un RFC correcto.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Looks up the RFC's accounts (TipoDesarrollo 4 or more); a good answer marks it verified.
    ''' </summary>
    Private Sub btnRFCVerificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRFCVerificar.Click
        Using wCuentas As New clsConsultasWeb
            ' Success keeps the verified RFC and the account credentials: Guardar sends strUsuario
            ' and strContrasena, and EnviarManifiesto uses strRFC. Failure clears only strRFC.
            If wCuentas.ConsultarCredenciales(txtRFC.Text) Then
                strRFC = txtRFC.Text
                strUsuario = wCuentas.Usuario
                strContrasena = wCuentas.Contraseña
                txtRFC.BackColor = colorValido
                ToastNotification.Show(Me, "RFC verificado correctamente.", My.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.BottomCenter)
            Else
                strRFC = ""
                txtRFC.BackColor = colorInvalido
                MessageBoxes.Show(wCuentas.MensajeDeError, "Error al verificar RFC", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Using
    End Sub

    Private Sub txtCURP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCURP.TextChanged
        ' The colour is reset on every edit and set again only by the check when the user leaves
        ' the field.
        txtCURP.BackColor = Color.White
    End Sub

    Private Sub txtCURP_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCURP.Leave
        If txtCURP.Text <> "" Then
            Using ValidaCliente As New clsCliente
                If ValidaCliente.validar_CURP(txtCURP.Text) Then
                    txtCURP.BackColor = colorValido
                Else
                    txtCURP.BackColor = colorInvalido
                    ToastNotification.Show(Me, "Estructura de CURP incorrecta." & vbNewLine & "Por favor introduzca una clave CURP correcta.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                End If
            End Using
        End If
    End Sub

    Private Sub txtCorreoElectronico_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCorreoElectronico.Leave
        If txtCorreoElectronico.Text <> "" Then
            Using ValidaCorreo As New clsCorreo
                If ValidaCorreo.Validar_correos(txtCorreoElectronico.Text) Then
                    txtCorreoElectronico.BackColor = colorValido
                Else
                    txtCorreoElectronico.BackColor = colorInvalido
                    ToastNotification.Show(Me, ValidaCorreo.MensajeDeError & vbNewLine & "Por favor introduzca un correo electrónico correcto.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The payroll XML takes the employer registration as text without "|".
    ''' </summary>
    Private Sub txtRegistroPatronal_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtRegistroPatronal.Leave
        ' When the field is emptied, its previous colour stays, because only a non-empty value is
        ' coloured.
        txtRegistroPatronal.Text = txtRegistroPatronal.Text.Replace("|", "").Trim
        If txtRegistroPatronal.Text <> "" Then txtRegistroPatronal.BackColor = colorValido
    End Sub

    ''' <summary>
    ''' The series belong to the branch being set up, so they follow its code.
    ''' </summary>
    Private Sub txtSucursal_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSucursal.TextChanged
        If TypeOf dgvSeries.DataSource Is DataTable Then
            For Each row As DataRow In CType(dgvSeries.DataSource, DataTable).Rows
                ' Rows marked Deleted are skipped, because reading their fields throws. Only rows
                ' that differ are written; changing the code to "5" rewrites the rows still
                ' holding "4".
                If row.RowState <> DataRowState.Deleted AndAlso row("sucursal").ToString <> txtSucursal.Text Then row("sucursal") = txtSucursal.Text
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds the regimes ticked in frmRegimenes that the grid does not hold yet.
    ''' </summary>
    Private Sub btnRegimenAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegimenAgregar.Click
        Using frm As New frmRegimenes
            If frm.ShowDialog() = DialogResult.OK Then
                ' frm._Regimenes supplies reg_ID and reg_descripcion for each ticked regime. Ids
                ' already in the grid are skipped, so picking a regime twice adds it once.
                For Each regimen As DataRow In frm._Regimenes.Rows
                    If Not regimenExiste(regimen("reg_ID").ToString) Then
                        dgvRegimen.Rows.Add()
                        With dgvRegimen.Rows(dgvRegimen.RowCount - 1)
                            .Cells("idRegimen").Value = regimen("reg_ID").ToString
                            .Cells("REGIMEN").Value = regimen("reg_descripcion").ToString
                        End With
                    End If
                Next
            End If
        End Using
    End Sub

    Private Sub dgvRegimen_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvRegimen.CellClick
        ' RowIndex -1 is the header row; only clicks on the eliminarReg column of a real row reach
        ' btnQuitarRegimen_Click.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgvRegimen.Columns("eliminarReg").Index Then
            btnQuitarRegimen_Click(sender, e)
        End If
    End Sub

    Private Sub chbLogo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbLogo.CheckedChanged
        ' Ticking reloads the picture only if the file exists. Unticking disables the field and
        ' clears the picture, and Guardar then saves no logo.
        If chbLogo.Checked Then
            txtLogoArchivo.Enabled = True
            btnLogoArchivo.Enabled = True
            If File.Exists(txtLogoArchivo.Text) Then pbxLogo.ImageLocation = txtLogoArchivo.Text Else pbxLogo.Image = Nothing
        Else
            txtLogoArchivo.Enabled = False
            btnLogoArchivo.Enabled = False
            pbxLogo.Image = Nothing
        End If
    End Sub

    Private Sub txtLogoArchivo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLogoArchivo.TextChanged
        ' The picture follows the path only while the logo box is ticked, but a missing file
        ' clears it either way.
        If File.Exists(txtLogoArchivo.Text) Then
            txtLogoArchivo.BackColor = colorValido
            If chbLogo.Checked Then pbxLogo.ImageLocation = txtLogoArchivo.Text
        Else
            txtLogoArchivo.BackColor = colorInvalido
            pbxLogo.Image = Nothing
        End If
    End Sub
#End Region

#Region "Ubicación fiscal"
    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCP.KeyPress
        ' Only digits and control keys such as Backspace are accepted, so a postal code that
        ' CamposValidos finds five characters long is normally five digits.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtCP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCP.Validating
        ' An empty postal code stays uncoloured here, but CamposValidos still rejects it when
        ' saving.
        If txtCP.Text = "" Then Exit Sub
        txtCP.BackColor = If(txtCP.Text.Length = 5, colorValido, colorInvalido)
    End Sub
#End Region

#Region "Series"
    Private Sub dgvSeries_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSeries.CellClick
        ' Header clicks and clicks outside the eliminar column are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgvSeries.Columns("eliminar").Index Then Exit Sub
        ' The free edition keeps its series (ObtenerSeries turns deleting off).
        If Not dgvSeries.AllowUserToDeleteRows OrElse dgvSeries.Rows(e.RowIndex).IsNewRow Then Exit Sub
        If MessageBoxes.Show("¿Desea eliminar esta serie?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            dgvSeries.Rows.RemoveAt(e.RowIndex)
        End If
    End Sub

    Private Sub dgvSeries_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSeries.CellEndEdit
        If e.RowIndex >= 0 AndAlso Not dgvSeries.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex = dgvSeries.Columns("ColumnSerie").Index Then
            ' Characters a file name can't hold (the series names the XML and PDF files) and "|".
            Dim celda As DataGridViewCell = dgvSeries.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' For example, "A/1:" becomes "A1". Only the series column of a saved row is cleaned.
            celda.Value = celda.Value.ToString.Replace("/", "").Replace("\", "").Replace("""", "").Replace("?", "").Replace("*", "").Replace(":", "").Replace(">", "").Replace("<", "").Replace("|", "")
        End If
    End Sub

    Private Sub dgvSeries_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSeries.CellValidated
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgvSeries.Columns("ColumnSerie").Index Then
            Dim celda As DataGridViewCell = dgvSeries.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' Assigning only when the text changes keeps the grid from setting a value it already
            ' holds. For example, "z001" is stored as "Z001".
            If Not IsDBNull(celda.Value) AndAlso celda.Value IsNot Nothing AndAlso celda.Value.ToString <> celda.Value.ToString.ToUpper Then
                celda.Value = celda.Value.ToString.ToUpper
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid's default dialog for a value it can't convert.
    ''' </summary>
    Private Sub dgvSeries_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgvSeries.DataError
    End Sub
#End Region

#Region "Licencia"
    Private Sub rdbLicDespues_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbLicDespues.CheckedChanged
        ' The notice in Label11 shows only while the user chooses to load the licence later.
        Label11.Visible = rdbLicDespues.Checked
    End Sub

    Private Sub txtLicRFC_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtLicRFC.Validated
        If txtLicRFC.Text = "" Then
            lblRFCCorrecto.Image = Nothing
        Else
            Using ValidaCliente As New clsCliente
                ' Only the icon beside the field changes; a bad RFC does not block
                ' btnLicCrear_Click.
                lblRFCCorrecto.Image = If(ValidaCliente.validar_RFC(txtLicRFC.Text), Global.My.Resources.Resources.Valido, Global.My.Resources.Resources.Advertencia)
            End Using
        End If
    End Sub

    Private Sub txtLicCorreo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtLicCorreo.Validated
        If txtLicCorreo.Text = "" Then
            lblCorreoCorrecto.Image = Nothing
        Else
            Using ValidaCorreo As New clsCorreo
                lblCorreoCorrecto.Image = If(ValidaCorreo.Validar_correos(txtLicCorreo.Text), Global.My.Resources.Resources.Valido, Global.My.Resources.Resources.Advertencia)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Shows the progress wheel before the click blocks on the licence server.
    ''' </summary>
    Private Sub btnLicCrear_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnLicCrear.MouseDown
        ' MouseDown fires before Click. Refresh paints the wheel now, because the click then holds
        ' the UI thread while the server answers.
        CircularProgress1.IsRunning = True
        CircularProgress1.Refresh()
    End Sub

    ''' <summary>
    ''' Sends the registration to the licence server (GeneraLic.GenLicGratuita). Only a licence the
    ''' server sends back is saved as Licencia.lic, as clsLicencia.recuperar_licencia_servicio_web
    ''' does; the licence page's Next then loads it.
    ''' </summary>
    Private Sub btnLicCrear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLicCrear.Click
        ' All five fields are required after trimming. The wheel is stopped before returning so it
        ' doesn't keep spinning.
        If txtLicRazonSocial.Text.Trim = "" Or txtLicRFC.Text.Trim = "" Or txtLicCorreo.Text.Trim = "" Or txtLicNombre.Text.Trim = "" Or txtLicTelefono.Text.Trim = "" Then
            CircularProgress1.IsRunning = False
            MessageBoxes.Show("Llene todos los campos obligatorios (*) para crear su licencia.", "Datos incompletos", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim mensaje As String = ""
        ' The proxy is created outside the Try, so the Dispose below runs after both success and
        ' an exception.
        Dim servLic As New GeneraLic.Service1
        Try
            Dim sResult As GeneraLic.StructLic = servLic.GenLicGratuita("ID_SERVICIO_WEB", txtLicRFC.Text, txtLicRazonSocial.Text, txtLicCorreo.Text, txtLicTelefono.Text, txtLicNombre.Text)
            If sResult.state = GeneraLic.eStateSL.enOK Then
                ' The returned licence overwrites any Licencia.lic in the application folder.
                ' Setting txtLicArchivo also colours it through txtLicArchivo_TextChanged.
                Dim ruta As String = My.Application.Info.DirectoryPath & "\Licencia.lic"
                File.WriteAllText(ruta, sResult.licencia)
                txtLicArchivo.Text = ruta
                txtLicArchivo.BackColor = colorValido
            Else
                mensaje = "Respuesta del servidor: " & sResult.descripcion
            End If
        Catch ex As Exception
            mensaje = "Error interno al consultar servicio web de licencias: " & ex.Message
        End Try
        servLic.Dispose()
        CircularProgress1.IsRunning = False
        ' An empty mensaje is the only sign of success, since every failure path writes text into
        ' it.
        If mensaje = "" Then
            ToastNotification.Show(Me, "Licencia creada con éxito.", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomCenter)
        Else
            MessageBoxes.Show(mensaje, "Error al crear la licencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub txtRFCRecuperarLic_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRFCRecuperarLic.TextChanged
        ' The same 12-character minimum as the RFC verify button applies.
        btnRecuperarLic.Enabled = txtRFCRecuperarLic.Text.Trim.Length >= 12
    End Sub

    ''' <summary>
    ''' Asks the licence server for the licence of the RFC (clsLicencia.recuperar_licencia_servicio_web
    ''' saves what it sends as Licencia.lic).
    ''' </summary>
    Private Sub btnRecuperarLic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecuperarLic.Click
        Using licencia As New clsLicencia
            If licencia.recuperar_licencia_servicio_web(txtRFCRecuperarLic.Text.Trim) Then
                txtLicArchivo.Text = Path.GetDirectoryName(Application.ExecutablePath) & "\Licencia.lic"
                txtLicArchivo.BackColor = colorValido
                ToastNotification.Show(Me, "Licencia recuperada con éxito.", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomCenter)
            Else
                ' The error text comes from clsConfiguracion._MensajeError, not from the
                ' clsLicencia object.
                MessageBoxes.Show(clsConfiguracion._MensajeError, "Error al recuperar la licencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Using
    End Sub

    Private Sub txtLicArchivo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLicArchivo.TextChanged
        ' The colour only shows whether the path exists; the licence itself is read later by
        ' CargarLicencia.
        txtLicArchivo.BackColor = If(File.Exists(txtLicArchivo.Text), colorValido, colorInvalido)
    End Sub
#End Region

#Region "Manifiesto"
    ''' <summary>
    ''' The manifest the user accepts, shown in wbManifiesto (Load). Under Mono a WebBrowser has no
    ''' engine and its DocumentText stays empty, so btnFirmar signs this file's text.
    ''' </summary>
    Private ReadOnly rutaManifiesto As String = My.Application.Info.DirectoryPath & "\legal\Manifiesto.htm"

    Private Sub pxTitulo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pxTitulo.Click
        ' Clicking the title puts the caret at the start of the first FIEL field.
        txtCertificadoFIEL.Select(0, 0)
        txtCertificadoFIEL.Focus()
    End Sub

    ''' <summary>
    ''' The manifest can be signed only with a FIEL whose certificate and key match.
    ''' </summary>
    Private Sub lbxContrasenaFIEL_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbxContrasenaFIEL.TextChanged
        ' Signing depends on this exact text, which validar_contraseña_llaveFIEL writes only after
        ' the key and certificate match; any other text, including "", disables the button.
        btnFirmar.Enabled = lbxContrasenaFIEL.Text = "Certificado y llave correctos"
    End Sub

    ''' <summary>
    ''' Builds the manifest shown in wbManifiesto, seals it with the FIEL and sends it, as
    ''' EmpresaNuevaControl.btnFirmar_Click does. Guardar records it once the service accepted it.
    ''' </summary>
    Private Sub btnFirmar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirmar.Click
        Using correo As New clsCorreo
            ' Before anything is built, a company name, trade name and valid email are required,
            ' and the general data page opens when any is missing.
            If txtRazonSocial.Text = "" Or txtNombreComercial.Text = "" Then
                MessageBoxes.Show("Por favor introduzca la razón social y un nombre comercial a su empresa.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Wizard1.SelectedPage = pageDatosGenerales
                Exit Sub
            ElseIf txtCorreoElectronico.Text = "" OrElse Not correo.Validar_correos(txtCorreoElectronico.Text) Then
                MessageBoxes.Show("Por favor introduzca un correo electrónico válido para enviar su confirmación de manifiesto." & correo.MensajeDeError, "Correo electrónico incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Wizard1.SelectedPage = pageDatosGenerales
                Exit Sub
            End If
        End Using

        Dim manifiesto As New clsManifiesto
        ' One file per RFC per day, named as man_<RFC>_<yyyy-MM-dd>.xml under the manifiestos
        ' folder.
        Dim ruta As String = Application.StartupPath & "\manifiestos\" & "man_" & txtRFC.Text & "_" & Now.ToString("yyyy-MM-dd") & ".xml"
        manifiesto.agrega_datos_generales(Now.ToString("yyyy-MM-ddTHH:mm:ss"), txtRFC.Text, txtRazonSocial.Text, txtNombreComercial.Text, txtCorreoElectronico.Text, txtTelefono.Text)
        If manifiesto.MensajeDeError = "" Then
            ' The HTML tags are stripped (non-greedy, across line breaks), the text is trimmed,
            ' underscores are removed and whitespace runs collapse to one space. For example,
            ' "<p>Acepto  los\n términos</p>" becomes "Acepto los términos". A missing file gives
            ' an empty letter.
            Dim carta As String = Regex.Replace(Regex.Replace(If(File.Exists(rutaManifiesto), File.ReadAllText(rutaManifiesto), ""), "<((.|\n)*?)>", "").Trim.Replace("_", ""), "\s+", " ")
            manifiesto.agrega_detalle(carta)
        End If
        ' Each step runs only while MensajeDeError is empty, so the first failure stops the chain
        ' and is the one reported.
        If manifiesto.MensajeDeError = "" Then manifiesto.genera_cadena_original()
        If manifiesto.MensajeDeError = "" Then manifiesto.sella_manifiesto(txtContrasenaFIEL.Text, txtLlavePrivadaFIEL.Text, txtCertificadoFIEL.Text)
        If manifiesto.MensajeDeError = "" Then
            If Not Directory.Exists(Application.StartupPath & "\manifiestos") Then
                Directory.CreateDirectory(Application.StartupPath & "\manifiestos")
            End If
            manifiesto.genera_xml_manifiesto(ruta)
        End If
        If manifiesto.MensajeDeError <> "" Then
            MessageBoxes.Show("Error al generar el manifiesto: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf EnviarManifiesto(ruta) Then
            manifiestoConfirmado = True
        End If
        manifiesto.Dispose()
    End Sub

    ''' <summary>
    ''' Sends the sealed manifest (Base64) to the manifest service; status 601 means it was already
    ''' signed. Later calls return True without sending again.
    ''' </summary>
    Private Function EnviarManifiesto(ByVal rutaXML As String) As Boolean
        ' Once the service has accepted the manifest, later calls skip the network entirely.
        If manifiestoEnviado Then Return True
        Dim ws As New BelraBex.Service
        Try
            Dim datosAcceso As New BelraBex.AuthSoapHd
            ' The RFC confirmed by btnRFCVerificar_Click is preferred over whatever txtRFC now
            ' holds.
            datosAcceso.strRfc = If(strRFC <> "", strRFC, txtRFC.Text)
            ' From TipoDesarrollo 4 up, the credentials obtained during RFC verification are
            ' decrypted with clsLicenciaRV; otherwise the CFDI account stored in the settings is
            ' used.
            If My.Settings.TipoDesarrollo >= 4 Then
                Dim licencia As New clsLicenciaRV
                datosAcceso.strPassword = licencia.Proc_Desencriptado(strContrasena, "CLAVE_DESENCRIPTADO")
                datosAcceso.strUserName = licencia.Proc_Desencriptado(strUsuario, "CLAVE_DESENCRIPTADO")
                licencia.dispose()
            Else
                datosAcceso.strUserName = My.Settings.usuarioCFDI
                datosAcceso.strPassword = My.Settings.contrasenaCFDI
            End If
            ws.AuthSoapHdValue = datosAcceso
            ' The manifest XML is read back from disk and sent as Base64 text, together with the
            ' application code from EmpresaNuevaControl.regresarCodigoApp.
            Dim respuesta As BelraBex.Structmanifiesto = ws.subirmanifiestoapp(EmpresaNuevaControl.Base64Encode(File.ReadAllText(rutaXML)), EmpresaNuevaControl.regresarCodigoApp(), "ID_APLICACION")
            ' Status 0 and 601 both count as success, so a company that had signed before still
            ' ends marked as sent.
            If respuesta.Status = 0 Or respuesta.Status = 601 Then
                manifiestoEnviado = True
                ToastNotification.Show(Me, If(respuesta.Status = 601, "Esta empresa ya había firmado previamente el manifiesto.", "Manifiesto firmado y enviado correctamente."), My.Resources.Aceptar32, 5000, eToastGlowColor.Blue, eToastPosition.BottomCenter)
            Else
                MessageBoxes.Show("Error al enviar manifiesto, respuesta del servidor: " & respuesta.Descripcion, "Error en el servidor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' A connection error only shows a toast, and manifiestoEnviado stays False.
            ToastNotification.Show(Me, "Error al conectarse al sevidor: " & vbCrLf & ex.Message, My.Resources.Cancelar32, 6000, eToastGlowColor.Red, eToastPosition.BottomCenter)
        End Try
        ws.Dispose()
        ' The flag is returned, so a failed send returns False and a later click on btnFirmar
        ' tries again.
        Return manifiestoEnviado
    End Function

#End Region

End Class
End Namespace
