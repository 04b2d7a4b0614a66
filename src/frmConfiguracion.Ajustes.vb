' Partial form code that loads tax, calculation and printing settings from clsConfiguracion into
' the controls and writes them back through the guardar_* functions. It also checks tax-rate
' entries, colours the backup path boxes and enables backup controls, builds the backup file name,
' runs a hidden click-counting game, reads XML attributes and tests the internet connection.
' Several pieces of state sit on control properties. TabControlPanel5.Tag holds the last width and
' Timer1.Tag marks whether the game is running. The back colour of txtRutaCargarRespaldo tells the
' load-button logic whether the chosen file exists.
Imports System.Xml
Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Partial Public Class frmConfiguracion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    ''' <summary>
    ''' Each rate box runs the same check, and cancelling the event keeps focus in the box until the
    ''' text is a number from 0 up to but not including 100.
    ''' </summary>
    Private Sub txtTasaIVA_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTasaIVA.Validating
        If validar_tasa(txtTasaIVA) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTasaIEPS_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTasaIEPS.Validating
        If validar_tasa(txtTasaIEPS) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTasaIVARet_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTasaIVARet.Validating
        If validar_tasa(txtTasaIVARet) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTasaIVARetFletes_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTasaIVARetFletes.Validating
        If validar_tasa(txtTasaIVARetFletes) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTasaISRRet_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtTasaISRRet.Validating
        If validar_tasa(txtTasaISRRet) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTasaISH_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)

    End Sub

    ''' <summary>
    ''' The colour gives live feedback: light green means the folder exists and light salmon means
    ''' it does not. An empty box borrows txtDigitos's back colour, which serves as the neutral
    ''' default.
    ''' </summary>
    Private Sub txtRutaNuevoRespaldo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRutaNuevoRespaldo.TextChanged
        If txtRutaNuevoRespaldo.Text <> "" Then
            If Directory.Exists(txtRutaNuevoRespaldo.Text) Then
                txtRutaNuevoRespaldo.BackColor = Color.LightGreen
            Else
                txtRutaNuevoRespaldo.BackColor = Color.LightSalmon
            End If
        Else
            txtRutaNuevoRespaldo.BackColor = txtDigitos.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Same colouring as the new-backup path, but it tests for an existing file.
    ''' lbxRespaldos_SelectedIndexChanged reads the resulting light green to decide whether loading
    ''' is allowed, through the BackColorChanged event.
    ''' </summary>
    Private Sub txtRutaCargarRespaldo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRutaCargarRespaldo.TextChanged
        If txtRutaCargarRespaldo.Text <> "" Then
            If File.Exists(txtRutaCargarRespaldo.Text) Then
                txtRutaCargarRespaldo.BackColor = Color.LightGreen
            Else
                txtRutaCargarRespaldo.BackColor = Color.LightSalmon
            End If
        Else
            txtRutaCargarRespaldo.BackColor = txtDigitos.BackColor
        End If
    End Sub

    ''' <summary>
    ''' The ticket/paper choice and the printer list matter only when automatic printing is on, so
    ''' they are greyed out otherwise.
    ''' </summary>
    Private Sub chbAutoImprimir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbAutoImprimir.CheckedChanged
        If chbAutoImprimir.Checked Then
            rbTicket.Enabled = True
            rbPapel.Enabled = True
            cbxImpresora.Enabled = True
        Else
            rbTicket.Enabled = False
            rbPapel.Enabled = False
            cbxImpresora.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Turning on automatic mail also forces PDF generation on, while turning mail off leaves the
    ''' PDF option as it is.
    ''' </summary>
    Private Sub chbAutoEnviarCorreo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If chbAutoEnviarCorreo.Checked Then
            chbAutoGenerarPDF.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The path box and its browse button are usable only while the custom-path option is selected.
    ''' </summary>
    Private Sub rdbRutaRespaldo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRutaRespaldo.CheckedChanged
        txtRutaNuevoRespaldo.Enabled = rdbRutaRespaldo.Checked
        btnRutaCrearRespaldo.Enabled = rdbRutaRespaldo.Checked
    End Sub

    Private Sub rdbRutaCargarRespaldo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbRutaCargarRespaldo.CheckedChanged
        txtRutaCargarRespaldo.Enabled = rdbRutaCargarRespaldo.Checked
        btnRutaCargarRespaldo.Enabled = rdbRutaCargarRespaldo.Checked
    End Sub

    ''' <summary>
    ''' One handler serves four events, so the load button is re-evaluated whenever the selection,
    ''' the mode or the path colour changes. In list mode a selected backup is needed. In path mode
    ''' the box must be light green, which happens only after its TextChanged handler found the
    ''' file.
    ''' </summary>
    Private Sub lbxRespaldos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxRespaldos.SelectedIndexChanged, rdbCargarRespaldo.CheckedChanged, txtRutaCargarRespaldo.BackColorChanged, rdbRutaCargarRespaldo.CheckedChanged
        If rdbCargarRespaldo.Checked Then
            If lbxRespaldos.SelectedItems.Count > 0 Then
                btnCargarRespaldo.Enabled = True
            Else
                btnCargarRespaldo.Enabled = False
            End If
        Else
            If txtRutaCargarRespaldo.BackColor = Color.LightGreen Then
                btnCargarRespaldo.Enabled = True
            Else
                btnCargarRespaldo.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Group panels widen in proportion to the tab panel, while their heights stay fixed. Tag holds
    ''' the previous width. Example: a change from 400 to 600 gives a factor of 1.5, so a 200-wide
    ''' group becomes 300.
    ''' </summary>
    Private Sub TabControlPanel5_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlPanel5.Resize
        Dim factor As Double
        ' A zero width is skipped so it is never stored in Tag and later used as the divisor.
        If TabControlPanel5.Width = 0 Then Exit Sub
        If TabControlPanel5.Tag IsNot Nothing Then
            factor = TabControlPanel5.Width / CDbl(TabControlPanel5.Tag)
            Me.GroupPanel5.Size = New Size(CInt(GroupPanel5.Width * factor), GroupPanel5.Height)
            Me.GroupPanel6.Size = New Size(CInt(GroupPanel6.Width * factor), GroupPanel6.Height)
        End If
        ' The first resize has no stored width, so it only records the width without scaling.
        TabControlPanel5.Tag = TabControlPanel5.Width
    End Sub

    ''' <summary>
    ''' The product-name setting picks the prefix of the proposed backup file name, and any unlisted
    ''' name falls back to the first prefix. The name then adds the issuer setting and today's date
    ''' as ddMMMyyyy; the month abbreviation follows the current culture.
    ''' </summary>
    Private Sub tabRespaldos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabRespaldos.Click
        Try
            Select Case My.Settings.NombreProducto
                Case "PRILALIN Factura Electrónica"
                    Me.lblNombreRespaldo.Text = "respaldoRVFE_" & My.Settings.RFCEmisor & "_" & Now.ToString("ddMMMyyyy") & ".rsp"
                Case "DORRILIA Escritorio"
                    Me.lblNombreRespaldo.Text = "respaldoDORRILIA_" & My.Settings.RFCEmisor & "_" & Now.ToString("ddMMMyyyy") & ".rsp"
                Case "TF Facturas"
                    Me.lblNombreRespaldo.Text = "respaldoTF_" & My.Settings.RFCEmisor & "_" & Now.ToString("ddMMMyyyy") & ".rsp"
                Case "Ecco Facturas"
                    Me.lblNombreRespaldo.Text = "respaldoTF_" & My.Settings.RFCEmisor & "_" & Now.ToString("ddMMMyyyy") & ".rsp"
                Case Else
                    Me.lblNombreRespaldo.Text = "respaldoRVFE_" & My.Settings.RFCEmisor & "_" & Now.ToString("ddMMMyyyy") & ".rsp"
            End Select
            ' The backup list is refreshed each time the tab is clicked; a failure here or in the
            ' name building ends in the same error box.
            Me.cargarRespaldosLBX()

        Catch ex As Exception
            MessageBoxes.Show("Error al cargar los respaldos" & vbCrLf & ex.Message, "Error en la lectura de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick takes one second off the countdown label and marks the game as running in Tag. The
    ''' stop itself happens in lblSegundos_TextChanged when the label reaches "0".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If CInt(Me.lblSegundos.Text) > 0 Then
            Me.lblSegundos.Text = (CInt(Me.lblSegundos.Text) - 1).ToString
            Me.Timer1.Tag = True
        End If
    End Sub

    ''' <summary>
    ''' When the countdown text becomes "0", the timer stops and Tag is reset so the next click can
    ''' start a new round. The click count is compared numerically with the record stored in
    ''' My.Settings.Clicks; it replaces the record only when strictly higher.
    ''' </summary>
    Private Sub lblSegundos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSegundos.TextChanged
        If Me.lblSegundos.Text = "0" Then
            Me.Timer1.Stop()
            Me.Timer1.Tag = False
            Me.lblSegundos.ForeColor = Color.Black
            System.Media.SystemSounds.Beep.Play()
            ToastNotification.Show(Me, "¡Se acabo el tiempo!", My.Resources.informacion32, 2000, eToastGlowColor.Blue, eToastPosition.MiddleCenter)
            If CDbl(Me.lblClicks.Text) > CDbl(My.Settings.Clicks) Then
                My.Settings.Clicks = Me.lblClicks.Text
                ToastNotification.Show(Me, "¡Nuevo Record!" & vbCrLf & Me.lblClicks.Text, My.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.TopCenter)
                Me.lblRecord.Text = "Record: " & My.Settings.Clicks
            End If

        End If
    End Sub

    ''' <summary>
    ''' The first click after a reset starts the timer and turns the seconds red. Later clicks add
    ''' to the counter only while the timer is enabled, so clicks after time runs out are not
    ''' counted.
    ''' </summary>
    Private Sub ReflectionImage1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReflectionImage1.MouseDown
        If Me.Timer1.Tag.ToString <> "" Then
            If Not CBool(Me.Timer1.Tag) Then
                Me.Timer1.Start()
                Me.Timer1.Tag = True
                Me.lblSegundos.ForeColor = Color.Red
                System.Media.SystemSounds.Beep.Play()
            Else
                If Me.Timer1.Enabled = True Then
                    Me.lblClicks.Text = (CInt(Me.lblClicks.Text) + 1).ToString
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hidden key shortcuts on the image. Select Case runs only the first matching case, so
    ''' lowercase i always reaches the ISH repair prompt. C toggles the game's visibility, and G
    ''' runs the payroll catalogue repair without asking for confirmation.
    ''' </summary>
    Private Sub ReflectionImage1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ReflectionImage1.KeyPress
        Select Case e.KeyChar
            Case "i", "I"
                If MessageBoxes.Show("Se procederá a reparar la base de datos para impuestos locales ISH." & vbCrLf & "¿Desea continuar?", "Aviso del sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    arreglarISHenBD()
                End If
            Case "C", "i"
                Me.MostrarMiniGame(Not Me.lblClicks.Visible)
            Case "G", "i"
                arreglarCatalogosNominaEnBD()
        End Select
    End Sub

    ''' <summary>
    ''' The two Try blocks keep a failure while reading rates from stopping the display and printing
    ''' options from loading. Inside the first block, the first failing key skips every key after it.
    ''' </summary>
    Private Sub cargarConfiguracion()
        Try
            txtTasaIVA.Text = clsConfiguracion.LeerVariable("TASA_IVA")
            txtTasaIVARet.Text = clsConfiguracion.LeerVariable("TASA_IVA_RET")
            txtTasaIVARetFletes.Text = clsConfiguracion.LeerVariable("TASA_IVA_FLET")
            txtTasaISRRet.Text = clsConfiguracion.LeerVariable("TASA_ISR_RET")
            txtTasaIEPS.Text = clsConfiguracion.LeerVariable("TASA_IEPS")
            ' Stored as comma-separated IDs written by guardar_impuestos. The first ID keeps the
            ' leading space that writer adds, so " 3,7" splits into " 3" and "7".
            Me.mostrarImpsLocs = clsConfiguracion.LeerVariable("MOSTRAR_IMPLOCS").Split(CChar(","))
        Catch e As Exception
        End Try

        Try
            txtDigitos.Text = clsConfiguracion.LeerVariable("DECIMALES_TOTAL")
            ' Stored texts like "True" and "False" are converted to Boolean, and any other text
            ' leaves that control as it was.
            chbIVAIncluido.Checked = leerBooleano("INCLUIR_IVA", chbIVAIncluido.Checked)
            chbIEPSIncluido.Checked = leerBooleano("INCLUIR_IEPS", chbIEPSIncluido.Checked)
            chbISHIncluido.Checked = leerBooleano("INCLUIR_ISH", chbISHIncluido.Checked)
            chbMostrarDias.Checked = leerBooleano("MOSTRAR_DIAS", chbMostrarDias.Checked)
            chbMostrarPropinas.Checked = leerBooleano("MOSTRAR_PROPINA", chbMostrarPropinas.Checked)
            chbMostrarOrdenCompra.Checked = leerBooleano("MOSTRAR_ORDEN_COMPRA", chbMostrarOrdenCompra.Checked)
            chbTotalesEditablesConst.Checked = leerBooleano("TOTAL_EDIT_CONST", chbTotalesEditablesConst.Checked)

            chbAutoImprimir.Checked = leerBooleano("AUTO_IMPRIMIR", chbAutoImprimir.Checked)
            rbTicket.Checked = leerBooleano("TICKET", rbTicket.Checked)
            ' The stored printer is compared with each trimmed list entry. The last match is
            ' selected, and if nothing matches the current selection is left alone.
            Dim impresoraGuardada As String = clsConfiguracion.LeerVariable("IMPRESORA")
            For Each imp As String In Me.cbxImpresora.Items
                If imp.Trim = impresoraGuardada Then
                    Me.cbxImpresora.SelectedItem = imp
                End If
            Next
            chbAutoGenerarPDF.Checked = leerBooleano("AUTO_PDF", chbAutoGenerarPDF.Checked)
            chbAutoEnviarCorreo.Checked = leerBooleano("AUTO_MAIL", chbAutoEnviarCorreo.Checked)
            chbAutenticacion.Checked = leerBooleano("AUTENTICACION", chbAutenticacion.Checked)
            ' This option is kept in application settings rather than clsConfiguracion, matching
            ' how guardar_generales writes it.
            chbTicketViejo.Checked = My.Settings.TicketViejo
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' CBool also accepts numeric text, so "0" reads as False and "1" as True. A missing key or
    ''' unconvertible text falls back to the control's current state.
    ''' </summary>
    Private Function leerBooleano(ByVal clave As String, ByVal actual As Boolean) As Boolean
        Try
            Return CBool(clsConfiguracion.LeerVariable(clave))
        Catch ex As Exception
            Return actual
        End Try
    End Function

    ''' <summary>
    ''' Returns False and shows the exception text when GuardarConfiguracionArchivo throws.
    ''' </summary>
    Private Function guardarConfiguracion() As Boolean
        Try
            clsConfiguracion.GuardarConfiguracionArchivo()
            Return True
        Catch ex As Exception
            MessageBoxes.Show("Error al guardar los datos" & vbCrLf & ex.Message, "Error en la escritura de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Function guardar_impuestos() As Boolean
        Try
            ' Nothing is saved unless all five rate boxes have text. In that case the function
            ' still returns True, so callers cannot tell a skipped save from a done one.
            If Me.txtTasaIEPS.Text <> "" And Me.txtTasaISRRet.Text <> "" And Me.txtTasaIVA.Text <> "" And Me.txtTasaIVARet.Text <> "" And Me.txtTasaIVARetFletes.Text <> "" Then
                clsConfiguracion.GuardarVariable("TASA_IVA", txtTasaIVA.Text)
                clsConfiguracion.GuardarVariable("TASA_IEPS", txtTasaIEPS.Text)
                clsConfiguracion.GuardarVariable("TASA_ISR_RET", txtTasaISRRet.Text)
                clsConfiguracion.GuardarVariable("TASA_IVA_RET", txtTasaIVARet.Text)
                clsConfiguracion.GuardarVariable("TASA_IVA_FLET", txtTasaIVARetFletes.Text)

                ' The list starts with a space so an empty selection still stores a non-empty
                ' value. Example: checked IDs 3 and 7 build " 3,7," and the trailing comma is cut
                ' to give " 3,7"; with none checked, " " is saved.
                Dim implocs As String = " "
                For Each row As DataGridViewRow In Me.dgvImpLocales.Rows
                    If CBool(row.Cells("loc_usar").Value) Then
                        implocs &= row.Cells("loc_ID").Value.ToString & ","
                    End If
                Next
                If implocs <> " " Then
                    implocs = implocs.Substring(0, implocs.Length - 1)
                End If
                clsConfiguracion.GuardarVariable("MOSTRAR_IMPLOCS", implocs)
            End If
            Return True
        Catch ex As Exception
            MessageBoxes.Show("Error al guardar los datos" & vbCrLf & ex.Message, "Error en la escritura de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Function guardar_generales() As Boolean
        Try
            clsConfiguracion.GuardarVariable("AUTO_IMPRIMIR", Me.chbAutoImprimir.Checked.ToString)
            clsConfiguracion.GuardarVariable("TICKET", Me.rbTicket.Checked.ToString)
            ' When automatic printing is off or no printer is chosen, the text "False" is stored
            ' in place of a printer name.
            If Me.chbAutoImprimir.Checked And Me.cbxImpresora.Text <> "" Then
                clsConfiguracion.GuardarVariable("IMPRESORA", Me.cbxImpresora.Text)
            Else
                clsConfiguracion.GuardarVariable("IMPRESORA", "False")
            End If
            My.Settings.TicketViejo = Me.chbTicketViejo.Checked

            clsConfiguracion.GuardarVariable("AUTO_MAIL", chbAutoEnviarCorreo.Checked.ToString)
            clsConfiguracion.GuardarVariable("AUTO_PDF", Me.chbAutoGenerarPDF.Checked.ToString)
            clsConfiguracion.GuardarVariable("AUTENTICACION", Me.chbAutenticacion.Checked.ToString)

            Return True
        Catch ex As Exception
            MessageBoxes.Show("Error al guardar los datos" & vbCrLf & ex.Message, "Error en la escritura de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other save functions, a failure here returns False without showing a message.
    ''' </summary>
    Private Function guardar_opciones_calculos() As Boolean
        Try
            clsConfiguracion.GuardarVariable("DECIMALES_TOTAL", txtDigitos.Text)
            clsConfiguracion.GuardarVariable("INCLUIR_IVA", chbIVAIncluido.Checked.ToString)
            clsConfiguracion.GuardarVariable("INCLUIR_IEPS", chbIEPSIncluido.Checked.ToString)
            clsConfiguracion.GuardarVariable("INCLUIR_ISH", chbISHIncluido.Checked.ToString)
            clsConfiguracion.GuardarVariable("MOSTRAR_DIAS", Me.chbMostrarDias.Checked.ToString)
            clsConfiguracion.GuardarVariable("MOSTRAR_PROPINA", Me.chbMostrarPropinas.Checked.ToString)
            clsConfiguracion.GuardarVariable("MOSTRAR_ORDEN_COMPRA", Me.chbMostrarOrdenCompra.Checked.ToString)
            clsConfiguracion.GuardarVariable("TOTAL_EDIT_CONST", chbTotalesEditablesConst.Checked.ToString)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Accepts text that IsNumeric approves with a value from 0 up to but not including 100.
    ''' Example: "16" passes, while "100", "-1" and "abc" fail.
    ''' </summary>
    Private Function validar_tasa(ByVal txt As TextBox) As Boolean
        If IsNumeric(txt.Text) Then
            If CDbl(txt.Text) >= 0 And CDbl(txt.Text) < 100 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the named attribute of the first element whose name matches strNodo once the "cfdi:"
    ''' and "tfd:" prefixes are removed. The attribute name must match exactly, prefix included. If
    ''' no element and attribute match, strValorDefault is returned.
    ''' </summary>
    Public Function LeerAtributoXML(ByVal strXML As String, ByVal strNodo As String, _
                                    ByVal strAtributo As String, _
                                    ByVal strValorDefault As String) As String

        Dim valor As String

        Dim anArray() As Byte
        anArray = System.Text.Encoding.UTF8.GetBytes(strXML)

        Dim memStream As New System.IO.MemoryStream(anArray)
        Dim strmReader As New System.IO.StreamReader(memStream)
        Dim xmlReader As New System.Xml.XmlTextReader(strmReader)

        While xmlReader.Read()

            Select Case xmlReader.NodeType

                Case XmlNodeType.Element

                    If xmlReader.Name.Replace("cfdi:", "").Replace("tfd:", "") = strNodo Then

                        If xmlReader.HasAttributes Then

                            While xmlReader.MoveToNextAttribute

                                If xmlReader.Name = strAtributo Then
                                    valor = xmlReader.Value
                                    ' Pipes, line feeds and tabs are removed, carriage returns
                                    ' become spaces, and the ends are trimmed. Example: "A|B"
                                    ' followed by CR LF becomes "AB " and then "AB".
                                    valor = Replace(valor, "|", "")
                                    valor = Replace(valor, vbLf, "")
                                    valor = Replace(valor, vbTab, "")
                                    valor = Replace(valor, vbCr, " ")
                                    valor = Replace(valor, vbCrLf, "")
                                    valor = Trim(valor)

                                    LeerAtributoXML = valor
                                    Exit Function

                                End If

                            End While

                        End If

                    End If

            End Select

        End While

        LeerAtributoXML = strValorDefault

        'Libera memoria
        memStream = Nothing
        strmReader = Nothing
        xmlReader = Nothing
        System.GC.Collect()

    End Function

    ''' <summary>
    ''' Sends one synchronous request to a fixed public web address, so the form waits until a
    ''' response or a failure arrives. Any exception counts as no connection, and a toast reports
    ''' the outcome either way.
    ''' </summary>
    Public Function tengoInternet() As Boolean
        Dim Error_Internet As String = ""
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse = Nothing
        Dim status As Boolean = False
        Try
            request = DirectCast(WebRequest.Create("http://www.google.com"), Net.HttpWebRequest)
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            request.Abort()
            ' GetResponse already throws a WebException for error status codes, so this test only
            ' separates OK from other non-error codes.
            If response.StatusCode = HttpStatusCode.OK Then
                status = True
            End If
        Catch x As WebException
            Error_Internet = x.Message
            status = False
        Catch ex As Exception
            Error_Internet = ex.Message
            status = False
        End Try

        If Not status Then
            ToastNotification.Show(Me, "No tiene conexión a internet." & vbCrLf & "Por favor verifique el estado de su conexión.", My.Resources.Cancelar32, 5000, eToastGlowColor.Red, eToastPosition.MiddleCenter)
        Else
            ToastNotification.Show(Me, "Conexión a internet exitosa." & vbCrLf & "Este equipo cuenta con acceso a internet.", My.Resources.Aceptar32, 4000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
        End If

        Return status
    End Function

    ''' <summary>
    ''' Finds the attribute by plain text search rather than XML parsing. It first looks for ":"
    ''' plus the node name, then for the next occurrence of name=" after it, and returns the text up
    ''' to the closing quote.
    ''' </summary>
    Private Function buscar_valor_XML_en_Cadena(ByVal cfd_en_cadena As String, ByVal nombre_atributo As String, ByVal nodo_atributo As String) As String
        Dim atributo As String
        Dim multi_atributo As String = Nothing
        Dim pos_prim_com As Integer
        Dim pos_segu_com As Integer
        Dim pos_nodo As Integer

        pos_prim_com = 0
        pos_segu_com = 0
        pos_nodo = 0
        atributo = nombre_atributo + Convert.ToString("=""")

        If nodo_atributo <> "" Then
            pos_nodo = cfd_en_cadena.IndexOf(Convert.ToString(":") + nodo_atributo)
        End If
        ' A node match at position 0 is treated the same as not found, so an empty string is
        ' returned. Example: in <cfdi:Emisor Rfc="X"/>, ":Emisor" is at 5, Rfc=" is found at 13,
        ' so the value starts at 18 and ends before the quote at 19, giving "X".
        If pos_nodo > 0 Then
            pos_prim_com = cfd_en_cadena.IndexOf(atributo, pos_nodo) + atributo.Length
            pos_segu_com = cfd_en_cadena.IndexOf("""", pos_prim_com)
            multi_atributo = cfd_en_cadena.Substring(pos_prim_com, pos_segu_com - pos_prim_com)
            GC.Collect()
            If pos_prim_com = atributo.Length - 1 Then
                Return ""
            End If
        Else
            Return ""
        End If

        Return multi_atributo
    End Function

    ''' <summary>
    ''' After confirmation, clsConfiguracion is reset and reloaded first. cargarConfiguracion runs
    ''' last, so the controls show whatever clsConfiguracion holds after the reset.
    ''' </summary>
    Private Sub RestablecerValoresPredeterminados()
        If MessageBoxes.Show("Se restablecerán todos los valores prederminados de configuración." & vbCrLf & "¿Desea continuar?", "Restablecer configuración", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            clsConfiguracion.valoresPredeterminados()
            clsConfiguracion.cargarConfiguracionArchivo()
            cargarConfiguracion()
        End If
    End Sub

    ''' <summary>
    ''' Attaching a handler, even an empty one, stops the grid from showing its default error dialog
    ''' for bad cell values.
    ''' </summary>
    Private Sub dgvImpLocales_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvImpLocales.DataError

    End Sub
End Class
