' Builds and sends e-mail over SMTP with System.Net.Mail and validates addresses. Attachment paths
' are queued with agregar_archivo_adjunto into a per-instance collection that enviar_comprobante
' and enviarCorreoSimple both read, so files must be added before sending and stay queued for
' later sends on the same instance. enviar_comprobante takes server settings from clsSMTP and
' fills an HTML template with invoice data, while EnviarFactura and enviarCorreoSimple take
' settings as arguments. Failures are mostly reported through MensajeDeError or a returned string
' rather than thrown, and validar_correo feeds each accepted address into a recent-address list
' kept in application settings.
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.IO

Public Class clsCorreo : Implements IDisposable

#Region "Variables Estaticas"
    ''' <summary>
    ''' administra si la memoria ya ha sido liberada
    ''' </summary>
    ''' <remarks></remarks>
    Dim _esDisposedValue As Boolean = False        ' Para detectar llamadas redundantes

    ''' <summary>
    ''' almacena las rutas de los archivos adjuntos del correo
    ''' </summary>
    ''' <remarks></remarks>
    Dim _archivosAdjuntos As New Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' almacena el mensaje de error de la clase
    ''' </summary>
    ''' <remarks></remarks>
    Dim _mensajeDeError As String

    ''' <summary>
    ''' almacena la direccion en donde se encuentra el logo del portal
    ''' </summary>
    ''' <remarks></remarks>
    Dim _rutaLogo As String

    ''' <summary>
    ''' almacena el texto de publicidad del correo
    ''' </summary>
    ''' <remarks></remarks>
    Dim _publicad As String
#End Region

