' Handles the company-setup control's steps for signing and sending the manifest, and for moving
' company data in and out of a pipe-delimited string. To sign, btnFirmar_Click checks the form,
' then builds a clsManifiesto in a fixed order: general data, letter text, original string, seal,
' XML file. It then hands the file path to EnviarManifiesto, which uploads it as Base64.
' crearCadenaEmpresa writes form and grid data into the version "1.0" string, and
' cargarCadenaEmpresa reads such a string back. While reading, it marks each field's label through
' cambiarImagenLabel. The two flags manifiestoEnviado and manifiestoConfirmado are shared state,
' so a manifest that was accepted once is not uploaded again.
Imports System.Data
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Drawing.Color
Imports System.Security.Cryptography.X509Certificates

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which selects the general-data tab and
    ''' focuses the bad field. A name of "NUEVA EMPRESA" counts as missing, the same as an empty
    ''' one. Only when every check passes is the manifest built, sealed, written and sent.
    ''' </summary>
    Private Sub btnFirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirmar.Click
        Dim correo As New clsCorreo
        Dim manifiesto As clsManifiesto
        Dim ruta As String

        If txtRazonSocial.Text = "" Or txtRazonSocial.Text = "NUEVA EMPRESA" Or txtNombreComercial.Text = "" Or txtNombreComercial.Text = "NUEVA EMPRESA" Then
            MessageBoxes.Show("Por favor introduzca la razón social y un nombre comercial a su empresa.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.tabDatosGenerales.Select()
            txtRazonSocial.Select()
            txtRazonSocial.Focus()
            'Validamos que haya correo electrónico
        ElseIf txtCorreoElectronico.Text = "" Then
            MessageBoxes.Show("Por favor introduzca un correo electrónico válido para enviar su confirmación de manifiesto.", "Correo electrónico faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.tabDatosGenerales.Select()
            txtCorreoElectronico.Select()
            txtCorreoElectronico.Focus()
        ElseIf Not correo.Validar_correos(txtCorreoElectronico.Text) Then
            MessageBoxes.Show("Por favor introduzca un correo electrónico válido para enviar su confirmación de manifiesto." & correo.MensajeDeError, "Correo electrónico incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.tabDatosGenerales.Select()
            txtCorreoElectronico.Select()
            txtCorreoElectronico.Focus()

        Else
            ' Each manifest step leaves an error text in MensajeDeError, and that text is checked
            ' before the next step runs. The seal must come after the original string, and the XML
            ' must come after the seal.
            manifiesto = New clsManifiesto
            'CONFIGURAMOS XML DE ENVÍO:
            'LOS DATOS GENERALES:
            manifiesto.agrega_datos_generales(Now.ToString("yyyy-MM-ddTHH:mm:ss"), txtRFC.Text, txtRazonSocial.Text, txtNombreComercial.Text, txtCorreoElectronico.Text, _
                                 txtTelefono.Text)
            If manifiesto.MensajeDeError <> "" Then
                MessageBoxes.Show("Error en datos generales: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            'LA CARTA
            manifiesto.agrega_detalle(quitarEtiquetasHTML(If(IO.File.Exists(rutaManifiesto), IO.File.ReadAllText(rutaManifiesto), "")))
            If manifiesto.MensajeDeError <> "" Then
                MessageBoxes.Show("Error en datos generales: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            manifiesto.genera_cadena_original()
            If manifiesto.MensajeDeError <> "" Then
                MessageBoxes.Show("Error al generar la cadena original: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The seal uses the FIEL password and the key and certificate paths typed on the form.
            manifiesto.sella_manifiesto(txtContrasenaFIEL.Text, txtLlaveFIEL.Text, txtCerFIEL.Text)
            If manifiesto.MensajeDeError <> "" Then
                MessageBoxes.Show("Error al generar el sello: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If Not IO.Directory.Exists(Application.StartupPath & "\manifiestos") Then
                IO.Directory.CreateDirectory(Application.StartupPath & "\manifiestos")
            End If
            ' Example: RFC "AAA010101AAA" gives manifiestos\man_AAA010101AAA_yyyy-MM-dd.xml under
            ' the startup folder. Signing twice on the same day for the same RFC targets the same
            ' file.
            ruta = Application.StartupPath & "\manifiestos\" & "man_" & txtRFC.Text & "_" & Now.ToString("yyyy-MM-dd") & ".xml"

            manifiesto.genera_xml_manifiesto(ruta)
            If manifiesto.MensajeDeError = "" Then
                ' Saving is allowed only after the service accepts the manifest. If the upload
                ' fails, saveButton stays as it was and the user can sign again.
                If EnviarManifiesto(ruta) Then
                    manifiestoConfirmado = True
                    saveButton.Enabled = True
                End If
            Else
                MessageBoxes.Show("Error al generar XML de manifiesto: " & manifiesto.MensajeDeError, "Error al generar manifiesto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            manifiesto.Dispose()
            manifiesto = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns the value of manifiestoEnviado. Once it is True, later calls skip the web service
    ''' and return True at once, so each control instance uploads at most one accepted manifest.
    ''' </summary>
    Private Function EnviarManifiesto(ByVal rutaXML As String) As Boolean

        If Not manifiestoEnviado Then
            Dim ws As New BelraBex.Service
            Dim datosAcceso As New BelraBex.AuthSoapHd
            Dim respuesta As New BelraBex.Structmanifiesto
            Dim XMLData As String = ""
            Try
                Dim licencia As New clsLicenciaRV
                datosAcceso.strRfc = strRFC
                ' When My.Settings.TipoDesarrollo is 4 or more, the account credentials are
                ' refreshed by ConsultarCredencialesRFC and then decrypted from the text boxes.
                ' Otherwise the plain values stored in settings are used.
                If My.Settings.TipoDesarrollo >= 4 Then
                    ConsultarCredencialesRFC()
                    datosAcceso.strPassword = licencia.Proc_Desencriptado(txtContrasenaCuenta.Text, "CLAVE_DESENCRIPTADO")
                    datosAcceso.strUserName = licencia.Proc_Desencriptado(txtUsuarioCuenta.Text, "CLAVE_DESENCRIPTADO")
                Else
                    datosAcceso.strUserName = My.Settings.usuarioCFDI
                    datosAcceso.strPassword = My.Settings.contrasenaCFDI
                End If
                licencia.dispose()
                ' The whole XML file is read as text and Base64-encoded as UTF-8, because the
                ' service receives the document as a string.
                Using sr As New StreamReader(rutaXML)
                    XMLData = sr.ReadToEnd
                    XMLData = Base64Encode(XMLData)
                End Using
                ws.AuthSoapHdValue = datosAcceso
                ' The second argument comes from regresarCodigoApp, so the product setting decides
                ' which application code the server sees.
                respuesta = ws.subirmanifiestoapp(XMLData, regresarCodigoApp(), "ID_APLICACION")
                ' Status 0 and status 601 both count as accepted, and 601 is reported as a
                ' manifest the company had already signed. Any other status shows the server's
                ' description and leaves manifiestoEnviado False.
                If Not respuesta.Status = 0 And Not respuesta.Status = 601 Then
                    MessageBoxes.Show("Error al enviar manifiesto, respuesta del servidor: " & respuesta.Descripcion, "Error en el servidor", MessageBoxButtons.OK, MessageBoxIcon.[Error])
                Else
                    manifiestoEnviado = True
                    If respuesta.Status = 601 Then
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Esta empresa ya había firmado previamente el manifiesto.", Global.My.Resources.Resources.Aceptar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Blue, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    Else
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Manifiesto firmado y enviado correctamente.", Global.My.Resources.Resources.Aceptar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Blue, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    End If
                End If
            Catch ex As Exception
                Dim funciones As New clsFunciones
                Dim mensaje As String = "Error al conectarse al sevidor: " & vbCrLf & funciones.insertaLineasSimples(ex.Message, 50)
                funciones.Dispose()
                ' The toast stays up 3000 ms for each piece the message splits into.
                ' insertaLineasSimples wraps the message before the split, so a longer error stays
                ' visible longer.
                DevComponents.DotNetBar.ToastNotification.Show(Me, mensaje, Global.My.Resources.Resources.Cancelar32, 3000 * mensaje.Split(vbCrLf).Count, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            End Try

            ws.Dispose()
            GC.Collect()
        End If
        Return manifiestoEnviado
    End Function

    ''' <summary>
    ''' Example: "&lt;p&gt;Hola __ mundo&lt;/p&gt;" loses its tags to give "Hola __ mundo", then its
    ''' underscores to give "Hola  mundo", then its repeated spaces to give "Hola mundo".
    ''' </summary>
    Public Function quitarEtiquetasHTML(ByVal strHTML As String) As String

        Dim strSalida As String

        ' The lazy match with (.|\n) removes each tag separately, even when the tag spans lines,
        ' instead of removing everything from the first "<" to the last ">".
        Dim expresion As New Regex("<((.|\n)*?)>")
        strSalida = expresion.Replace(strHTML, "")

        strSalida = strSalida.Trim

        ' Trimming happens before underscores are dropped, so text that starts or ends with "_ "
        ' can keep a single leading or trailing space.
        strSalida = strSalida.Replace("_", "")
        'Quitamos múltiples espacios seguidos:
        strSalida = Regex.Replace(strSalida, "\s+", " ")


        Return strSalida

    End Function


    ''' <summary>
    ''' Text is turned into UTF-8 bytes before encoding, so "ñ" becomes the two bytes C3 B1 and
    ''' encodes as "w7E=".
    ''' </summary>
    Public Shared Function Base64Encode(ByVal plainText As String) As String
        Dim plainTextBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(plainText)
        Return System.Convert.ToBase64String(plainTextBytes)
    End Function

    ''' <summary>
    ''' This is the reverse of Base64Encode. Input that is not valid Base64 makes
    ''' Convert.FromBase64String throw.
    ''' </summary>
    Public Shared Function Base64Decode(ByVal base64EncodedData As String) As String
        Dim base64EncodedBytes() As Byte = System.Convert.FromBase64String(base64EncodedData)
        Return System.Text.Encoding.UTF8.GetString(base64EncodedBytes)
    End Function

    Private Sub tabManifiesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabManifiesto.Click
        LabelX62.Focus()
        cargarManifiesto()

    End Sub

    ''' <summary>
    ''' Paints the box light green only when its text names a folder that exists. An empty box or a
    ''' missing folder is painted light salmon.
    ''' </summary>
    Private Sub validarRutaTextBox(ByRef txt As DevComponents.DotNetBar.Controls.TextBoxX)
        If txt.Text <> "" Then
            If IO.Directory.Exists(txt.Text) Then
                txt.BackColor = Color.LightGreen
            Else
                txt.BackColor = Color.LightSalmon
            End If
        Else
            txt.BackColor = Color.LightSalmon
        End If
    End Sub

    Private Sub tabAlmacenamiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabAlmacenamiento.Click
        txtCarpetaXML.Select(0, 0)
        txtCarpetaXML.Focus()

        IndicadorDeColores()
    End Sub

    ''' <summary>
    ''' Maps the product name in settings to the application code sent with the manifest. Example:
    ''' "QuaviVel" with TipoVersion 1 gives 5, and with any other TipoVersion gives 6. Any name not
    ''' listed also gives 6.
    ''' </summary>
    Friend Shared Function regresarCodigoApp() As Integer
        Select Case My.Settings.NombreProducto
            Case "JalriTor Electrónica", "QuaviVel"
                If My.Settings.TipoVersion = 1 Then
                    Return 5
                Else
                    Return 6
                End If
            Case "DORRILIA Escritorio"
                Return 3
            Case "TF Facturas"
                Return 8
            Case "FC Escritorio"
                Return 9
            Case "Ecco Facturas"
                Return 10
            Case Else
                Return 6
        End Select
    End Function
    Private Function crearCadenaEmpresa(ByVal version As String) As String
        '1.0
        '   Datos generales (en el orden de ctrSincEmpresa): 
        '       Telefono|Pagina|CURP|CorreoElectronico|Slogan|RegistroPatronal
        '       seguido de "|&" de cierre de sección
        '   Régimen fiscal
        '       Si no hay régimen fiscal se cierra de la siguiente manera:
        '       "|"
        '       Si hay una o más se cierra de la siguiente manera y por cada régimen se agrega un |
        '       <Clave de régimen>|<Nombre de régimen>
        '       seguido de "|&" de cierre de sección
        '   Series
        '       Si no hay series se cierra de la siguiente manera:
        '       "|"
        '       Si hay una o más se cierra de la siguiente manera y por cada serie se agrega un |
        '       <Nombre de la serie>|<Número incial de la serie>|<Vigencia (0 o 1)>
        '
        '   Logo
        '       Por el momento no se requiere incluir el logo
        Dim cadenaRegreso As String
        ' Only version "1.0" is built. Any other version string returns an empty string.
        Select Case version
            Case "1.0"
                cadenaRegreso = "1.0"
                'Datos generales:
                For Each ctr As Control In ctrSincEmpresa
                    ' The fields follow the order of ctrSincEmpresa, and cargarCadenaEmpresa reads
                    ' them back in that same order, so the two must stay in step. Example:
                    ' controls holding "555" and "" with no regimes and one series A, 1, True give
                    ' "1.0|555||&||&|A|1|True".
                    cadenaRegreso &= "|" & ctr.Text
                Next
                cadenaRegreso &= "|&"
                'Regímenes fiscales:
                Dim hayRegimen As Boolean = False
                For Each fila As DataGridViewRow In dgvRegimen.Rows
                    If Not fila.IsNewRow Then
                        ' Regimes use the cells' raw Value, so a row with an empty cell would
                        ' throw here. Series use FormattedValue instead.
                        cadenaRegreso &= "|" & fila.Cells("idRegimen").Value.ToString & "|" & fila.Cells("REGIMEN").Value.ToString
                        hayRegimen = True
                    End If
                Next
                If Not hayRegimen Then cadenaRegreso &= "|"
                cadenaRegreso &= "|&"
                ' The series section has no closing "|&" marker, so it ends the string.
                For Each fila As DataGridViewRow In dgvSeries.Rows
                    If Not fila.IsNewRow Then
                        cadenaRegreso &= "|" & fila.Cells("ColumnSerie").FormattedValue.ToString & "|" & fila.Cells("ColumnInicio").FormattedValue.ToString & "|" & fila.Cells("ColumnVigente").FormattedValue.ToString
                    End If
                Next

            Case Else
                cadenaRegreso = ""


        End Select
        Return cadenaRegreso
    End Function
    Private Sub cargarCadenaEmpresa(ByVal cadena As String)
        Dim separador() As String = {"|&|"}
        ' Splitting on "|&|" gives the header with its general fields as part 0, the regimes as
        ' part 1 and the series as part 2.
        Dim camposEmpresa As String() = cadena.Split(separador, StringSplitOptions.None)
        Dim encabezadoEmpresa As String() = camposEmpresa(0).Split("|")
        Dim dato As String()
        ' The counter starts at 1 because entry 0 of the header is the version.
        Dim contador As Integer = 1

        Try
            Select Case encabezadoEmpresa(0)
                Case "1.0"
                    Try
                        'Obtenemos los campos generales:
                        For Each ctr As Control In ctrSincEmpresa
                            ' The comparison ignores case. A match marks the label valid (1), an
                            ' empty incoming value marks a warning (3), and any other value
                            ' overwrites the control and marks it updated (2). Each control's Tag
                            ' must hold its LabelX.
                            If encabezadoEmpresa(contador).ToUpper = ctr.Text.ToUpper Then
                                cambiarImagenLabel(CType(ctr.Tag, LabelX), 1)
                            ElseIf encabezadoEmpresa(contador) = "" Then
                                cambiarImagenLabel(CType(ctr.Tag, LabelX), 3)
                            Else
                                ctr.Text = encabezadoEmpresa(contador)
                                cambiarImagenLabel(CType(ctr.Tag, LabelX), 2)
                            End If
                            contador += 1
                        Next
                    Catch

                    End Try
                    'Obtenemos los regímenes
                    Try
                        dato = camposEmpresa(1).Split("|")
                        cambiarImagenLabel(lblRegimen, 1)
                        ' Assigning to i inside the For body still works in VB, so i += 1 plus the
                        ' loop step walks two entries at a time. Example: "1|Personas
                        ' morales…|6|Prestación…" yields the pairs (1, …) and (6, …).
                        For i As Integer = 0 To dato.Length - 1
                            Dim existe As Boolean = False
                            For Each filaRegimen As DataGridViewRow In dgvRegimen.Rows
                                If Not filaRegimen.IsNewRow Then
                                    'Verificamos si existe el régimen
                                    If filaRegimen.Cells("idRegimen").Value.ToString = dato(i) And filaRegimen.Cells("REGIMEN").Value.ToString = dato(i + 1) Then
                                        existe = True
                                    End If
                                End If
                            Next
                            If Not existe Then
                                ' A pair with either half empty sets the warning icon and is not
                                ' added. Any exception ends the loop through the empty Catch,
                                ' which leaves the icon as last set.
                                If dato(i) = "" Or dato(i + 1) = "" Then
                                    cambiarImagenLabel(lblRegimen, 3)
                                Else
                                    dgvRegimen.Rows.Add(dato(i), dato(i + 1))
                                    cambiarImagenLabel(lblRegimen, 2)
                                End If
                            End If
                            i += 1
                        Next
                    Catch

                    End Try
                    'Obtenmos las series:
                    Try
                        dato = camposEmpresa(2).Split("|")
                        cambiarImagenLabel(lblSeries, 1)
                        ' Here the loop variable advances three entries per pass: name, starting
                        ' number and validity. Only the name and starting number are passed to
                        ' AgregarSerie.
                        For i As Integer = 0 To dato.Length - 1
                            Dim existe As Boolean = False
                            For Each filaSeries As DataGridViewRow In dgvSeries.Rows
                                If Not filaSeries.IsNewRow Then
                                    'Buscamos a la series
                                    If filaSeries.Cells("ColumnSerie").Value.ToString = dato(i) Then
                                        existe = True
                                    End If
                                End If
                            Next
                            If Not existe Then
                                If dato(i) = "" Then
                                    cambiarImagenLabel(lblSeries, 3)
                                Else
                                    AgregarSerie(dato(i), dato(i + 1), 1, 1)
                                    cambiarImagenLabel(lblSeries, 2)
                                End If
                            End If
                            i += 2
                        Next
                    Catch

                    End Try
                    'Verificamos el logo, aún no implentado
                Case Else
            End Select
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The icon level for every label follows lblCalle: if lblCalle already shows an icon, all
    ''' icons are cleared (0); otherwise all labels are marked valid (1). Pressing the button again
    ''' therefore switches between the two.
    ''' </summary>
    Private Sub btnSincronizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSincronizar.Click
        Dim nivelImagen As Integer
        If CamposValidos(False) Then
            'Colocamos un IF para ver si se está sincronizando o reseteando
            Dim lista As New List(Of Control)
            lista.Add(lblSucursal)
            lista.Add(lblRFC)
            lista.Add(lblRazonSocial)
            lista.Add(lblNombreComercial)
            lista.Add(lblTelefono)
            lista.Add(lblPagina)
            lista.Add(lblCURP)
            lista.Add(lblCorreoElectronico)
            lista.Add(lblSlogan)
            lista.Add(lblRegistroPatronal)
            lista.Add(lblRegimen)
            lista.Add(lblCalle)
            lista.Add(lblNoExterior)
            lista.Add(lblNoInterior)
            lista.Add(lblCP)
            lista.Add(lblReferencia)
            lista.Add(lblColonia)
            lista.Add(lblMunicipio)
            lista.Add(lblLocalidad)
            lista.Add(lblEstado)
            lista.Add(lblPais)
            lista.Add(lblCertificado)
            lista.Add(lblLlavePrivada)
            lista.Add(lblContrasena)
            lista.Add(chbLogo)
            lista.Add(lblCarpetaPagos)
            lista.Add(lblCarpetaPDF)
            lista.Add(lblCarpetaXML)
            lista.Add(lblPagare)
            lista.Add(lblSeries)

            nivelImagen = 0
            If Not lblCalle.Image Is Nothing Then
                nivelImagen = 0
            Else
                nivelImagen = 1
            End If
            ' Entries of lista that are a LabelX get the icon; any other control is skipped.
            For Each ctr As Control In lista
                ' chbLogo is in the list but is not a LabelX, so it gets no icon.
                If TypeOf ctr Is LabelX Then cambiarImagenLabel(CType(ctr, LabelX), nivelImagen)
            Next
            ' The string built for version "1.0" is shown to the user once the fields pass
            ' CamposValidos.
            MessageBoxes.Show(crearCadenaEmpresa("1.0"))
        End If
    End Sub

    Private Sub btnRecuperarDatosFenix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecuperarDatosFenix.Click
        ' A fixed version-1.0 string is passed straight to cargarCadenaEmpresa, so the form and
        ' icons take their values from it.
        Dim cadenaEmpresa As String = "1.0|EMPRESA NUEVA SA DE CV||AAA|AAA|AAA|AAA|AAA||||Calle Ejemplo|Ciudad Ejemplo||" & _
            "Ciudad Ejemplo|Estado Ejemplo|México|00000|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_Soluciones VS2010\_Proyecto" & _
            " Principal\bin\Debug\aad990814bp7_1210261233s.cer|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_Soluciones VS2010\_" & _
            "Proyecto Principal\bin\Debug\aad990814bp7_1210261233s.key|CONTRASENA_PRUEBA|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_S" & _
            "oluciones VS2010\_Proyecto Principal\bin\Debug\XML|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_Soluciones VS2010" & _
            "\_Proyecto Principal\bin\Debug\PDF|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_Soluciones VS2010\_Proyecto Princi" & _
            "pal\bin\Debug\PAGOS|C:\Users\usuario\Documents\Visual Studio 2010\Projects\EVLAFEN\_Soluciones VS2010\_Proyecto Principal\bin\Debug\L" & _
            "ogo.png|||AAD990814BP7||&|1|Personas morales del régimen general|6|Prestación de servicios|&|Z000|1|True|A|1||B|1|"

        cargarCadenaEmpresa(cadenaEmpresa)
    End Sub

    ''' <summary>
    ''' The states are 0 for no icon and no tooltip, 1 for synchronized, 2 for updated and 3 for not
    ''' recovered. Any other value leaves the label unchanged.
    ''' </summary>
    Private Sub cambiarImagenLabel(ByRef label As LabelX, ByVal estado As Integer)
        Select Case estado
            Case 0
                label.Image = Nothing
                ToolTip1.SetToolTip(label, "")
            Case 1
                label.Image = Global.My.Resources.Resources.Valido
                ToolTip1.SetToolTip(label, "Sincronización exitosa")
            Case 2
                label.Image = Global.My.Resources.Resources.arrow_refresh_small1
                ToolTip1.SetToolTip(label, "Datos actualizados")
            Case 3
                label.Image = Global.My.Resources.Resources.Advertencia
                ToolTip1.SetToolTip(label, "No se pudo recuperar información")
        End Select
    End Sub

    Private Sub dgvSeries_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeries.CellEndEdit
        ' The new-row placeholder and header cells (index -1) are ignored.
        If Not dgvSeries.CurrentRow.IsNewRow And e.RowIndex >= 0 Then
            'Quitamos String para que la verificación no trabaje en seccion  
            If e.ColumnIndex = dgvSeries.Columns("ColumnSerie").Index Then
                dgvSeries.CurrentCell.Value = dgvSeries.CurrentCell.Value.ToString.Replace("/", "").Replace("\", "").Replace("""", "").Replace("?", "").Replace("*", "").Replace(":", "").Replace(">", "").Replace("<", "").Replace("|", "")
            End If
        End If
    End Sub

    Private Sub tabDatosGenerales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabDatosGenerales.Click
        txtRFC.Select(0, 0)
        txtRFC.Focus()
    End Sub

    Private Sub tabDomicilioFiscal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabDomicilioFiscal.Click
        txtCalle.Select(0, 0)
        txtCalle.Focus()

    End Sub


End Class
End Namespace
