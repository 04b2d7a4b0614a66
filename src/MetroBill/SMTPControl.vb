Namespace MetroBill
Public Class SMTPControl

    ''' <summary>
    ''' While True, both SelectedIndexChanged handlers do nothing, so filling the combos does not
    ''' trigger loads.
    ''' </summary>
    Private _estaLlenando As Boolean 'Saber si se encuentra en el proceso de llenar datos
    Private _cuentaCorreo As String 'La cuenta de correo para las pruebas

#Region "Comando tipo TabItem"
    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Compares references. Assigning the same instance again does not rebind the buttons.
            If Not (value Is _Commands) Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ' Override this event to use command events instead of control events.
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' Nothing detaches both buttons from their commands.
        If Not (newValue Is Nothing) Then
            Me.saveButton.Command = newValue.SMTPCommands.Save
            Me.cancelButton.Command = newValue.SMTPCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

#End Region

    Public Sub New()

        MyBase.New()

        ' This call is required by the designer.
        MyClass.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me._estaLlenando = False

    End Sub

    Private Sub SMTPControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim empresa As New clsEmpresas
        Dim objectSMTP As New clsSMTP
        Me._estaLlenando = True

        'Llenar el combo de empresas
        empresa.colocar_empresas(cbxEmpresa)
        objectSMTP.llenar_combo_cuenta_SMTP(cbxCuenta)
        ' The flag is cleared before LlenarDatos, which loads the first selected company once,
        ' directly.
        Me._estaLlenando = False

        If cbxEmpresa.Items.Count > 0 Then
            LlenarDatos()
        Else
            ' With no companies the fields stay empty and the combo is locked.
            cbxEmpresa.Enabled = False
        End If

        empresa.Dispose()
        GC.Collect()
    End Sub

    Private Sub LlenarDatos()
        Dim infoSMTP As New clsSMTP
        'Cargar la información dependiendo la empresa selecionada
        Using cargai As New clsEmpresas
            cargai.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
        End Using

        infoSMTP.obtener_datos_empresa(cbxEmpresa.SelectedValue)

        ' An empty mensajeDeError means the read succeeded.
        If infoSMTP.mensajeDeError = "" Then
            With infoSMTP
                Try
                    txtAsunto.Text = .asunto
                    txtCuerpo.Text = .cuerpo
                    txtHostSMTP.Text = .host
                    ' The port is stored as a number and shown as text. txtPuertoSMTP.Text is what
                    ' goes back on save.
                    txtPuertoSMTP.Text = .puerto.ToString
                    txtCuentaSMTP.Text = .cuenta
                    txtContrasena.Text = .clave
                    chbSeguridadSSL.Checked = .SSL
                Catch ex As Exception
                    MessageBoxes.Show("Ocurrió un error al colocar los datos del servidor SMTP" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        Else
            MessageBoxes.Show("Hubo un error al obtener los datos del servidor SMTP" + vbNewLine + infoSMTP.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        infoSMTP.Dispose()
        GC.Collect()
    End Sub

    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información del servidor SMTP?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            'Obtener la cuenta de correo a usar
            _cuentaCorreo = txtCuentaSMTP.Text

            'Validar los datos necesarios
            Guardar = False
            ' DatosValidos checks _cuentaCorreo rather than the text box, so it must be assigned
            ' before this call.
            If DatosValidos() Then

                'Guardar la información
                Dim mensajeError(0) As String
                Dim infoSMTP As New clsSMTP
                Dim cuerpoCorreo As New clsCorreo
                ' Field order is fixed: test address, subject, body, host, port, account,
                ' password, SSL ("True"/"False"). Each field is passed as its own array element,
                ' so any character typed in a field stays within that field.
                Dim mensajeFrom As String() = New String() { _
                    txtCorreo.Text, _
                    txtAsunto.Text, _
                    txtCuerpo.Text, _
                    txtHostSMTP.Text, _
                    txtPuertoSMTP.Text, _
                    _cuentaCorreo, _
                    txtContrasena.Text, _
                    chbSeguridadSSL.Checked.ToString}
                ' Only the exact text "exito" counts as success. Any other value is shown to the
                ' user as the failure reason.
                Dim resultado As String
                mensajeError(0) = ""

                'Se hara la prueba comprobando las configuraciones nuevas.
                resultado = cuerpoCorreo.EnviarFactura(mensajeFrom, txtCorreo.Text.Split(","c).ToList(), mensajeError, False, False)

                'Si no tuvo problemas en enviar el correo de prueba, entonces se procede a guardar la nueva configuración
                If resultado = "exito" Then
                    ' Settings are stored only after the test message went out with them. The
                    ' account is passed twice, as txtCuentaSMTP.Text and _cuentaCorreo, which hold
                    ' the same value here.
                    infoSMTP.guardar_datos( _
                        cbxEmpresa.SelectedValue.ToString, txtAsunto.Text, txtCuerpo.Text, txtHostSMTP.Text, txtPuertoSMTP.Text, txtCuentaSMTP.Text, txtContrasena.Text, _cuentaCorreo, _
                        chbSeguridadSSL.Checked)

                    If infoSMTP.mensajeDeError <> "" Then
                        MessageBoxes.Show("No se pudo actualizar la información" & vbNewLine & infoSMTP.mensajeDeError, "Error al actualizar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        MessageBoxes.Show("Se han guardado los datos con éxito" & vbNewLine & "Se ha enviado un correo de prueba a " + txtCorreo.Text, "Guardado exitoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' This is the only path that returns True. Declining the confirmation,
                        ' failed validation, a failed test or a failed save all return False.
                        Guardar = True 'Se ha guardado exitosamente
                    End If
                Else
                    MessageBoxes.Show("Revise los parametros, hubo un error en la prueba" & vbNewLine & resultado, "Error en la prueba de envío", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                'Libera recursos
                Erase mensajeError
                resultado = Nothing
                infoSMTP.Dispose()
                cuerpoCorreo.Dispose()
                mensajeFrom = Nothing
                GC.Collect()

            Else
                'No hace nada
            End If
        Else
            'No hace nada
        End If
    End Function

    Private Sub llenar_datosSmtp() Handles cbxCuenta.SelectedIndexChanged
        If Not (_estaLlenando) Then

            If cbxCuenta.SelectedIndex > -1 Then

                Dim op As New clsSMTP
                ' Choosing an account type overwrites host, port and SSL only. Account and
                ' password are kept.
                op.obtener_datos_SMTP(cbxCuenta.SelectedValue)
                If op.mensajeDeError = "" Then
                    With op
                        Try
                            txtHostSMTP.Text = .host
                            txtPuertoSMTP.Text = .puerto.ToString
                            chbSeguridadSSL.Checked = .SSL
                        Catch ex As Exception
                            MessageBoxes.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End With
                End If
                op.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Digits, control keys, separators and "." pass through, so text like "58.7" can still be
    ''' typed. MaxLength caps it at 5 characters, and DatosValidos applies IsNumeric before saving.
    ''' </summary>
    Private Sub txtPuertoSMTP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPuertoSMTP.KeyPress
        ' Acepta solo numeros, teclas de control, separadores y el punto
        If Char.IsDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in screen order. The first failure shows a warning, moves focus to that field and
    ''' stops.
    ''' </summary>
    Private Function DatosValidos() As Boolean

        Using validaciones As New clsCorreo

        ' Validar que la dirección de prueba no esté vacía
        If txtCorreo.Text = "" Then
            MessageBoxes.Show("El correo para prueba no puede estar vacío", "Correo para prueba vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCorreo.Focus()
            Return False
        End If

        ' Validar que la dirección de prueba sea válida
        If Not validaciones.Validar_correos(txtCorreo.Text) Then
            MessageBoxes.Show("El correo para prueba no es válido" & validaciones.MensajeDeError, "Correo inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCorreo.Focus()
            Return False
        End If

        ' Validar que el asunto no esté vacío
        If txtAsunto.Text = "" Then
            MessageBoxes.Show("El asunto no debe estar vacío", "Sin asunto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtAsunto.Focus()
            Return False
        End If

        ' Validar que el host de SMTP no esté vacío
        If txtHostSMTP.Text = "" Then
            MessageBoxes.Show("El host del smtp no puede estar vacío", "Host SMTP vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtHostSMTP.Focus()
            Return False
        End If

        ' Validar que el puerto de SMTP no esté vacío
        If txtPuertoSMTP.Text = "" Then
            MessageBoxes.Show("El puerto no puede estar vacío", "Puerto vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPuertoSMTP.Focus()
            Return False
        End If

        ' Validar que el puerto sea numérico
        If Not IsNumeric(txtPuertoSMTP.Text) Then
            MessageBoxes.Show("El puerto debe ser numérico", "Puerto inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPuertoSMTP.Focus()
            Return False
        End If

        ' Validar que la cuenta de SMTP no esté vacía
        If txtCuentaSMTP.Text = "" Then
            MessageBoxes.Show("La cuenta de SMTP no puede estar vacía", "Cuenta SMTP vacía", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCuentaSMTP.Focus()
            Return False
        End If

        ' Validar que la cuenta si sea una cuenta de correo válido
        If Not validaciones.Validar_correos(_cuentaCorreo) Then
            MessageBoxes.Show("La cuenta de correo no es válida" & validaciones.MensajeDeError, "Cuenta inválida", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCuentaSMTP.Focus()
            Return False
        End If

        ' Validar que la contraseña no esté vacía
        If txtContrasena.Text = "" Then
            MessageBoxes.Show("La contraseña no puede estar vacía", "Contraseña vacía", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtContrasena.Focus()
            Return False
        End If

        Return True
        End Using

    End Function

    ''' <summary>
    ''' Runs on Leave. A valid account replaces whatever test address was typed, so the test goes to
    ''' the sending account unless changed afterwards.
    ''' </summary>
    Private Sub txtCuentaSMTP_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtCuentaSMTP.Leave

        Dim validador As New clsCorreo

        If txtCuentaSMTP.Text <> "" Then
            'Cuando se haya modificado la cuenta de correo, se verificará que esta sea válida y se hará la copia la cuenta de correo
            ' hacía la dirección de prueba.
            If validador.Validar_correos(txtCuentaSMTP.Text) Then
                txtCuentaSMTP.BackColor = Color.LightGreen
                txtCorreo.Text = txtCuentaSMTP.Text
            Else
                txtCuentaSMTP.BackColor = Color.LightSalmon

                DevComponents.DotNetBar.ToastNotification.Show(Me, validador.MensajeDeError & vbNewLine & "Por favor introduzca un correo electrónico correcto.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)

            End If
        Else
            ' An empty box gets the host box's colour back, which clears the green or salmon mark.
            txtCuentaSMTP.BackColor = txtHostSMTP.BackColor
        End If

        validador.Dispose()

    End Sub

    Private Sub txtCorreo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtCorreo.Leave
        Dim validador As New clsCorreo

        If txtCorreo.Text <> "" Then
            'Cuando se haya modificado la dirección de prueba, se verificará que esta sea válida.
            If validador.Validar_correos(txtCorreo.Text) Then
                txtCorreo.BackColor = Color.LightGreen
            Else
                txtCorreo.BackColor = Color.LightSalmon

                DevComponents.DotNetBar.ToastNotification.Show(Me, validador.MensajeDeError & vbNewLine & "Por favor introduzca un correo electrónico correcto para pruebas.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)

            End If
        Else
            ' An empty test address is not flagged here. DatosValidos rejects it on save.
            txtCorreo.BackColor = txtHostSMTP.BackColor
        End If

        validador.Dispose()
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' SelectedIndex -1 and changes made while the combo is being filled are ignored.
        If cbxEmpresa.SelectedIndex > -1 And Not (_estaLlenando) Then
            LlenarDatos()

            Using cargai As New clsEmpresas
                'Cargar la información dependiendo la empresa selecionada
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            cargai.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)

                            ' Needs the control to be hosted in a form, since ParentForm is
                            ' dereferenced.
                            Me.ParentForm.Refresh()
                        End If
                    End If
                Else
                    cargai.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
                    Me.ParentForm.Refresh()
                End If
            End Using
        End If
    End Sub
End Class
End Namespace
