' Builds a version 3.2 CFDI electronic invoice from the invoice control's fields and from the
' payment, client and discount forms, filling two objects side by side: a header record on
' claseComprobante and XML nodes on obj_Xml. The XML steps run in a fixed order. First come the
' issuer certificate, the Comprobante node, the issuer and its fiscal address, and an optional
' branch address. If obj_Xml reports no error, the tax regimes, receiver, concepts, taxes, local
' taxes, complements from the Complemento dictionary and addendas follow, and finally signing with
' the company key. obj_Xml reports failures through MensajeError, and the function returns that
' text, so an empty string means the XML was generated.
Imports System.IO
Imports ContabilidadElectronica
Imports System.Xml
Imports Ionic.Zip
Imports RVCFDI
Imports GeneraPDF
Imports DevComponents.DotNetBar
Imports System.Net.Mail
Imports DevComponents.DotNetBar.Controls
Imports TimbradoRV

Namespace MetroBill
Partial Public Class FacturaControl
    Inherits UserControl

    ''' <summary>
    ''' Returns "" on success; otherwise it returns obj_Xml's error text or the exception message
    ''' from the used-vehicle complement. The header receives the subtotal, discount and total as
    ''' raw text, while the XML receives them as Doubles parsed after the _sim symbol is removed.
    ''' </summary>
    Public Function Configurar_CFDI(ByVal obj_Xml As GeneraCFDI, ByVal claseComprobante As clsEvlaFen) As String

#Region "DECLARACION VARIABLES"

        Dim mensaje As String
        Dim Clase As clsEmpresas
        Dim _clsCliente As clsCliente
        Dim _tipoCambio As String
        ' Stays 0 unless tips are included, and this value goes into the bracketed prefix of the
        ' observations.
        Dim _propina As Double = 0
        Dim _obeservaciones As String
        Dim _dt As New DataTable
        Dim fecha As DateTime
        Dim _moneda As String
        Dim _usuarioid As Integer

#End Region

        Clase = New clsEmpresas
        _clsCliente = New clsCliente
        ' Takes the day from one picker and the time from the other; a day with 14:30:00 in
        ' dtpHora becomes that day at 14:30:00, later formatted as yyyy-MM-ddTHH:mm:ss.
        fecha = dtpFecha.Value.Date + dtpHora.Value.TimeOfDay
        ' The helper forms are created on demand so their controls can be read even if the user
        ' never opened them; in that case their default values (for example _frmCliente.ID) are
        ' used.
        If _frmCliente Is Nothing Then _frmCliente = New frmClienteNuevo
        If _frmDescuento Is Nothing Then _frmDescuento = New frmDescuento
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago

#Region "CONFIGURA EL CFDI"
        ' The exchange rate stays as text and is passed unchanged to both the header and the
        ' Comprobante node.
        _tipoCambio = _frmPago.txtTipoCambio.Text
        If _incluyePropina = True Then
            ' Relies on implicit string-to-Double conversion; text that is not a number raises an
            ' exception here.
            _propina = txtPropinas.Text
        End If
        _obeservaciones = txtObservacion.Text
        ' The bracketed prefix is only added when the purchase-order box is shown; otherwise the
        ' observations go out exactly as typed.
        If txtOrdComp.Visible = True Then
            ' Prefix format is "[provider|order|tip]", e.g. "[123|OC-9|0]" followed by the typed
            ' observations.
            _obeservaciones = "[" & txtNoProv.Text & "|" & txtOrdComp.Text & "|" & _propina.ToString & "]" & _obeservaciones
        End If
        ' Falls back to user 1 when the stored setting is zero or negative.
        _usuarioid = 1
        If My.Settings.UsuarioID > 0 Then
            _usuarioid = My.Settings.UsuarioID
        End If
        With _frmPago
            If chbSucursal.Checked = True Then
                ' Both branches pass the same arguments, except that this one appends the selected
                ' branch as a final argument.
                claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString,
                  cbxSerie.Text, txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID,
                  _usuarioid, .cbxFormaDePago.SelectedItem.ToString, .cbxCondicionesdePago.SelectedValue.ToString, .cbxMetodoDePago.SelectedValue, 1, cbxTipoDeComprobante.SelectedValue, .cbxBanco.SelectedValue,
                  txtSubtotal.Text, txtDescuento.Text, _frmDescuento.txtMotivoDescuento.Text, txtTotal.Text, True, _obeservaciones, _tipoCambio, .cbxMoneda.SelectedValue.ToString, cbxSucursales.SelectedValue)
            Else
                claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString,
                                   cbxSerie.Text, txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID,
                                   _usuarioid, .cbxFormaDePago.SelectedItem.ToString, .cbxCondicionesdePago.SelectedValue.ToString, .cbxMetodoDePago.SelectedValue, 1, cbxTipoDeComprobante.SelectedValue, .cbxBanco.SelectedValue,
                                   txtSubtotal.Text, txtDescuento.Text, _frmDescuento.txtMotivoDescuento.Text, txtTotal.Text, True, _obeservaciones, _tipoCambio, .cbxMoneda.SelectedValue.ToString)
            End If

        End With


        ' The regime table is loaded now but only read after the Comprobante is confirmed
        ' error-free, one RegimenFiscal per row.
        _dt = Clase.obtener_regimenes(cbxEmpresa.SelectedValue.ToString, True)

        'Obtener datos de la empresa que esta emitiendo la factura

        Clase.obtener_datos(cbxEmpresa.SelectedValue)
        ' Must follow obtener_datos, since the certificate, address, key and key password all come
        ' from the company loaded there.
        obj_Xml.agregarCertificadoBase64(Clase.certificadoBase64)

        ' Municipality "Monterrey" and state "Nuevo León" give "Monterrey, Nuevo León", which is
        ' passed to agregarComprobante.
        Dim ciudad As String = Clase.municipio & ", " & Clase.estado

        ' Maps the displayed currency name to its ISO 4217 code; any other text yields an empty
        ' code. The header instead receives cbxMoneda.SelectedValue.
        Select Case _frmPago.cbxMoneda.Text
            Case "Peso"
                _moneda = "MXN"
            Case "Dólar"
                _moneda = "USD"
            Case "Euro"
                _moneda = "EUR"
            Case Else
                _moneda = ""
        End Select
        'Creamos el nodo comprobante
        If _frmPago.GroupBox1.Enabled = True Then
            ' With the payment form's GroupBox1 enabled, the original series, folio, date and
            ' amount are included; the date text goes through CDate and is reformatted with "s",
            ' and the amount through CDbl, so empty or invalid text throws.
            obj_Xml.agregarComprobante(
                    "3.2", cbxSerie.Text, txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"),
                    _frmPago.cbxFormaDePago.SelectedItem.ToString(), _frmPago.cbxCondicionesdePago.Text, Double.Parse(txtSubtotal.Text.Replace(_sim, "")), Double.Parse(txtDescuento.Text.Replace(_sim, "")), _frmDescuento.txtMotivoDescuento.Text.Limpiar,
                    _frmPago.txtTipoCambio.Text, _moneda, Double.Parse(txtTotal.Text.Replace(_sim, "")), _STRTIPOCOMPROBANTE, _frmPago.metodoPagoClave, ciudad, _frmPago.txtNumCtaPago.Text,
                    _frmPago.cbxSerieOriginal.Text, _frmPago.cbxFolioOriginal.Text, CDate(_frmPago.txtFechaOriginal.Text).ToString("s"), CDbl(_frmPago.txtMontoOriginal.Text))
        Else
            ' Without the original-document data, Nothing and 0 are passed in those four
            ' positions.
            obj_Xml.agregarComprobante(
                     "3.2", cbxSerie.Text, txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"),
                     _frmPago.cbxFormaDePago.SelectedItem.ToString(), _frmPago.cbxCondicionesdePago.Text, Double.Parse(txtSubtotal.Text.Replace(_sim, "")), Double.Parse(txtDescuento.Text.Replace(_sim, "")), _frmDescuento.txtMotivoDescuento.Text.Limpiar,
                     _frmPago.txtTipoCambio.Text, _moneda, Double.Parse(txtTotal.Text.Replace(_sim, "")), _STRTIPOCOMPROBANTE, _frmPago.metodoPagoClave, ciudad, _frmPago.txtNumCtaPago.Text, Nothing, Nothing, Nothing, 0)
        End If

        With Clase
            ' The issuer RFC comes from application settings, not from the loaded company record.
            obj_Xml.agregarEmisor(My.Settings.RFCEmisor, .nombre.Limpiar)
            ' Limpiar is applied to the free-text address parts only; municipality, state, country
            ' and postal code go through as stored.
            obj_Xml.agregarDomicilioFiscal(.calle.Limpiar, .noexterior.Limpiar, .nointerior.Limpiar, .colonia.Limpiar, _
                                           .localidad.Limpiar, .referencia.Limpiar, .municipio, .estado,
                                           .pais, .codigopostal)
        End With

        'MODIFICACION PARA LA EXPEDIDO EN
        If chbSucursal.Checked = True Then
            ' The branch object is disposed when the block ends; if no branch is selected, no
            ' ExpedidoEn node is added.
            Using _clases As New clsSucursales
                If cbxSucursales.SelectedValue IsNot Nothing Then
                    _clases.obtener_datos(cbxSucursales.SelectedValue)
                    With _clases
                        obj_Xml.agregarExpedidoEn(.calle.Limpiar, .noExterior.Limpiar, .noInterior.Limpiar, .colonia,
                                                  .localidad, .referencia, .municipio, .estado, .pais, .codigoPostal)
                    End With
                End If
            End Using

        End If

        'Verificamos que se haya creado el comprobante
        If obj_Xml.MensajeError <> "" Then
            ' Any error from the nodes built so far skips all remaining XML steps; the header on
            ' claseComprobante has already been added.
            mensaje = obj_Xml.MensajeError
        Else
            'Recorremos todos los regimenes que tenga la empresa para agregarlo al comprobante
            For index As Integer = 0 To _dt.Rows.Count - 1
                ' Reads the "regimen" column row by row; an empty table adds no regime.
                obj_Xml.agregarRegimenFiscal(_dt.Rows(index).Item("regimen").ToString)
            Next

            'Creamos el receptor
            obj_Xml.agregarReceptor(_frmCliente.txtRFC.Text.Replace("-", "").Replace("_", "").Limpiar, _frmCliente.txtNombre.Text.LimpiarEsp())
            ' The receiver RFC above has hyphens and underscores removed, so "AAA-123_456" becomes
            ' "AAA123456", and the name goes through LimpiarEsp instead of Limpiar.
            obj_Xml.agregarDomicilioReceptor(_frmCliente.txtCalle.Text.Limpiar, _frmCliente.txtNoExt.Text.Limpiar, _frmCliente.txtNoInt.Text.Limpiar, _frmCliente.cbxColonia.Text,
                                             _frmCliente.cbxLocalidad.Text, _frmCliente.txtReferencia.Text, _frmCliente.cbxMunicipio.Text,
                                             _frmCliente.cbxEstado.Text, _frmCliente.txtPais.Text, _frmCliente.txtCP.Text)
            'Llamamos al metodo que ordena a agregar los conceptos o arituclos a facturar.
            Me.agregar_los_conceptos(obj_Xml, claseComprobante)

            ' Runs after the concepts have been added, keeping the order in which the code builds
            ' the document.
            Call Calcular_Impuesto(obj_Xml)
            'Verificamos si tiene retenciones o traslados locales
            If dgvImpuestosLocales.Rows.Count > 1 Then
                ' The local-tax block only runs when the grid holds more than one row, and the
                ' loop below skips the new-row placeholder.
                Dim _retTraslado As Double
                Dim _retLocal As Double
                ' These text totals convert implicitly; note that agregarImpuestosLocales receives
                ' the retentions before the transfers.
                _retTraslado = txtTrasladosLocales.Text
                _retLocal = txtRetencionesLocales.Text
                obj_Xml.agregarImpuestosLocales("1.0", _retLocal, _retTraslado)
                For Each ren As DataGridViewRow In dgvImpuestosLocales.Rows
                    If ren.IsNewRow = False Then
                        ' Type ID "1" marks a transfer, and any other value a retention; each row
                        ' is sent both to the XML and to claseComprobante with its loc_ID and
                        ' amount.
                        If ren.Cells("loc_tipoimpuestoID").Value.ToString = "1" Then  'TRASLADO
                            obj_Xml.agregarTrasladosLocales(ren.Cells("loc_nombre").Value.ToString.Limpiar, ren.Cells("loc_tasa").Value, ren.Cells("ric_importe").Value)
                            claseComprobante.agregar_impuestoLocal(ren.Cells("loc_ID").Value, ren.Cells("ric_importe").Value)
                        Else 'RETENCION
                            obj_Xml.agregarRetencionesLocales(ren.Cells("loc_nombre").Value.ToString.Limpiar, ren.Cells("loc_tasa").Value, ren.Cells("ric_importe").Value)
                            claseComprobante.agregar_impuestoLocal(ren.Cells("loc_ID").Value, ren.Cells("ric_importe").Value)
                        End If
                    End If
                Next
            End If

            'Verificamos si el diccionario de complementos contiene el key del nombre del complemento
            If Complemento.ContainsKey("Donatarias") Then

                ' The new instance is replaced at once by the form stored in Complemento, and its
                ' pipe-separated key must hold at least four fields, or indexing throws out of
                ' this method; only the fourth field is cleaned.
                Dim _classDoanatarias As New frmCFDIDonatarias
                _classDoanatarias = CType(Complemento("Donatarias"), frmCFDIDonatarias)
                Dim _Donatarias As String() = _classDoanatarias.claveDonatarias.Split("|")
                obj_Xml.agregarDonatarias(_Donatarias(0), _Donatarias(1), _Donatarias(2), _Donatarias(3).Limpiar)

            End If

            ' The first two fields form the airline node, and the remaining fields are read in
            ' pairs as extra charges.
            If Complemento.ContainsKey("Aerolineas") Then
                Dim _classAerolineas As New frmAerolineas
                _classAerolineas = CType(Complemento("Aerolineas"), frmAerolineas)
                Dim _Aerolineas As String() = _classAerolineas._cadenaOriginal.Split("|")
                obj_Xml.agregarAerolineas(_Aerolineas(0), _Aerolineas(1))
                If _Aerolineas.Length > 2 Then
                    ' The total of the other charges is taken from the form's lbxImporte text, not
                    ' summed from the pairs.
                    obj_Xml.agregarOtrosCargos(_classAerolineas.lbxImporte.Text)
                    ' With six fields the loop runs to 4, giving charges (2,3) and (4,5); with
                    ' five fields it runs to 3, so only (2,3) is added and field 4 is ignored.
                    For i As Integer = 2 To _Aerolineas.Length - 2 Step 2
                        obj_Xml.agregarCargo(_Aerolineas(i), _Aerolineas(i + 1))
                    Next
                End If
            End If

            If Complemento.ContainsKey("Turista") Then
                Dim _classTurista As New frmTurista
                _classTurista = CType(Complemento("Turista"), frmTurista)
                Dim _Turista As String() = _classTurista._cadenaOriginal.Split("|")
                ' Needs nine fields: 0 to 2 for the tourist node and 3 to 8 for the transit data.
                obj_Xml.agregarTurista(_Turista(0), _Turista(1), _Turista(2))
                obj_Xml.agregarDatosTransito(_Turista(3), _Turista(4), _Turista(5), _Turista(6), _Turista(7), _Turista(8))
            End If


            If Complemento.ContainsKey("Divisas") Then
                Dim _classDivisas As New frmdivisas
                _classDivisas = CType(Complemento("Divisas"), frmdivisas)
                Dim _Divisas As String() = _classDivisas._CadenaOrinal.Split("|")
                ' The second field is lowercased before it is added.
                obj_Xml.agregarDivisas(_Divisas(0), _Divisas(1).ToLower)
            End If

            If Complemento.ContainsKey("Folio") Then
                Dim _classFolio As New frmFolio
                _classFolio = CType(Complemento("Folio"), frmFolio)
                Dim _Folios As String() = _classFolio._CadenaOriginal.Split("|")
                ' The first two fields go to the fiscal registration node.
                obj_Xml.agregarRegistroFiscal(_Folios(0), _Folios(1))
            End If

            If Complemento.ContainsKey("ConsumoCombustible") Then
                Dim _classFolio As New frmconsumoCombustible
                _classFolio = CType(Complemento("ConsumoCombustible"), frmconsumoCombustible)
                Dim _Folios As String() = _classFolio._cadenaOriginal.Split("|")
                ' Needs seventeen fields: 0 to 4 for the fuel-consumption header, 5 to 13 for its
                ' concept, and 14 to 16 for the determinado node.
                obj_Xml.agregarConsumoCombustibles(_Folios(0), _Folios(1), _Folios(2), _Folios(3), _Folios(4))
                obj_Xml.agregarConceptoConsumoCombustibles(_Folios(5), _Folios(6), _Folios(7), _Folios(8), _Folios(9), _Folios(10), _Folios(11), _Folios(12), _Folios(13))
                obj_Xml.agregarDeterminado(_Folios(14), _Folios(15), _Folios(16))
            End If


            If Complemento.ContainsKey("Vales") Then

                Dim _classVales As New frmValesDeDespensa
                _classVales = CType(Complemento("Vales"), frmValesDeDespensa)
                Dim _Vales As String() = _classVales._CadenaOriginal.Split("|")
                ' Needs twelve fields: 0 to 4 for the vouchers header and 5 to 11 for a single
                ' concept.
                obj_Xml.agregarValesDespensa(_Vales(0), _Vales(1), _Vales(2), _Vales(3), _Vales(4))
                obj_Xml.agregarConceptoValesDespensa(_Vales(5), _Vales(6), _Vales(7), _Vales(8), _Vales(9), _Vales(10), _Vales(11))
            End If

            If Complemento.ContainsKey("Leyendas") Then
                Dim _classLeyendas As New frmleyendas
                _classLeyendas = CType(Complemento("Leyendas"), frmleyendas)
                Dim _Divisas As String() = _classLeyendas._CadenaOrinal.Split("|")
                ' Field 0 goes to the legends container, and fields 1 to 3 form one legend.
                obj_Xml.agregarLeyendasFiscales(_Divisas(0))
                obj_Xml.agregarLeyenda(_Divisas(1), _Divisas(2), _Divisas(3))
            End If

            If Complemento.ContainsKey("Detallista") Then
                Dim _classLeyendas As New frmDetallista
                _classLeyendas = CType(Complemento("Detallista"), frmDetallista)
                Dim _Divisas As String() = _classLeyendas.CadenaOriginal.Split("|")

                ' Besides the fixed literals, the retail complement reads fields 0 and 2 to 9 from
                ' the form's string; field 1 is not used.
                obj_Xml.agregarDetallista("", "1.3.1", "AMC8.1", "ORIGINAL")
                obj_Xml.agregarRequestForPaymentIdentification(_Divisas(0))
                obj_Xml.agregarSpecialInstruction("ZZZ", "PESO")
                obj_Xml.agregarOrderIdentification("ON", _Divisas(2), _Divisas(3))
                obj_Xml.agregarAdditionalInformation("ACE", "1")
                obj_Xml.agregarDeliveryNote(_Divisas(4), _Divisas(5))
                obj_Xml.agregarBuyer(_Divisas(6), _Divisas(7))
                obj_Xml.agregarSeller(_Divisas(8), "SELLER_ASSIGNED_IDENTIFIER_FOR_A_PARTY", _Divisas(9))
                ' The global allowance percentage is parsed from the discount form with CDbl, so
                ' an empty box throws.
                obj_Xml.agregarAllowanceCharge("ALLOWANCE_GLOBAL", "OFF_INVOICE", "", "AJ", "INVOICE_VALUE", CDbl(_frmDescuento.txtPorcentaje.Text))

                ' The loop stops before the new-row placeholder (if adding rows is on), and x is the
                ' zero-based line number.
                For x As Integer = 0 To dgvProductos.Rows.Count - If(dgvProductos.AllowUserToAddRows, 2, 1)
                    With dgvProductos.Rows(x)
                        obj_Xml.agregarLineItem("SimpleInvoiceLineItemType", x, .Cells("ColCodigo").FormattedValue.ToString)
                        obj_Xml.agregarLineItemAlternateTradeItemIdentification(.Cells("ColCodigo").FormattedValue.ToString, "BUYER_ASSIGNED")
                        obj_Xml.agregarLineItemTradeItemDescription("ES", .Cells("ColDescripcion").Value.ToString)
                        obj_Xml.agregarLineItemInvoicedQuantity(CDbl(.Cells("ColCantidad").FormattedValue.ToString), "NA")
                        ' The gross and net price both come from the same price cell, so the two
                        ' values are always equal.
                        obj_Xml.agregarLineItemGrossPrice(CDbl(.Cells("ColPrecio").FormattedValue))
                        obj_Xml.agregarLineItemNetPrice(CDbl(.Cells("ColPrecio").FormattedValue))
                        ' The line amount is passed twice from the same amount cell.
                        obj_Xml.agregarLineItemTotalLineAmount(CDbl(.Cells("ColImporte").FormattedValue), CDbl(.Cells("ColImporte").FormattedValue))
                    End With
                Next
                ' The total amount uses the net subtotal, the allowance total the discount.
                obj_Xml.agregarTotalAmount(CDbl(txtSubtotalNeto.Text))
                ' The allowance total uses the discount text with the _sim symbol removed, as in
                ' the Comprobante node.
                obj_Xml.agregarTotalAllowanceCharge("ALLOWANCE", "AJ", Double.Parse(txtDescuento.Text.Replace(_sim, "")))

            End If

            If Complemento.ContainsKey("VehiculosUsados") Then
                ' Any failure here, including fewer than 14 fields, stops the invoice with its error.
                Try
                    Dim _classVehiculos As New frmVehiculosUsados
                    _classVehiculos = CType(Complemento("VehiculosUsados"), frmVehiculosUsados)
                    Dim _Vehiculos As String() = _classVehiculos._cadenaOriginal.Split("|")
                    obj_Xml.agregarVehiculoUsados(_Vehiculos(0), _Vehiculos(1), _Vehiculos(2), _Vehiculos(3), _Vehiculos(4), _Vehiculos(5), _Vehiculos(6), _Vehiculos(7), _Vehiculos(8), _Vehiculos(9), _Vehiculos(10), _Vehiculos(11), _Vehiculos(12), _Vehiculos(13))
                Catch ex As Exception
                    ' Cleanup is repeated here because this early return skips the disposal at the
                    ' end of the method.
                    Clase.Dispose()
                    _clsCliente.Dispose()
                    _dt.Dispose()
                    Return ex.Message
                End Try

            End If

#Region "SECCION DE ADDENDA"

            'AGREGAMOS LA SECCION DE ADDENDA
            Dim _addenda As String = ""
            ' _strAddendas holds "value|type": "X|Y" produces proveedor tipoAddenda="Y" and
            ' addenda valor="X".
            If _Addendas = True Then
                Using sww As New StringWriter()
                    Using xmlW As New XmlTextWriter(sww)
                        xmlW.WriteStartElement("cfdi:Addenda")
                        xmlW.WriteStartElement("proveedor")
                        xmlW.WriteAttributeString("tipoAddenda", _strAddendas.Split("|")(1).ToString)
                        xmlW.WriteEndElement()
                        xmlW.WriteStartElement("addenda")
                        xmlW.WriteAttributeString("valor", _strAddendas.Split("|")(0).ToString)
                        xmlW.WriteEndElement()
                        xmlW.WriteEndElement()
                        xmlW.Flush()
                        xmlW.Close()
                    End Using
                    ' _addenda accumulates text across both blocks, so when both apply, the second
                    ' AgregarAddenda call receives this fragment followed by the provider one.
                    _addenda &= sww.ToString()
                    obj_Xml.AgregarAddenda(_addenda)
                End Using
            End If
            ' Triggers when either the provider number or the order number is filled in; the other
            ' element is then written empty.
            If txtNoProv.Text <> "" Or txtOrdComp.Text <> "" Then
                Using sww As New StringWriter()
                    Using xmlW As New XmlTextWriter(sww)
                        xmlW.WriteStartElement("cfdi:Addenda")
                        xmlW.WriteStartElement("SellevelControl")
                        xmlW.WriteStartElement("NumProveedor")
                        xmlW.WriteValue(txtNoProv.Text)
                        xmlW.WriteEndElement()
                        xmlW.WriteStartElement("NumPedido")
                        xmlW.WriteValue(txtOrdComp.Text)
                        xmlW.WriteEndElement()
                        xmlW.WriteEndElement()
                        xmlW.WriteEndElement()
                        xmlW.Flush()
                        xmlW.Close()
                    End Using
                    _addenda &= sww.ToString()
                    obj_Xml.AgregarAddenda(_addenda)
                End Using
            End If
            'TERMINA LA SECCION DE ADDENDA
#End Region
            If obj_Xml.MensajeError = "" Then
                ' Signing runs only when no error was reported and after every node and addenda
                ' has been added, using the company's Base64 key and its password.
                obj_Xml.generaXMLBase64(Clase.llaveBase64, Clase.clavellave)
                If obj_Xml.MensajeError = "" Then
                    mensaje = ""
                Else
                    mensaje = obj_Xml.MensajeError
                End If
            Else
                mensaje = obj_Xml.MensajeError
            End If
            ' Reached only on the error-free path; fecha = Nothing resets the local to DateTime's
            ' default value before a forced collection.
            Clase.Dispose()
            _clsCliente.Dispose()
            _dt.Dispose()
            fecha = Nothing
            GC.Collect()
        End If
#End Region

        ' An empty string means the XML was generated; any other value is the error text to show.
        Return mensaje

    End Function

End Class
End Namespace
