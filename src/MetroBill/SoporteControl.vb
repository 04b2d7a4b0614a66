' A support-ticket editor control whose save and cancel buttons take their commands from the
' shared command set assigned through Commands. On send, Enviar checks the fields with
' DatosValidos, fills a plain-text template from the user settings and the form's text boxes, and
' mails it to a fixed list of recipients. If that send fails, the user may resend through their
' own company SMTP account. The attachment picker and the label click handler share one piece of
' state: the label's Text shows the file name and its Tag holds the full path that Enviar
' attaches.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.IO
Imports RVCFDI
Imports RVCFDI.clsEmpresas

Namespace MetroBill
Public Class SoporteControl
    Private _estaLlenando As Boolean
    Private _cuentaCorreo As String

    ''' <summary>
    ''' Backing field for Commands; the setter changes it only when a different instance is
    ''' assigned.
    ''' </summary>
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return (_Commands)
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Compared by reference, so assigning the same instance again does not rewire the
            ' buttons.
            If value Is _Commands Then Exit Property
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property
    ''' <summary>
    ''' Connects the save and cancel buttons to the support-ticket commands of the new set, or
    ''' clears both when the set is Nothing; oldValue is not used here.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then

            ' wire up command object
            saveButton.Command = newValue.SupportTicketCommands.Save
            cancelButton.Command = newValue.SupportTicketCommands.Cancel
        Else
            ' unwire
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub
    Public Sub New()
        MyBase.New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _estaLlenando = False
    End Sub
    Private Sub SoporteControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim empresa As New clsEmpresas()
        Dim smtpObj As New clsSMTP

        _estaLlenando = True
        _estaLlenando = False
        empresa.Dispose()
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Reads the SMTP data only to report a load error; a non-empty mensajeDeError skips the Try
    ''' block and shows that text instead.
    ''' </summary>
    Private Sub LlenarDatos()
        Dim smtp As New clsSMTP

        If smtp.mensajeDeError = "" Then
            Try
                With smtp
                End With
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error al colocar los datos del servidor SMTP" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBoxes.Show("Hubo un error al obtener los datos del servidor SMTP" & vbCrLf & smtp.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        smtp.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, validates the fields, builds and sends the ticket, and returns True
    ''' only after a success message has been shown. Declining the confirmation, failing validation,
    ''' declining the fallback or a failed fallback send all return False.
    ''' </summary>
    Public Function Enviar() As Boolean
        If MessageBoxes.Show("¿Desea enviar este ticket de soporte ahora?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            'Si se pulso en entendido
            Enviar = False
            If DatosValidos() Then
                ' Each bracketed token is a placeholder that the Replace chains below swap for
                ' real values, so a token missed by every Replace would reach the recipient as
                ' literal text.
                Dim cuerpoHTML = "Sistema: [PRODUCTO]" & vbCrLf & _
                "RFC: [RFC]" & vbCrLf & _
                "Razón Social: [RAZON]" & vbCrLf & _
                "Tipo Usuario: [TIPOUSUARIO]" & vbCrLf & _
                "Complementos: [ADDONS]" & vbCrLf & _
                "Solicitante: [NOMBRE]" & vbCrLf & _
                "E-mail solicitante: [CORREO]" & vbCrLf & _
                "Teléfono solicitante: [TELEFONO]" & vbCrLf & vbCrLf & _
                "Descripción de la solicitud: " & vbCrLf & _
                "[CUERPO]"

                ' Removing " Escritorio" and then appending it keeps the suffix from doubling:
                ' "Factura Escritorio" and "Factura" both become "Factura Escritorio".
                cuerpoHTML = cuerpoHTML.Replace("[PRODUCTO]", My.Settings.NombreProducto.Replace(" Escritorio", "") & " Escritorio").Replace("[RFC]", My.Settings.RFCEmisor).Replace("[RAZON]", My.Settings.nombreEmisor)

                Dim tipoUsuario As String = ""
                ' Only versions 1 to 3 get a label; any other TipoVersion leaves the type line
                ' blank.
                Select Case My.Settings.TipoVersion
                    Case 1
                        tipoUsuario = "Gratuito"
                    Case 2
                        tipoUsuario = "Estandar"
                    Case 3
                        tipoUsuario = "Empresarial"
                End Select
                If Not String.IsNullOrEmpty(My.Settings.Addons) Then
                    Dim separadores As New StringSplitOptions
                    Dim separadorAddons() As String = {"|"}
                    ' Empty segments are dropped, so "A||B|" gives the two items A and B.
                    Dim listaDeAddons() As String = My.Settings.Addons.Split(separadorAddons, StringSplitOptions.RemoveEmptyEntries)
                    Dim listaAddonsString As String = ""
                    For Each addon As String In listaDeAddons
                        listaAddonsString &= addon & ", "
                    Next
                    ' Trims the trailing ", ", so A and B become "A, B"; the guard covers a list
                    ' that had only separators.
                    If listaAddonsString.Length > 0 Then
                        listaAddonsString = listaAddonsString.Remove(listaAddonsString.Length - 2, 2)
                    End If
                    cuerpoHTML = cuerpoHTML.Replace("[ADDONS]", listaAddonsString)
                End If
                ' The [ADDONS] replacement with an empty string only has an effect when no add-ons
                ' were set, because otherwise the token was already replaced above.
                cuerpoHTML = cuerpoHTML.Replace("[TIPOUSUARIO]", tipoUsuario) _
                .Replace("[NOMBRE]", txtNombre.Text) _
                .Replace("[CORREO]", txtCorreo.Text) _
                .Replace("[TELEFONO]", txtTelefono.Text) _
                .Replace("[ADDONS]", "") _
                .Replace("[CUERPO]", txtCuerpo.Text)


                ' Both the first send and the fallback send use this subject and this recipient
                ' list, and the user's address from txtCorreo is passed as a separate argument in
                ' each call.
                Dim titulo = My.Settings.NombreProducto & " - Solicitud de Soporte"
                Dim listaDeCorreosDestino As New List(Of String)
                listaDeCorreosDestino.Add("soporte@helpdesk.example")
                listaDeCorreosDestino.Add("contacto@mail.example")
                Dim correoOrigen = "tickets@sender.example"
                Dim claveCorreoOrigen = "YOUR_SMTP_PASSWORD"
                Dim hostOrigen = My.Settings.ServidorSMTPSoporte
                Dim puertoOrigen = My.Settings.PuertoSMTPSoporte

                'pasos para enviar correo ocn mandrill
                Dim correoRV As New clsCorreo
                ' A non-empty label text means a file was picked, and its full path is read from
                ' Tag, which the picker and the label click handler keep in step with Text.
                If lblArchivo.Text <> "" Then
                    'Si el usuario adjuntó un archivo lo sumamos a la lista de archivos adjuntos.
                    correoRV.agregar_archivo_adjunto(lblArchivo.Tag.ToString)
                End If
                ' The error log is attached only when the user opts in and the file exists, so a
                ' missing log never blocks the send.
                If chbEnviarErrores.Checked Then
                    If File.Exists(Application.StartupPath & "\errores\logErrores.txt") Then
                        correoRV.agregar_archivo_adjunto(Application.StartupPath & "\errores\logErrores.txt")
                    End If
                End If
                'aquí se debe enviar el correo y si falla entonces mandar un mensaje mostrando el error y prguntar si desea mandarlo con su correo SMTP personlizado.
                correoRV.enviarCorreoSimple(cuerpoHTML, listaDeCorreosDestino, titulo, txtCorreo.Text, correoOrigen, claveCorreoOrigen, hostOrigen, puertoOrigen, False, False, True)
                ' An empty MensajeDeError is the only success signal that enviarCorreoSimple gives
                ' here.
                If correoRV.MensajeDeError <> "" Then
                    If MessageBoxes.Show("Ocurrió un error al enviar el ticket con las cuentas de soporte: " & vbCrLf & correoRV.MensajeDeError & vbCrLf & "¿Desea reenviar el ticket con sus propias cuentas de correo?", "Error al enviar ticket por correo.", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        'ENVIAR CON LAS CUENTAAS DE SMTP PERSONALIZADO
                        'obtener las credenciales smtp
                        Using credenciales As New clsSMTP()
                            ' Loads the SMTP account of the current company (EmpresaID) for the
                            ' resend; on a load error the method stops with False and makes no
                            ' second attempt.
                            credenciales.obtener_datos_empresa(My.Settings.EmpresaID)
                            If credenciales.mensajeDeError <> "" Then
                                MessageBoxes.Show("Error al obtener sus datos SMTP.", "Error en cuentas SMTP.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If

                            ' Same body, recipients and attachments as the first try, but with the
                            ' user's own account, host, port and SSL flag, and with the last two
                            ' flags in the opposite order from the first call.
                            correoRV.enviarCorreoSimple(cuerpoHTML, listaDeCorreosDestino, titulo, txtCorreo.Text, credenciales.cuenta, credenciales.clave, credenciales.host, credenciales.puerto, credenciales.SSL, False, False)
                            If correoRV.MensajeDeError <> "" Then
                                MessageBoxes.Show("Ocurrió un error al enviar el ticket con sus cuentas. " & vbCrLf & correoRV.MensajeDeError, "Error al enviar ticket por correo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If
                            MessageBoxes.Show("Su ticket de soporte fue enviado correctamente." & vbCrLf & "Le responderemos a su cuenta de correo electrónico.", "Ticket enviado correctamente", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return True
                        End Using
                    Else
                        Return (False)
                    End If
                Else
                    MessageBoxes.Show("Su ticket de soporte fue enviado correctamente." & vbCrLf & "Le responderemos a su cuenta de correo electrónico.", "Ticket enviado correctamente", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                End If
            Else

            End If
        Else

        End If
    End Function
    ''' <summary>
    ''' Checks the fields in this order: name, email present, email format, description. It stops at
    ''' the first failure and puts focus on that field. The phone field is not checked.
    ''' </summary>
    Private Function DatosValidos() As Boolean
        'Se valida que los datos estén correctos, de lo contrario regresa un false
        'Como primer validación se busca que no haya quedado ningún dato vacío
        If txtNombre.Text = "" Then
            MessageBoxes.Show("El nombre no puede estar vacío", "Sin nombre", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNombre.Focus()
            Return False
        Else
            Dim cuentaCorreo As New clsCorreo
            If txtCorreo.Text = "" Then
                MessageBoxes.Show("El correo de contacto no puede estar vacío", "Correo de contacto vacío", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCorreo.Focus()
                Return False
            ElseIf Not cuentaCorreo.Validar_correos(txtCorreo.Text) Then
                ' The validator's own message is appended to explain why the address was rejected.
                MessageBoxes.Show("El correo de contacto no es válido" & cuentaCorreo.MensajeDeError, "Correo inválido", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCorreo.Focus()
                Return False
            ElseIf txtCuerpo.Text = "" Then
                MessageBoxes.Show("La descripción del ticket no puede estar vacía", "Sin descripción", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCuerpo.Focus()
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs on Leave and only gives visual feedback: green for a valid address, salmon plus a
    ''' five-second toast for an invalid one. It blocks nothing, since Enviar validates again.
    ''' </summary>
    Private Sub txtCorreo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorreo.Leave
        Dim correo As New clsCorreo()
        If txtCorreo.Text <> "" Then
            If correo.Validar_correos(txtCorreo.Text) Then
                txtCorreo.BackColor = Color.LightGreen
            Else
                txtCorreo.BackColor = Color.LightSalmon
                ToastNotification.Show(Me, correo.MensajeDeError & vbCrLf & "Por favor introduzca un correo electrónico correcto.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            End If
        Else
            ' An empty field takes the name box's background colour, which clears any earlier
            ' green or salmon.
            txtCorreo.BackColor = txtNombre.BackColor
        End If
        correo.Dispose()

    End Sub


    Private Sub btnBuscarArchivo_Click(sender As Object, e As EventArgs) Handles btnBuscarArchivo.Click
        Using dialogoAbrir As New OpenFileDialog ' Mostramos el dialogo para buscar archivos.
            dialogoAbrir.RestoreDirectory = True
            dialogoAbrir.Title = "Seleccione un archivo para adjunto a su ticket."
            If dialogoAbrir.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim archivo As New IO.FileInfo(dialogoAbrir.FileName)
                ' 5 × 1024 × 1024 = 5,242,880 bytes, and the comparison is strict, so a file of
                ' exactly that size is rejected.
                Dim tamanoMaximo As Long = 5 * 1024 * 1024  'Si es más de 5 MB, aviso y detener envío
                If archivo.Length < tamanoMaximo Then
                    ' The image becomes a cancel icon at the label's edge, which lblArchivo_Click
                    ' treats as the remove button.
                    lblArchivo.Image = My.Resources.Cancelar
                    lblArchivo.Tag = dialogoAbrir.FileName
                    lblArchivo.Text = IO.Path.GetFileName(dialogoAbrir.FileName)
                Else
                    ToastNotification.Show(Me, "Solo puede adjuntar archivos de máximo 5 Mb." & vbCrLf & "Por favor busque otro archivo más chico.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only clicks within the last 18 pixels of the label, where the cancel icon sits, clear the
    ''' attachment; on a 200-pixel label that is X from 182 up.
    ''' </summary>
    Private Sub lblArchivo_Click(sender As Object, e As MouseEventArgs) Handles lblArchivo.Click
        If e.X >= lblArchivo.Width - 18 Then
            ' With no file attached there is nothing to clear, so the click is ignored.
            If lblArchivo.Tag IsNot Nothing Then
                'Elimina el archivo que estaba antes
                lblArchivo.Text = ""
                lblArchivo.Tag = Nothing
                lblArchivo.Image = Nothing
            End If
        End If
    End Sub
End Class
End Namespace
