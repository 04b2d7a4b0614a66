' Builds and issues a transport-waybill CFDI from what the user entered in this control and its
' helper forms (_frmCliente, _frmPago, the recipient search dialog). MostrarCliente and
' MostrarDestinatario copy the chosen sender and recipient into the control's text boxes. Generar
' asks for confirmation, validates, and calls Generar_CFDI. Generar_CFDI has Configura_CFDI load
' the same data into two targets: the GeneraCFDI object that produces the XML, and the clsEvlaFen
' record that stamps, prints, mails or deletes the voucher. pbFactura is shared as a four-step
' progress bar that each stage advances and Generar or the preview button resets.
Option Infer On
Imports RVNetControles.Extensiones

Partial Public Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    'Indicamos un campo que almacena el formulario activo. esto para no estar regenerando la info en almacen 


#Region "Metodos Logicos"

    Private Sub MostrarCliente()
        Dim formclienteB As frmClienteBusqueda
        Dim cliente As clsCliente
        ' A client already loaded in _frmCliente is reopened for editing instead of being searched
        ' again.
        If _frmCliente.txtRFC.Text.Trim() <> "" Then
            _frmCliente.ShowDialog()
        Else
            formclienteB = New frmClienteBusqueda()
            formclienteB.EmpresaID = My.Settings.EmpresaID.ToString()
            ' OK loads the client picked in the grid by its cli_ID and fills both the client form
            ' and the payment defaults. Abort opens the empty client form directly. Any other
            ' result leaves _frmCliente as it was.
            Select Case formclienteB.ShowDialog()
                Case System.Windows.Forms.DialogResult.OK
                    cliente = New clsCliente()
                    'Debes enviar con My.Settings.EmpresaID
                    cliente.obtener_datos(formclienteB.dgvBusqueda.CurrentRow.Cells("cli_ID").Value.ToString())
                    _frmCliente.ColocarCliente(cliente)
                    'Agregar nueva condicionPago y metodo de pago a datos
                    _frmPago.cbxCondicionesdePago.SelectedValue = cliente.condicionPagoID
                    _frmPago.cbxMetodoDePago.SelectedValue = cliente.MetodoDePago
                    _frmPago.txtNumCtaPago.Text = cliente.NumCtaPago
                    ' Only the clsCliente copy is disposed here; _frmCliente keeps its own values,
                    ' which the With block below reads.
                    cliente.Dispose()
                Case System.Windows.Forms.DialogResult.Abort
                    _frmCliente.ShowDialog()
            End Select
            formclienteB.Dispose()
            GC.Collect()
        End If
        ' Runs after every branch, including a cancelled search, so the sender fields always
        ' mirror whatever _frmCliente holds at that point.
        With _frmCliente
            Me.txtRFCRemitente.Text = .txtRFC.Text
            Me.txtNombreRemitente.Text = .txtNombre.Text
            Me.txtTelefonoRemitente.Text = .txtTelefono.Text
            Me.txtCorreo.Text = .txtCorreo.Text
        End With
        ' A non-empty sender RFC moves attention to the payment button; otherwise the sender
        ' button is pulsed again.
        If Me.txtRFCRemitente.Text <> "" Then
            btnPago.Pulse(0)
        Else
            btnRemitente.Pulse(0)
        End If
    End Sub

    Private Sub MostrarDestinatario()
        Dim result As DialogResult
        ' The search dialog is created once and kept in the field, so later calls reopen it with
        ' its previous entries.
        If _dialogoBusquedaDestinatario Is Nothing Then
            _dialogoBusquedaDestinatario = New frmDestinatarioBusqueda()
        End If

        Select Case _dialogoBusquedaDestinatario.ShowDialog()
            Case DialogResult.OK
                'Hay que llenar el cliente.
                With _dialogoBusquedaDestinatario
                    Me.txtRFCDestinatario.Text = .txtRFC.Text
                    Me.txtNombreDestinatario.Text = .txtNombreDestinatario.Text
                    Me.txtTelefonoDestinatario.Text = .txtTelefono.Text
                    Me.txtDireccion.Text = .txtCalle.Text
                End With

            ' Abort changes nothing, so the recipient fields keep their earlier values and the RFC
            ' check below decides which button to pulse.
            Case DialogResult.Abort

        End Select
        If Me.txtRFCDestinatario.Text <> "" Then
            btnPago.Pulse(0)
        Else
            btnDestinatario.Pulse(0)
        End If
    End Sub

    Private Sub btnVistaPreeliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVistaPreeliminar.Click
        ' A preview needs a company, because the data it uses is read by the selected company.
        If cbxEmpresa.SelectedIndex >= 0 Then
            'Pantalla de espera
            pbFactura.Maximum = 4
            ' Only the first step of the four-step bar is used here; the bar is reset below
            ' whether or not the preview ran.
            pbFactura.Value += 1
            pbFactura.Text = "Validando"
            If esInformacionCompleta() Then
                vistaPreliminar()
            End If
        Else
            MessageBoxes.Show("No ha seleccionado ninguna empresa", "Sin empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        pbFactura.Value = 0
        pbFactura.Text = ""
        pbFactura.Refresh()

    End Sub

    ''' <summary>
    ''' Reads the company, sender, payment data and both grids, feeding obj in the order its add
    ''' methods are called and recording the same data in claseComprobante. The company data is
    ''' loaded into a local clsEmpresas, so callers that need the key must load their own.
    ''' </summary>
    Public Function Configura_CFDI(obj As RVCFDI.GeneraCFDI, claseComprobante As clsEvlaFen) As Boolean

        Dim configuracion As New clsEmpresas
        Dim cliente As New clsCliente

        Dim tablaRegimenes As New DataTable
        Dim fechaComp As Date = Date.Now()
        ' Both queries use cbxEmpresa.SelectedValue, so a company must be selected before this is
        ' called.
        tablaRegimenes = configuracion.obtener_regimenes(cbxEmpresa.SelectedValue, True)
        configuracion.obtener_datos(cbxEmpresa.SelectedValue)

        'Llenar Certificado A  ON BASE 64
        obj.agregarCertificadoBase64(configuracion.certificadoBase64)

        Dim monedaTipo As String
        ''Llenar el valor de moneda, en dependencia del campo del combobox
        Dim formaPag As String = Me._frmPago.cbxMoneda.Text
        ' Matching is by the exact display text: "Dólar" gives "USD", while any text not listed,
        ' such as "Dolar" without the accent, gives an empty currency code.
        Select Case formaPag

            Case "Peso"
                monedaTipo = "MXN"

            Case "Dólar"
                monedaTipo = "USD"

            Case "Euro"
                monedaTipo = "EUR"

            Case Else
                monedaTipo = ""
        End Select

        ' Subtotal is parsed after removing "$", so "$1500.00" becomes 1500.0; the total is passed
        ' as the text box text unchanged. Discount is 0.0, and the place of issue is built as
        ' municipality, comma, state.
        obj.agregarComprobante("3.2", Me.cbxSerie.Text, Me.txtFolio.Text, fechaComp.ToString(), Me._frmPago.cbxFormaDePago.SelectedItem.ToString(), Me._frmPago.cbxCondicionesdePago.Text, Double.Parse(Me.txtSubtotal.Text.Replace("$", "")), 0.0, "", Me._frmPago.txtTipoCambio.Text, monedaTipo, txtTotal.Text, "traslado", Me._frmPago.metodoPagoClave(), configuracion.municipio & ", " & configuracion.estado, Me._frmPago.txtNumCtaPago.Text, Nothing, Nothing, Nothing, 0.0)

        With _frmPago
            ' Both calls are identical except that the branch variant adds the selected branch ID
            ' as a final argument.
            If chbSucursal.Checked Then
                claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString(), Me.cbxSerie.Text, Me.txtFolio.Text, fechaComp.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, 1, .cbxFormaDePago.SelectedItem.ToString(), .cbxCondicionesdePago.SelectedValue.ToString(), 1, 3, clsEvlaFen.clasificacion_comprobante.carta_porte, _frmPago.cbxBanco.SelectedValue, txtSubtotal.Text, 0, "", txtTotal.Text, True, Me.txtObservacion.Text, .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString, Me.cbxSucursales.SelectedValue)
            Else
                claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString(), Me.cbxSerie.Text, Me.txtFolio.Text, fechaComp.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, 1, .cbxFormaDePago.SelectedItem.ToString(), .cbxCondicionesdePago.SelectedValue.ToString(), 1, 3, clsEvlaFen.clasificacion_comprobante.carta_porte, _frmPago.cbxBanco.SelectedValue, txtSubtotal.Text, 0, "", txtTotal.Text, True, Me.txtObservacion.Text, .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString)
            End If

        End With
        obj.agregarEmisor(My.Settings.RFCEmisor, configuracion.nombre.Limpiar)
        obj.agregarDomicilioFiscal(configuracion.calle.Limpiar, configuracion.noexterior.Limpiar, configuracion.nointerior.Limpiar, configuracion.colonia, configuracion.localidad, configuracion.referencia, configuracion.municipio, configuracion.estado, configuracion.pais, configuracion.codigopostal)


        ' Adds one fiscal regime per row of the company's regime table; an empty table adds none.
        For i As Integer = 0 To tablaRegimenes.Rows.Count - 1
            obj.agregarRegimenFiscal(tablaRegimenes.Rows(i).Item("regimen").ToString)
        Next

        obj.agregarReceptor(Me._frmCliente.txtRFC.Text, Me._frmCliente.txtNombre.Text.LimpiarEsp)
        obj.agregarDomicilioReceptor(Me._frmCliente.txtCalle.Text.Limpiar(), Me._frmCliente.txtNoExt.Text, Me._frmCliente.txtNoInt.Text, Me._frmCliente.cbxColonia.Text, Me._frmCliente.cbxLocalidad.Text, Me._frmCliente.txtReferencia.Text, Me._frmCliente.cbxMunicipio.Text, Me._frmCliente.cbxEstado.Text, Me._frmCliente.txtPais.Text, Me._frmCliente.txtCP.Text)
        ' The issued-at address is added only when branch mode is on and a branch is actually
        ' selected; otherwise the XML carries only the fiscal address.
        If chbSucursal.Checked Then
            Using sucursales As New clsSucursales()
                If cbxSucursales.SelectedValue IsNot Nothing Then
                    With sucursales
                        .obtener_datos(CInt(Me.cbxSucursales.SelectedValue))
                        obj.agregarExpedidoEn(.calle.Limpiar, .noExterior.Limpiar, .noInterior.Limpiar, .colonia, .localidad, .referencia, .municipio, .estado, .pais, .codigoPostal)
                    End With
                End If
            End Using
        End If
        Dim total As Double = 0.0

        ' The empty new-record row is left out (the RC version's cap removes it). An empty grid
        ' adds no concepts.
        For i As Integer = 0 To Me.dgvConceptos.RowCount - 1
            Dim row As DataGridViewRow = Me.dgvConceptos.Rows(i)
            If row.IsNewRow Then Continue For
            ' Each concept is quantity 1 with unit "No aplica", and its amount is used as both
            ' unit value and line amount.
            obj.agregarConcepto(1, "No aplica", "", row.Cells("ColConcepto").FormattedValue.ToString().Limpiar, row.Cells("ColImporte").FormattedValue, row.Cells("ColImporte").FormattedValue, "")


            ' The per-line IVA is the amount times _tasaIva / 100, so an amount of 1000 at a rate
            ' of 16 records 160.
            claseComprobante.agregar_concepto(1, 1, row.Cells("ColImporte").FormattedValue, row.Cells("ColImporte").FormattedValue, 0.0, 0, 0, 0, 0, total, row.Cells("ColImporte").FormattedValue * (_tasaIva / 100))
        Next

        obj.agregarImpuestos(Me.txtTotalIVARet.Text, Me.txtTotalIVA.Text)
        ' A withholding is added only when the issuer RFC has 13 characters and the sender RFC has
        ' 12; the IVA transfer below is added in every case.
        If My.Settings.RFCEmisor.Length = 13 And Me.txtRFCRemitente.TextLength = 12 Then
            obj.agregarRetencion("IVA", _tasaIvaRet)
        End If
        obj.agregarTraslado("IVA", _tasaIva, Me.txtTotalIVA.Text)

        ' The header values are stored as plain text from the form fields; the empty string fills
        ' one of the twelve positions.
        claseComprobante.agrega_cartaporte(Me.txtRFCDestinatario.Text, Me.txtNombreDestinatario.Text, Me.txtDireccion.Text, Me.txtTelefonoDestinatario.Text, Me.txtServicio.Text, Me.txtFracc.Text, Me.txtClase.Text, Me.txtCuotaTonelada.Text, Me.txtValorDesc.Text, Me.txtOperador.Text, "", Me.txtDestino.Text)

        ' The new-record row is skipped here as in the concepts grid.
        For i As Integer = 0 To Me.dgvInformacion.RowCount - 1
            Dim row As DataGridViewRow = Me.dgvInformacion.Rows(i)
            If row.IsNewRow Then Continue For


            ' Every column value is passed as its formatted text, so empty cells arrive as empty
            ' strings.
            claseComprobante.agregar_detcartaporte(row.Cells("Numero").FormattedValue.ToString(), row.Cells("Embalaje").FormattedValue.ToString(), row.Cells("Contenido").FormattedValue.ToString(), row.Cells("Peso").FormattedValue.ToString(), row.Cells("M3").FormattedValue.ToString(), row.Cells("Pesto_Estimado").FormattedValue.ToString())
        Next


    End Function

    ''' <summary>
    ''' Returns True when the voucher was stamped, or when the user chose to leave after a failure;
    ''' False keeps the user on the form to retry.
    ''' </summary>
    Public Function Generar_CFDI() As Boolean

        Dim valido As Boolean = False
        Dim obj As RVCFDI.GeneraCFDI = New RVCFDI.GeneraCFDI()
        Dim cliente As clsCliente
        Dim comprobante As clsEvlaFen
        Dim configuracion As clsEmpresas
        Dim tablaImpuestos As DataTable
        Dim xml As String

        'Decimales en calculo internos.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            obj.Decimales = My.Settings.NumDecimales
        End If

        configuracion = New clsEmpresas()
        cliente = New clsCliente()
        tablaImpuestos = New DataTable()
        comprobante = New clsEvlaFen()

        ' Second progress step; Generar has already set step one.
        pbFactura.Value += 1
        pbFactura.Text = "Configurando"


        ' If configuration throws, the objects created above are disposed before the exception is
        ' rethrown to the caller.
        Try
            Configura_CFDI(obj, comprobante)
        Catch
            cliente.Dispose()
            comprobante.Dispose()
            configuracion.Dispose()
            tablaImpuestos.Dispose()
            Throw
        End Try
        'Obtiene las variables necesarias
        tablaImpuestos = configuracion.obtener_regimenes(cbxEmpresa.SelectedValue, True)
        ' The company data is loaded again because Configura_CFDI used its own instance; the key
        ' and key password are needed below.
        configuracion.obtener_datos(cbxEmpresa.SelectedValue)
        If obj.MensajeError = "" Then
            'Generar XML en base 64
            If obj.MensajeError = "" Then
                'Enviar la llave privada de la empresa para generar el archivo XML
                obj.agregarCertificadoBase64(configuracion.certificadoBase64)
                obj.generaXMLBase64(configuracion.llaveBase64, configuracion.clavellave)
                If obj.MensajeError = "" Then
                    xml = obj.Xml

                    pbFactura.Value += 1
                    pbFactura.Text = "Timbrando"
                    ' Stamping reports failure through MensajeDeError rather than a return value,
                    ' so the check on the next line decides success.
                    comprobante.timbrar_comprobante(obj, CInt(cbxEmpresa.SelectedValue), My.Settings.RFCEmisor, True, True)
                    If comprobante.MensajeDeError = "" Then
                        ' From here on the voucher counts as generated; printing and mailing
                        ' errors are only shown and do not change valido.
                        valido = True
                        pbFactura.Value += 1

                        'Si está marcada la opción de imprimir al guardar (Parámetrizada)
                        If chbImprimir.Checked Then
                            pbFactura.Text = "Imprimiendo"
                            pbFactura.Refresh()
                            If Not comprobante.imprimir(CInt(cbxEmpresa.SelectedValue), Me.cbxSerie.Text, Me.txtFolio.Text, Me.cbxImpresora.Text, False) Then
                                MessageBoxes.Show("Ocurrió un error al imprimir el comprobante." & vbNewLine & _
                                                  comprobante.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                        'Si está marcada la opción de auto-enviar al guardar
                        If chbAutoEmail.Checked And Me.txtCorreo.Text.Trim() <> "" Then
                            pbFactura.Text = "Enviando por correo"
                            pbFactura.Refresh()
                            comprobante.enviar_comprobante(CInt(cbxEmpresa.SelectedValue), My.Settings.RFCEmisor, Me.cbxSerie.Text, Me.txtFolio.Text, dtpFecha.Value, Me.txtCorreo.Text, CInt(_frmCliente.ID).ToString())

                            'Si su contraseña está mal entonces.
                            If comprobante.MensajeDeError <> "" Then
                                MessageBoxes.Show("Ocurrió un error al enviar por correo electrónico el comprobante" & vbNewLine &
                                                  comprobante.MensajeDeError, "Error al enviar por correo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If


                    Else
                        MessageBoxes.Show(comprobante.MensajeDeError, "Error al timbrar el comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBoxes.Show(obj.MensajeError, "No se pudo guardar datos en BD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                'Despliega los mensajes de error generado del proceso
                MessageBoxes.Show(obj.MensajeError, "Aviso de sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBoxes.Show(obj.MensajeError, "Aviso de sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' After any failure the stored voucher is deleted by company, series and folio unless the
        ' user leaves and chooses to keep it. Choosing Cancel also returns True, so the caller
        ' treats the form as finished.
        If Not valido Then
            Dim result As DialogResult
            result = MessageBoxes.Show("No se ha generado su comprobante." & vbNewLine &
                                       "¿Desea permanecer en esta ventana para intentarlo nuevamente?", "Comprobante no generado", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Cancel Then
                valido = True
                result = MessageBoxes.Show("Antes de salir de la ventana." & vbNewLine &
                                           "¿Desea guardar la información de su comprobante para generarlo posteriormente?", "Saliendo", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Yes does nothing, keeping the stored data for a later attempt.
                If result = Windows.Forms.DialogResult.Yes Then
                Else
                    'Borrar todos los datos.
                    comprobante.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString(), Me.cbxSerie.Text, Me.txtFolio.Text)
                End If
            Else
                'Borrar todos los datos.
                comprobante.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString(), Me.cbxSerie.Text, Me.txtFolio.Text)
            End If
        Else
            MessageBoxes.Show("CFDI generado correctamente", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Cleanup runs on every path that reaches here; the exception path above disposes on its
        ' own.
        cliente.Dispose()
        comprobante.Dispose()
        configuracion.Dispose()
        tablaImpuestos.Dispose()
        GC.Collect()
        Return valido
    End Function

    ''' <summary>
    ''' Saves the recipient through clsCliente under the configured company and shows any error the
    ''' insert reports. The email sent is txtCorreo, which MostrarCliente fills from the sender.
    ''' </summary>
    Private Sub AgregarDestinatario()
        Dim tipoTelefono As Integer = 1
        Using cliente As New clsCliente
            cliente.EmpresaID = My.Settings.EmpresaID.ToString()
            If txtRFCDestinatario.TextLength = 12 Then
                tipoTelefono = 2
            End If
            cliente.insertar_destinatario(Me.txtNombreDestinatario.Text, Me.txtRFCDestinatario.Text, Me.txtCorreo.Text, Me.txtTelefonoDestinatario.Text, Me.txtDireccion.Text)
            If cliente.mensajeDeError <> "" Then
                MessageBoxes.Show(cliente.mensajeDeError, "Error al guardar destinatario", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Entry point for generation. It confirms with the user, checks the company and the data, and
    ''' runs Generar_CFDI, returning its result.
    ''' </summary>
    Public Function Generar() As Boolean
        Dim valido As Boolean
        Dim result As DialogResult
        result = MessageBoxes.Show("¿Desea generar ésta carta porte?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.OK Then
            If Me.cbxEmpresa.SelectedIndex >= 0 Then
                ' First of four progress steps; Generar_CFDI advances the bar to 4 on success.
                pbFactura.Maximum = 4
                pbFactura.Value += 1
                pbFactura.Text = "Validando"

                ' When the information is incomplete no value is assigned, so the function returns
                ' its default of False.
                If Me.esInformacionCompleta() Then
                    valido = Me.Generar_CFDI()
                    If valido Then
                        Generar = True
                    Else
                        Generar = False
                    End If
                End If
            Else
                MessageBoxes.Show("No ha seleccionado ninguna empresa", "Sin empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Generar = False
            End If
            ' Reset after both a success and a failure, so the next run starts counting from zero.
            pbFactura.Value = 0
            pbFactura.Text = ""
            pbFactura.Refresh()
        Else
            Generar = False
        End If
    End Function
#End Region

End Class
