Imports System.IO

''' <summary>
''' Dialog that emails a confirmation key when it loads, then closes with OK only after the user
''' types that key back; if the email cannot be sent, it closes itself with Cancel.
''' </summary>
Public Class frmManifiestoConfirmacion
    ''' <summary>
    ''' Recipient address, used as the only entry in the send list.
    ''' </summary>
    Public _correo As String
    ''' <summary>
    ''' Upper-cased text from the user's last attempt, which the caller can read after the dialog
    ''' closes; it is set to an empty string when the load-time send fails.
    ''' </summary>
    Public clave As String
    ''' <summary>
    ''' Expected key; it is compared with the upper-cased input and inserted into the email body.
    ''' </summary>
    Public _sha1 As String
    Sub New(ByVal correo As String, ByVal RFCSha1 As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Replaces the [CORREO] placeholder in the label's designer text, so the legend shows the
        ' address the key was sent to.
        lblLeyenda.Text = lblLeyenda.Text.Replace("[CORREO]", correo)
        _correo = correo
        _sha1 = RFCSha1
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Stored before the comparison, so a wrong attempt is also kept in clave.
        clave = txtClave.Text.ToUpper
        ' Only the typed side is upper-cased: if _sha1 is "AB12", typing "ab12" matches.
        If txtClave.Text.ToUpper = _sha1 Then
            ' Setting DialogResult on a modal form closes it; on a mismatch the form stays open
            ' for another attempt.
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBoxes.Show("La clave introducida no es la correcta." & Microsoft.VisualBasic.vbCrLf & _
                              "Por favor verifique que haya sido introducida de forma correcta.", "Clave incorrecta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        ' A cancelled dialog keeps whatever clave held from the last attempt.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmManifiestoConfirmacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The key is sent before the form is shown; on failure the form closes with Cancel and an
        ' empty clave, so the caller never gets OK unless a key was sent.
        If Not EnviarCorreoConfirmacion() Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            clave = ""
            Close()
        End If

    End Sub
    ''' <summary>
    ''' Builds an HTML body from a template file and sends it; returns True only when the send
    ''' reports no error message, and shows a toast instead of throwing on any failure.
    ''' </summary>
    Private Function EnviarCorreoConfirmacion() As Boolean
        Dim ListaCorreos As New List(Of String)
        Dim CuerpoCorreo As String
        ' Starts False and is set True only on the success branch, so every error path returns
        ' False.
        Dim deboCerrar As Boolean
        Dim Correo As New clsCorreo
        CuerpoCorreo = ""
        Try
            ' The template path is relative to the current working directory; a missing file
            ' throws and leads to the plain-text fallback.
            Using archivo As New StreamReader("Correo.html", New Text.UTF8Encoding)
                CuerpoCorreo = archivo.ReadToEnd
            End Using
            'Reemplazamos el asunto
            CuerpoCorreo = CuerpoCorreo.Replace("Recibiste un CFDI", "Correo de confirmación")
            CuerpoCorreo = CuerpoCorreo.Replace("COMPROBANTE FISCAL DIGITAL EMITIDO POR INTERNET - REAL VIRTUAL -&nbsp; PAC 11751", "")
            CuerpoCorreo = CuerpoCorreo.Replace("Servicio de notificación de comprobantes.", "Este es un correo de confirmación " & _
                                                "de envío de manifiesto.")
            Dim texto1, texto As String
            Dim p1, p2 As Integer
            texto1 = "Servicio de notificación"
            texto = "11751.</DIV></TD></TR></TBODY></TABLE></TD></TR>"
            ' p1 and p2 bracket the template's header block, from the notification text through
            ' the end of the closing marker. If p1 is -1 or p2 is smaller than p1, Substring
            ' throws and the fallback body is used.
            p1 = CuerpoCorreo.IndexOf(texto1)
            p2 = CuerpoCorreo.IndexOf(texto) + texto.Length
            texto = "Este es un correo de confirmación de envío de manifiesto.<BR></DIV></TD>" & _
                    "</TR></TBODY></TABLE><!-- // End  Lower Header Content \\ --></TD></TR></TBODY></TABLE>" & _
                    "<!-- // End Template Header \\ --></TD></TR><TR><TD id=templateBodyWrapper style=" & _
                    """PADDING-BOTTOM: 40px"" vAlign=top align=center><!-- // Begin Template Body \\ -->" & _
                    "<TABLE cellSpacing=0 cellPadding=0 width=600 border=0><TR>" & _
                    "<TD width=400 colSpan=2><TABLE cellSpacing=0 cellPadding=0 width=""100%"" border=0><TBODY>" & _
                    "<TR><TD class=bodyContent style=""PADDING-TOP: 20px"" vAlign=top>" & _
                    "<DIV mc:edit=""std_content00""><H2 class=h2>Esta es su clave de confirmación:</H2></DIV></TD></TR>" & _
                    "<TR><TD class=bodyContent style=""PADDING-TOP: 20px"" vAlign=CENTER>" & _
                    "<DIV mc:edit=""std_content00""><center>" & _
                    "<H1 class=h1>[CLAVE]</H1></center></DIV></TD></TR></TBODY></TABLE></TD><TD id=templateSidebar " & _
                    "style=""PADDING-TOP: 20px; PADDING-LEFT: 20px"" vAlign=top width=200>" & _
                    "<TABLE cellSpacing=0 cellPadding=0 width=180 border=0><TBODY>" & _
                    "<TR mc:repeatable><TD class=sidebarContent style = ""PADDING-BOTTOM: 20px; PADDING-LEFT: 20px""" & _
                    "vAlign=top> <a href=""http://www.sat.gob.mx/sitio_internet/asistencia_contribuyente/principiantes/comprobantes_fiscales/66_25286.html"">" & _
                    " <img src=""https://secure.proveedor.example/imagenes/logosat.jpg"" style=""max-width:160px;""" & _
                    " mc:label=""image"" mc:edit=""tiwc200_image00""></a>&nbsp;" & _
                    "<DIV mc:edit=""content_left"">Somos el proveedor de certificaci&oacute;n autorizado por el SAT n&uacute;mero 11751.</DIV></TD></TR>" & _
                    "</TBODY></TABLE></TD></TR>"
            ' String.Replace swaps every occurrence of the sliced text, not only the occurrence
            ' that starts at p1.
            CuerpoCorreo = CuerpoCorreo.Replace(CuerpoCorreo.Substring(p1, p2 - p1), texto)
            ' This step must come after the block swap, because the [CLAVE] placeholder only
            ' exists in the inserted markup.
            CuerpoCorreo = CuerpoCorreo.Replace("[CLAVE]", _sha1)

            'Mensaje de cierres
            CuerpoCorreo = CuerpoCorreo.Replace("[NOMBRE PRODUCTO]", _
                                            "Correo enviado desde " & _
                                             My.Settings.NombreProducto & ".")
            CuerpoCorreo = CuerpoCorreo.Replace("[PUBLICIDAD]", "")
        Catch ex As Exception
            ' Any failure while building the HTML still leaves a one-line body that carries the
            ' key, so the send is still attempted.
            CuerpoCorreo = "Esta es su clave de confirmación de manifiesto enviado: " & _sha1
        End Try
        Try
            ListaCorreos.Add(_correo)

            ' Send failures are reported through MensajeDeError, which is checked below;
            ' exceptions thrown here go to the outer Catch.
            Correo.enviarCorreoSimple(CuerpoCorreo, ListaCorreos, _
                                      "Envío de clave de confirmación", _
                                      "notificaciones@facturacion.example", _
                                      "remitente@correo.example", _
                                      "[CONTRASEÑA_SMTP]", _
                                      "smtp.live.com", _
                                      587, _
                                      True, True, False)
            'Si hubo error en el envío de corrreo se envía una notificación de error
            If Not Correo.MensajeDeError = "" Then
                Dim Funciones As New clsFunciones
                Dim MensajeError As String
                MensajeError = "Error al enviar el correo de confirmación: " & vbCrLf & Funciones.insertaLineasSimples(Correo.MensajeDeError, 50)
                ' The toast duration grows with the line count: a message with two vbCr breaks
                ' splits into 3 parts and stays up for 9000 ms.
                DevComponents.DotNetBar.ToastNotification.Show(Me, _
                               MensajeError, _
                               My.Resources.Cancelar32, _
                               3000 * ((MensajeError).Split(vbCr).Count), DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
            Else
                deboCerrar = True
            End If
        Catch ex As Exception
            Dim Funciones As New clsFunciones
            Dim mensajeError As String
            ' Exceptions from the send land here; deboCerrar stays False, so the load handler
            ' cancels the dialog.
            mensajeError = "Error al conectarse al sevidor: " & vbCrLf & Funciones.insertaLineasSimples(ex.Message, 50)
            Funciones.Dispose()
            DevComponents.DotNetBar.ToastNotification.Show(Me, _
                           mensajeError, _
                           My.Resources.Cancelar32, _
                           3000 * ((mensajeError).Split(vbCr).Count), DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
        End Try
        ' The load handler tests this value, and False makes it close the form with Cancel.
        Return deboCerrar
    End Function


End Class
