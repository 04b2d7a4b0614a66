Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class EmpresaNuevaControl

    ''' <summary>
    ''' Picks the FIEL certificate that signs the manifest.
    ''' </summary>
    Private Sub btnCerFIEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerFIEL.Click
        Dim fg As New OpenFileDialog
        fg.Title = "Buscar certificado de FIEL *.cer"
        fg.Filter = "Archivo CER (*.cer)|*.cer"
        fg.CheckFileExists = True
        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCerFIEL.Text = fg.FileName
        End If
        fg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Picks the FIEL private key that signs the manifest.
    ''' </summary>
    Private Sub btnLlaveFIEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLlaveFIEL.Click
        Dim fg As New OpenFileDialog
        fg.Title = "Buscar llave privada de FIEL *.key"
        fg.Filter = "Archivos Llave|*.key"
        fg.CheckFileExists = True
        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLlaveFIEL.Text = fg.FileName
        End If
        fg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Checks the FIEL as txtArchivoCertificado_TextChanged checks the CSD: the key must open with
    ''' the password, then certificate and key must match. The result shows in lbxContrasenaFIEL.
    ''' </summary>
    Private Sub txtFIEL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCerFIEL.TextChanged, txtLlaveFIEL.TextChanged, txtContrasenaFIEL.TextChanged
        txtCerFIEL.BackColor = If(IO.File.Exists(txtCerFIEL.Text.Trim), colorValido, colorInvalido)
        txtLlaveFIEL.BackColor = If(IO.File.Exists(txtLlaveFIEL.Text.Trim), colorValido, colorInvalido)
        If txtContrasenaFIEL.Text <> "" And txtLlaveFIEL.Text <> "" Then
            Using result As New clsEvlaFen
                If result.validar_llave(txtLlaveFIEL.Text, txtContrasenaFIEL.Text) Then
                    lbxContrasenaFIEL.ForeColor = Color.Green
                    lbxContrasenaFIEL.Text = "Contraseña correcta"
                    If txtCerFIEL.Text <> "" Then
                        If result.validar_certificado_y_llave(txtCerFIEL.Text, txtLlaveFIEL.Text, txtContrasenaFIEL.Text) Then
                            lbxContrasenaFIEL.Text = "Certificado y llave correctos"
                        Else
                            lbxContrasenaFIEL.ForeColor = Color.Red
                            lbxContrasenaFIEL.Text = "Asociación incorrecta de certificados"
                        End If
                    End If
                Else
                    lbxContrasenaFIEL.ForeColor = Color.Red
                    lbxContrasenaFIEL.Text = "Contraseña incorrecta"
                End If
            End Using
        Else
            lbxContrasenaFIEL.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The manifest can be signed only with a FIEL whose certificate and key match.
    ''' </summary>
    Private Sub lbxContrasenaFIEL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxContrasenaFIEL.TextChanged
        btnFirmar.Enabled = lbxContrasenaFIEL.Text = "Certificado y llave correctos"
    End Sub

    Private Sub pxTitulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pxTitulo.Click
        txtCerFIEL.Select(0, 0)
        txtCerFIEL.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the RFC's accounts (TipoDesarrollo 4 or more). A good answer marks the RFC as
    ''' verified (strRFC), which CamposValidos requires.
    ''' </summary>
    Private Sub btnVerificarRFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerificarRFC.Click
        Dim ms As String = ConsultarCredencialesRFC()
        If ms = "" Then
            strRFC = txtRFC.Text
            txtRFC.BackColor = colorValido
            ToastNotification.Show(Me, "RFC verificado correctamente.", Global.My.Resources.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.BottomCenter)
        Else
            strRFC = ""
            txtRFC.BackColor = colorInvalido
            MessageBoxes.Show(ms, "Error al verificar RFC", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' The pagaré field labels are anchored to the bottom, so a resize moves them; their Tag keeps
    ''' the home place that LabelX49_MouseUp puts them back to.
    ''' </summary>
    Private Sub rbpPestanas_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbpAlmacenamiento.Resize, rbpManifiesto.Resize, rbpPagare.Resize, rbpSerie.Resize, rbpSucursales.Resize
        If Dragging Then Exit Sub
        For Each c As Control In New Control() {LabelX47, LabelX48, LabelX49, LabelX50, LabelX51, LabelX52, LabelX53}
            c.Tag = c.Location.X & ", " & c.Location.Y
        Next
    End Sub

    Private Sub txtCorreo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorreoElectronico.Leave, txtCorreoSuc.Leave
        Dim txt As Control = DirectCast(sender, Control)
        If txt.Text <> "" Then
            Dim ValidaCorreo As New clsCorreo
            If ValidaCorreo.Validar_correos(txt.Text) Then
                txt.BackColor = colorValido
            Else
                txt.BackColor = colorInvalido
                ToastNotification.Show(Me, ValidaCorreo.MensajeDeError & vbNewLine & "Por favor introduzca un correo electrónico correcto.", Global.My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End If
            ValidaCorreo.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' The payroll XML takes the employer registration as text without "|".
    ''' </summary>
    Private Sub txtRegistroPatronal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistroPatronal.Leave
        txtRegistroPatronal.Text = txtRegistroPatronal.Text.Replace("|", "").Trim
        If txtRegistroPatronal.Text <> "" Then txtRegistroPatronal.BackColor = colorValido
    End Sub

End Class
End Namespace