#Region "Metodos Estaticos"
    Sub New()
        Me._publicad = "<A href=""http://www.proveedor.example"" class=""auto-style2""><span class=""auto-style3"">La Mejor Solución de Facturación Electrónica de Escritorio.</span></A>"
    End Sub

    Public ReadOnly Property MensajeDeError() As String
        Get
            Return _mensajeDeError
        End Get
    End Property


    ''' <summary>
    ''' libera los recursos utilizados por la clase
    ''' </summary>
    ''' <param name="disposing">muestra el estado de la clase</param>
    ''' <remarks></remarks>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Setting the collection to Nothing means agregar_archivo_adjunto and the send methods
        ' must not be used on a disposed instance.
        If Not Me._esDisposedValue Then
            If disposing Then
                _archivosAdjuntos = Nothing
                _mensajeDeError = ""
            End If

        End If
        Me._esDisposedValue = True
    End Sub

    ''' <summary>
    ''' Keeps at most 100 distinct addresses in the CurrentMails setting, oldest first. Below the
    ''' cap a new trimmed address is appended; at the cap it is appended and index 0 is removed, so
    ''' a store holding 100 entries still holds 100. An address already present is skipped, so
    ''' repeated calls are harmless, and any exception, such as Trim failing on Nothing, is
    ''' swallowed.
    ''' </summary>
    Public Sub agregarACorreosRecientes(ByVal correo As String)
        Try
            correo = correo.Trim
            'Si la colección está vacía, la inicializamos
            If My.Settings.CurrentMails Is Nothing Then
                My.Settings.CurrentMails = New Specialized.StringCollection
            End If

            'Si el número actual de elementos es menor a 100
            'y el elemento no está aún registrado, lo agregamos
            If My.Settings.CurrentMails.Count < 100 Then
                If Not My.Settings.CurrentMails.Contains(correo) Then
                    If Not My.Settings.CurrentMails.Contains(correo) Then
                        My.Settings.CurrentMails.Add(correo.Trim)
                    End If
                End If
            Else
                'si el elemento no está en la colección, lo agregamos y removemos el primero
                If Not My.Settings.CurrentMails.Contains(correo) Then
                    My.Settings.CurrentMails.Add(correo.Trim)
                    My.Settings.CurrentMails.RemoveAt(0)
                End If
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for a well-formed address, or for an empty one when permitir_vacio is set;
    ''' anything else returns False and leaves the reason in MensajeDeError. The pattern is anchored
    ''' and case-insensitive, so the whole trimmed text must be one address. A Nothing argument
    ''' compares equal to "" and counts as empty.
    ''' </summary>
    Public Function validar_correo(ByVal sMail As String, ByVal permitir_vacio As Boolean) As Boolean
        Dim bolRegreso As Boolean = False
        If sMail <> "" Then
            If System.Text.RegularExpressions.Regex.IsMatch(sMail.Trim, "^[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Me.agregarACorreosRecientes(sMail)
                bolRegreso = True
                Me._mensajeDeError = ""
            Else
                Me._mensajeDeError = "Correo incorrecto: " & sMail
            End If
        Else
            If permitir_vacio Then
                bolRegreso = True
                Me._mensajeDeError = ""
            Else
                Me._mensajeDeError = "Correo electrónico vacío"
            End If
        End If

        Return bolRegreso

    End Function

    Public Function Validar_correos(ByVal sMail As String) As Boolean
        Dim todos_correcto As Boolean = False
        Dim nevo_sMail() As String = sMail.Split(CChar(";"))
        If nevo_sMail.Length = 1 Then
            nevo_sMail = sMail.Split(CChar(","))
        End If
        For Each mail As String In nevo_sMail
            If Me.validar_correo(mail.Trim, True) Then
                ' validar_correo has already recorded the address, so this call finds it present
                ' and changes nothing.
                agregarACorreosRecientes(mail.Trim)
                todos_correcto = True
            Else
                todos_correcto = False
                Exit Function
            End If
        Next
        Return todos_correcto
    End Function

    ''' <summary>
    ''' Stores every valid address in the REG_MAILS table and ignores database errors. Unlike
    ''' validar_correo, this pattern has no anchors and no IgnoreCase option, so it passes when some
    ''' part of the text matches the lowercase address form. The first empty entry ends the loop: it
    ''' returns "" when permitir_vacio is set, otherwise an error, and later entries are not
    ''' examined.
    ''' </summary>
    Public Function validar_correos_regresa_error(ByVal sMail As List(Of String), ByVal permitir_vacio As Boolean) As String
        For Each mail As String In sMail
            If mail.Trim() <> "" Then
                If Not Text.RegularExpressions.Regex.IsMatch(mail.Trim, "[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?") Then
                    Return "Correo incorrecto"
                Else
                    Using CNX_DB As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                        Try
                            ' Single quotes are doubled because the address is concatenated into
                            ' the SQL text.
                            CNX_DB.ejecutar_escalar("INSERT INTO REG_MAILS (correo) VALUES('" & mail.Trim.Replace("'", "''") & "')")
                        Catch ex As Exception

                        End Try
                    End Using
                End If
            Else
                If permitir_vacio Then
                    Return ""
                Else
                    Return "Correo electrónico vacío"
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Datos is positional: 0 is the sender, 1 the subject, 2 the plain-text body, 3 the host, 4
    ''' the port, 5 the account, 6 the password, and 7 an SSL flag readable by CBool. The function
    ''' returns "exito" when the server accepts the message and otherwise returns an error message.
    ''' </summary>
    Public Function EnviarFactura(ByVal Datos() As String, ByVal correo_destino As List(Of String), ByVal Adjuntos() As String, ByVal PDF As Boolean, ByVal XML As Boolean) As String
        Dim Mensaje As New MailMessage()
        Mensaje.From = New System.Net.Mail.MailAddress(Datos(0))
        For Each correo As String In correo_destino
            Mensaje.To.Add(correo.Trim)
        Next

        Mensaje.Subject = Datos(1)
        Mensaje.Body = Datos(2)
        Mensaje.IsBodyHtml = False
        Mensaje.Priority = MailPriority.Normal

        Dim clienteSmtp As New SmtpClient()
        With clienteSmtp

            Try
                .Host = Datos(3)
                ' A non-numeric port makes CInt throw here; the message is stored in
                ' MensajeDeError and also returned.
                .Port = CInt(Datos(4))
                .Credentials = New Net.NetworkCredential(Datos(5), Datos(6))
            Catch ex As Exception
                Me._mensajeDeError = "Error en los datos SMTP. " & ex.TargetSite.Name & ". " & ex.Message
                Return Me._mensajeDeError
            End Try
            ' SSL can only be switched on here; a false flag leaves the SmtpClient default in
            ' place.
            If CBool(Datos(7)) Then
                .EnableSsl = CBool(Datos(7))
            End If

            ' Adjuntos holds base paths without extensions. The loop stops at Length - 2, so with
            ' three entries only indices 0 and 1 are read. Each base path adds a .pdf and/or an
            ' .xml file as the flags ask, and a missing file makes the Attachment constructor
            ' throw out of this function.
            If Adjuntos(0) <> "" Then
                For i As Integer = 0 To Adjuntos.Length - 2
                    If PDF Then
                        Dim auxam As String = Adjuntos(i) & ".pdf"
                        Dim adjunto As Attachment
                        adjunto = New Attachment(auxam)
                        Mensaje.Attachments.Add(adjunto)
                        adjunto = Nothing
                    End If
                    If XML Then
                        Dim auram2 As String = (Adjuntos(i) & ".xml")
                        Dim adjunto2 As Attachment
                        adjunto2 = New Attachment(auram2)
                        Mensaje.Attachments.Add(adjunto2)
                        adjunto2 = Nothing
                    End If

                Next i
            End If
            Try

                .Send(Mensaje)
                clienteSmtp = Nothing
                Mensaje.Dispose()
                Return "exito"
            Catch ex As Exception
                Mensaje.Dispose()
                Return ex.Message
            End Try

        End With

    End Function

    ''' <summary>
    ''' Sends a receipt using the SMTP settings stored for codigo_sucursal. dtrDatos must carry the
    ''' Receptor, RFCReceptor, SerieFolio, UUID, Monto and Correo columns, plus Pagina and Logo when
    ''' TipoVersion is above 1. Results are reported only through MensajeDeError, which stays empty
    ''' on success.
    ''' </summary>
    Public Sub enviar_comprobante(ByVal codigo_sucursal As Integer, ByVal correo_destino As List(Of String), ByVal dtrDatos As DataRow)
        Dim _correo As New MailMessage
        Dim _cliente As New SmtpClient
        Dim _datosSMTP As New clsSMTP

        Me._mensajeDeError = ""
        _datosSMTP.obtener_datos_empresa(codigo_sucursal)
        ' A lookup error or an empty sender address stops the method before anything is sent, and
        ' the reason is kept in MensajeDeError.
        If _datosSMTP.mensajeDeError = "" Then
            If _datosSMTP.correoDesde <> "" Then
                _correo.From = New System.Net.Mail.MailAddress(_datosSMTP.correoDesde)
                For Each correo As String In correo_destino
                    _correo.To.Add(correo.Trim)
                Next
                _correo.Subject = _datosSMTP.asunto
                _correo.Priority = MailPriority.Normal

                _cliente.Host = _datosSMTP.host
                _cliente.Port = _datosSMTP.puerto
                _cliente.Credentials = New Net.NetworkCredential(_datosSMTP.cuenta, _datosSMTP.clave)
                _cliente.EnableSsl = _datosSMTP.SSL

                ' The collection is one-based, and files deleted since they were queued are
                ' skipped. Each ContentId is the file name without its extension, so the template
                ' can refer to the file as cid:name, as the logo placeholder does.
                For i As Integer = 1 To _archivosAdjuntos.Count
                    If System.IO.File.Exists(Me._archivosAdjuntos(i).ToString()) Then
                        Dim adjunto As Attachment
                        adjunto = New Attachment(Me._archivosAdjuntos(i).ToString())
                        _correo.Attachments.Add(adjunto)
                        _correo.Attachments.Item(i - 1).ContentId = System.IO.Path.GetFileNameWithoutExtension(Me._archivosAdjuntos(i).ToString())
                    End If
                Next

                'correo enviado en formato HTML
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\legal\correo.html") Then
                    Dim cuerpoMail As String
                    cuerpoMail = leer_archivo(My.Application.Info.DirectoryPath & "\legal\correo.html")

                    cuerpoMail = cuerpoMail.Replace("[EMISOR]", My.Settings.nombreEmisor)
                    cuerpoMail = cuerpoMail.Replace("[RFCEMISOR]", My.Settings.RFCEmisor)
                    cuerpoMail = cuerpoMail.Replace("[RECEPTOR]", dtrDatos("Receptor").ToString)
                    cuerpoMail = cuerpoMail.Replace("[RFCRECEPTOR]", dtrDatos("RFCReceptor").ToString)
                    cuerpoMail = cuerpoMail.Replace("[SERIE]", dtrDatos("SerieFolio").ToString)
                    ' [FOLIO] is filled from the UUID column.
                    cuerpoMail = cuerpoMail.Replace("[FOLIO]", dtrDatos("UUID").ToString)
                    cuerpoMail = cuerpoMail.Replace("[MONTO]", FormatCurrency(dtrDatos("Monto").ToString))
                    cuerpoMail = cuerpoMail.Replace("[CORREO]", dtrDatos("Correo").ToString)

                    ' Versions above 1 use the company's own body text, page and logo. Otherwise
                    ' fixed text, a fixed page and a hosted logo image take their place and the
                    ' advertising snippet is inserted.
                    If My.Settings.TipoVersion > 1 Then
                        cuerpoMail = cuerpoMail.Replace("[CUERPO]", _datosSMTP.cuerpo)
                        cuerpoMail = cuerpoMail.Replace("[PAGINA]", dtrDatos("Pagina").ToString)
                        cuerpoMail = cuerpoMail.Replace("[LOGO]", System.IO.Path.GetFileNameWithoutExtension(dtrDatos("Logo").ToString))
                        cuerpoMail = cuerpoMail.Replace("[PUBLICIDAD]", "")
                    Else
                        cuerpoMail = cuerpoMail.Replace("[CUERPO]", "Haz recibido un CFDI.")
                        cuerpoMail = cuerpoMail.Replace("[PAGINA]", "http://www.proveedor.example/")
                        cuerpoMail = cuerpoMail.Replace("cid:[LOGO]", "http://www.proveedor.example/prod/img/LogoFinal.png")
                        cuerpoMail = cuerpoMail.Replace("[PUBLICIDAD]", _publicad)
                    End If


                    _correo.Body = cuerpoMail
                    _correo.IsBodyHtml = True
                Else
                    _correo.IsBodyHtml = False
                    _correo.Body = _datosSMTP.cuerpo
                End If


                ' Send failures are caught and stored, so the disposal below still runs.
                Try
                    _cliente.Send(_correo)
                Catch ex As Exception
                    Me._mensajeDeError = ex.Message
                End Try
            Else
                Me._mensajeDeError = "No ha configurado el enviador de correos"
            End If

        Else
            Me._mensajeDeError = _datosSMTP.mensajeDeError
        End If

        _correo.Dispose()
        _cliente = Nothing
        _datosSMTP.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Only existing files are queued. A missing file sets MensajeDeError without throwing, and a
    ''' later successful call does not clear that message.
    ''' </summary>
    Public Sub agregar_archivo_adjunto(ByVal nombre_de_archivo As String)
        If System.IO.File.Exists(nombre_de_archivo) Then
            Me._archivosAdjuntos.Add(nombre_de_archivo)
        Else
            Me._mensajeDeError = "El archivo: " & nombre_de_archivo & " no existe"
        End If
    End Sub

    ''' <summary>
    ''' Returns the whole file text, or an empty string when the file is missing.
    ''' </summary>
    Private Function leer_archivo(ByVal strArchivo As String) As String
        Dim temp_string As String
        If System.IO.File.Exists(strArchivo) Then
            Dim temp_lector As New StreamReader(strArchivo)
            temp_string = temp_lector.ReadToEnd()
            temp_lector.Close()
            leer_archivo = temp_string
            temp_string = Nothing
            temp_lector.Dispose()
            GC.Collect()
        Else
            leer_archivo = ""
        End If

    End Function

    ''' <summary>
    ''' Each recipient is checked with validar_correo with empty addresses refused, and the first
    ''' bad one makes the method return quietly with its reason in MensajeDeError. Queued .pdf and
    ''' .xml files are attached. Any other file becomes an inline JPEG resource in an HTML alternate
    ''' view built from cuerpo, unless soloAdjuntarArchs makes every file a plain attachment.
    ''' </summary>
    Public Sub enviarCorreoSimple(ByVal cuerpo As String, ByVal destinatario As List(Of String), ByVal asunto As String, ByVal remitente As String, ByVal cuenta As String, ByVal contraseña As String, ByVal smtp As String, ByVal puerto As Integer, ByVal SSL As Boolean, ByVal esHtml As Boolean, Optional ByVal soloAdjuntarArchs As Boolean = False)
        Dim _cliente As New SmtpClient
        Dim _correo As New MailMessage
        Try
            _correo.From = New System.Net.Mail.MailAddress(remitente)
            _correo.Sender = New System.Net.Mail.MailAddress(remitente)

            For Each correo As String In destinatario
                If Me.validar_correo(correo, False) Then
                    _correo.To.Add(correo.Trim)
                Else
                    Exit Sub
                End If
            Next
            _correo.Subject = asunto
            _correo.Priority = MailPriority.Normal

            For i As Integer = 1 To Me._archivosAdjuntos.Count
                If System.IO.File.Exists(Me._archivosAdjuntos(i).ToString()) Then
                    If (Not soloAdjuntarArchs) And Path.GetExtension(Me._archivosAdjuntos(i).ToString()) <> ".pdf" And Path.GetExtension(Me._archivosAdjuntos(i).ToString()) <> ".xml" Then 'si no es .pdf ni .xml, el archivo es la imagen (la guardamos como Resource)
                        ' Each image creates its own alternate view carrying the full body, so two
                        ' queued images give two HTML views.
                        Dim html_factura As System.Net.Mail.AlternateView = AlternateView.CreateAlternateViewFromString(cuerpo, System.Text.Encoding.UTF8, MediaTypeNames.Text.Html)
                        Dim img As LinkedResource = New LinkedResource(Me._archivosAdjuntos(i).ToString(), MediaTypeNames.Image.Jpeg)
                        ' Spaces become underscores so the id can be written in the body; a file
                        ' named logo empresa.jpg gets the id logo_empresa.
                        img.ContentId = System.IO.Path.GetFileNameWithoutExtension(Me._archivosAdjuntos(i).ToString()).Replace(" ", "_")
                        html_factura.LinkedResources.Add(img)
                        _correo.AlternateViews.Add(html_factura)
                    Else
                        Dim adjunto As Attachment
                        adjunto = New Attachment(Me._archivosAdjuntos(i).ToString())
                        _correo.Attachments.Add(adjunto)
                        adjunto.ContentId = System.IO.Path.GetFileNameWithoutExtension(Me._archivosAdjuntos(i).ToString()).Replace(" ", "_") 'agregamos nombre como id para poder linkear la imagen en la factura
                    End If
                End If
            Next
            _correo.IsBodyHtml = esHtml

            ' When an HTML view exists it already carries cuerpo, so Body is left unset.
            If _correo.AlternateViews.Count < 1 Then
                _correo.Body = cuerpo
            End If
        Catch ex As Exception
            Me._mensajeDeError = "Error en el correo electrónico: " & ex.Message
            Exit Sub
        End Try

        Try
            _cliente.Host = smtp
            _cliente.Credentials = New Net.NetworkCredential(cuenta, contraseña)
            _cliente.EnableSsl = SSL
            _cliente.Port = puerto
        Catch ex As Exception
            Me._mensajeDeError = "Error en los datos SMTP. " & ex.TargetSite.Name & ". " & ex.Message
            Exit Sub
        End Try
        ' Only Web.HttpException is caught here, so other send failures reach the caller; the
        ' Finally block disposes the message in every case.
        Try
            _cliente.Send(_correo)
            _cliente.Dispose()
            _cliente = Nothing
            _correo.Dispose()
        Catch ex As Web.HttpException
            Me._mensajeDeError = ex.Message & "-->"
            If Not ex.InnerException Is Nothing Then
                Me._mensajeDeError = Me._mensajeDeError & "-->" & ex.InnerException.Message
            End If
        Finally
            _correo.Dispose()
        End Try

    End Sub
#End Region
#Region "IDisposable Support"
    ' IDisposable
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
