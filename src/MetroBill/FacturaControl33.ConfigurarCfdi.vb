Namespace MetroBill
Partial Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds one invoice in two places at once: the header goes into claseComprobante and the full
    ''' XML, signed at the end, into obj_Xml. Values are read from this control and from the client,
    ''' payment and discount dialogs. Returns an empty string on success, or the error text that
    ''' obj_Xml or the vehicles complement reported. Exceptions raised elsewhere, such as a failed
    ''' number conversion, reach the caller.
    ''' </summary>
    Public Function Configurar_CFDI(ByVal obj_Xml As RVCFDI.GeneraCFDI, ByVal claseComprobante As clsEvlaFen) As String
        Dim retVal As String

        Dim obj_Empresa As New clsEmpresas
        Dim obj_Cliente As New clsCliente
        Dim tblRegimenes As New DataTable

        ' The dialogs are created here if needed because later steps read their fields even when
        ' the user never opened them. A dialog created here supplies only its default values.
        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo
        End If
        If _frmDescuento Is Nothing Then
            _frmDescuento = New frmDescuento
        End If
        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago
        End If

        ' The exchange rate is passed on as text, exactly as typed in the payment dialog.
        Dim tc = _frmPago.txtTipoCambio.Text
        ' The date comes from one picker and the time of day from another. For example, 2 March
        ' from dtpFecha and 14:30:00 from dtpHora give "…-03-02T14:30:00" in the later format
        ' strings.
        Dim dFechaHora As DateTime = Me.dtpFecha.Value.Date + Me.dtpHora.Value.TimeOfDay

        Dim propina As Double = 0

        ' The tip text is converted to Double implicitly. When no tip is included it stays 0.
        If _incluyePropina = True Then
            propina = txtPropinas.Text
        End If


        Dim observaciones As String = txtObservacion.Text
        ' With the order fields visible, the provider number, order number and tip are put in
        ' front of the notes. For example, "123", "A9", tip 15.5 and notes "Hola" give
        ' "[123|A9|15.5]Hola".
        If txtOrdComp.Visible = True Then
            observaciones = "[" + txtNoProv.Text + "|" + txtOrdComp.Text + "|" + propina.ToString + "]" + txtObservacion.Text
        End If

        ' The user ID falls back to 1 whenever the UsuarioID setting is zero or negative.
        Dim usuario As Integer = 1
        If My.Settings.UsuarioID > 0 Then
            usuario = My.Settings.UsuarioID
        End If


        ' The two calls match except that the branch version also passes the selected branch as
        ' its last argument.
        If Me.chbSucursal.Checked Then

            claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text, _
                                               dFechaHora.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, usuario, _
                                               _frmPago.cbxFormaDePago.SelectedItem.ToString, _
                                               _frmPago.cbxCondicionesdePago.SelectedValue.ToString, _
                                               _frmPago.cbxMetodoDePago.SelectedValue, 1, Me.cbxTipoDeComprobante.SelectedValue, _
                                               CType(_frmPago.cbxBanco.SelectedValue, Integer), txtSubtotal.Text, txtDescuento.Text, _
                                               _frmDescuento.txtMotivoDescuento.Text, txtTotal.Text, True, observaciones, _
                                               tc, _frmPago.cbxMoneda.SelectedValue.ToString, cbxSucursales.SelectedValue)

        Else

            claseComprobante.agrega_encabezado(3.2, cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text, _
                                               dFechaHora.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, usuario, _
                                               _frmPago.cbxFormaDePago.SelectedItem.ToString, _
                                               _frmPago.cbxCondicionesdePago.SelectedValue.ToString, _
                                               _frmPago.cbxMetodoDePago.SelectedValue, 1, Me.cbxTipoDeComprobante.SelectedValue, _
                                               CType(_frmPago.cbxBanco.SelectedValue, Integer), txtSubtotal.Text, txtDescuento.Text, _
                                               _frmDescuento.txtMotivoDescuento.Text, txtTotal.Text, True, observaciones, _
                                               tc, _frmPago.cbxMoneda.SelectedValue.ToString)

        End If

        ' The fiscal regimes are loaded before the company data. The loop after the first error
        ' check adds one regime per row.
        tblRegimenes = obj_Empresa.obtener_regimenes(cbxEmpresa.SelectedValue.ToString, True)
        obj_Empresa.obtener_datos(cbxEmpresa.SelectedValue)
        ' The company's certificate is attached to the XML before any comprobante data.
        obj_Xml.agregarCertificadoBase64(obj_Empresa.certificadoBase64)

        ' The municipality and state are joined into the place of issue, for example "Monterrey,
        ' Nuevo León", and passed to agregarComprobante.
        Dim municipioEstado As String = obj_Empresa.municipio + ", " + obj_Empresa.estado

        ' DECLARAR VARIABLES PARA LOS DATOS DEL CLIENTE, EMPRESAS Y LISTA DE CONCEPTOS
        ' OBTENER DATOS DEL ID ARCHIVO CON EL METODO OBTENER_DATOS DE LAS CLASES
        ' CONTRUIR EL COMPROBANTE EN LA CADENA DE TEXTO XML
        Dim moneda As String = ""


        ' The currency name shown in the payment dialog is mapped to a three-letter code. Any
        ' other text produces an empty code.
        Select Case _frmPago.cbxMoneda.Text
            Case "Peso"
                moneda = "MXN"
            Case "Dólar"
                moneda = "USD"
            Case "Euro"
                moneda = "EUR"
            Case Else
                moneda = ""
        End Select

        ' When GroupBox1 is enabled, the series, folio, date and amount of the original invoice
        ' are sent as well. The date is reformatted with "s", and the amount text must convert
        ' with CDbl. Otherwise Nothing and 0 are sent in their place.
        If _frmPago.GroupBox1.Enabled = True Then
            obj_Xml.agregarComprobante("3.2", cbxSerie.Text, txtFolio.Text, dFechaHora.ToString("yyyy-MM-ddTHH:mm:ss"), _
                                       _frmPago.cbxFormaDePago.SelectedItem.ToString, _
                                       _frmPago.cbxCondicionesdePago.Text, Double.Parse(txtSubtotal.Text.Replace(_sim, "")), _
                                       Double.Parse(txtDescuento.Text.Replace(_sim, "")), _
                                       Limpiar(_frmDescuento.txtMotivoDescuento.Text), _frmPago.txtTipoCambio.Text, _
                                       moneda, Double.Parse(txtTotal.Text.Replace(_sim, "")), _STRTIPOCOMPROBANTE, _
                                       _frmPago.metodoPagoClave(), municipioEstado, _frmPago.txtNumCtaPago.Text, _frmPago.cbxSerieOriginal.Text, _
                                       _frmPago.cbxFolioOriginal.Text, CDate(_frmPago.txtFechaOriginal.Text).ToString("s"), CDbl(_frmPago.txtMontoOriginal.Text))
        Else
            ' The subtotal, discount and total texts have _sim removed before Double.Parse. Any
            ' other non-numeric character would make Parse throw.
            obj_Xml.agregarComprobante("3.2", cbxSerie.Text, txtFolio.Text, dFechaHora.ToString("yyyy-MM-ddTHH:mm:ss"), _
                           _frmPago.cbxFormaDePago.SelectedItem.ToString, _
                           _frmPago.cbxCondicionesdePago.Text, Double.Parse(txtSubtotal.Text.Replace(_sim, "")), _
                           Double.Parse(txtDescuento.Text.Replace(_sim, "")), _
                           Limpiar(_frmDescuento.txtMotivoDescuento.Text), _frmPago.txtTipoCambio.Text, _
                           moneda, Double.Parse(txtTotal.Text.Replace(_sim, "")), _STRTIPOCOMPROBANTE, _
                           _frmPago.metodoPagoClave(), municipioEstado, _frmPago.txtNumCtaPago.Text, _
                           Nothing, Nothing, Nothing, 0)
        End If


        With obj_Empresa
            ' The issuer RFC comes from the RFCEmisor setting, not from the company record loaded
            ' above.
            obj_Xml.agregarEmisor(My.Settings.RFCEmisor, Limpiar(.nombre))
            ' Limpiar is applied to street, numbers, colony, locality and reference. Municipality,
            ' state, country and postal code are passed as stored.
            obj_Xml.agregarDomicilioFiscal(Limpiar(.calle), Limpiar(.noexterior), Limpiar(.nointerior), Limpiar(.colonia), Limpiar(.localidad), Limpiar(.referencia), .municipio, .estado, .pais, .codigopostal)
        End With

        ' The "issued at" address is added only when the branch box is checked and a branch is
        ' selected. If none is selected, the XML has no such node.
        If Me.chbSucursal.Checked Then
            Using sucursal As New clsSucursales
                If Not cbxSucursales.SelectedValue Is Nothing Then

                    sucursal.obtener_datos(CType(cbxSucursales.SelectedValue, Integer))

                    With sucursal
                        obj_Xml.agregarExpedidoEn(Limpiar(.calle), Limpiar(.noExterior), Limpiar(.noInterior), .colonia, .localidad, .referencia, .municipio, .estado, .pais, .codigoPostal)
                    End With

                End If
            End Using
        End If

        ' This is the first error checkpoint. If any earlier add set MensajeError, the method
        ' stops before regimes, receiver and concepts are added. It releases its objects here
        ' because it returns early.
        If Not obj_Xml.MensajeError = "" Then
            retVal = obj_Xml.MensajeError
            obj_Empresa.Dispose()
            obj_Cliente.Dispose()
            tblRegimenes.Dispose()
            Return retVal
        End If

        For Rv As Integer = 0 To (tblRegimenes.Rows.Count - 1)
            obj_Xml.agregarRegimenFiscal(tblRegimenes.Rows(Rv)("regimen").ToString)
        Next Rv

        ' The receiver RFC has "-" and "_" stripped, so "ABC-010101_XYZ" becomes "ABC010101XYZ".
        ' The name goes through LimpiarEsp rather than Limpiar.
        obj_Xml.agregarReceptor(Limpiar(_frmCliente.txtRFC.Text.Replace("-", "").Replace("_", "")), _
                                LimpiarEsp(_frmCliente.txtNombre.Text))

        obj_Xml.agregarDomicilioReceptor(Limpiar(_frmCliente.txtCalle.Text), _
                                         Limpiar(_frmCliente.txtNoExt.Text), _
                                         Limpiar(_frmCliente.txtNoInt.Text), _frmCliente.cbxColonia.Text, _
                                         _frmCliente.cbxLocalidad.Text, _frmCliente.txtReferencia.Text, _
                                         _frmCliente.cbxMunicipio.Text, _frmCliente.cbxEstado.Text, _
                                         _frmCliente.txtPais.Text, _frmCliente.txtCP.Text)


        ' The concepts are added first and the taxes calculated second. The taxes are computed on
        ' obj_Xml after the concepts are in.
        agregar_los_conceptos(obj_Xml, claseComprobante)
        Calcular_Impuesto(obj_Xml)

        ' The local-tax totals are taken from the text boxes, which calcular_impuestos_locales
        ' fills, not summed from the grid here.
        Dim TotalTrasladosLocales As Double = CType(txtTrasladosLocales.Text, Double)
        Dim TotalRetencionesLocales As Double = CType(txtRetencionesLocales.Text, Double)
        obj_Xml.agregarImpuestosLocales("1.0", TotalRetencionesLocales, TotalTrasladosLocales)

        ' Each grid row except the blank new row is sent. Type ID "1" is a transferred tax and any
        ' other value is a withholding. Both kinds are also recorded in claseComprobante by
        ' catalog ID and amount.
        For Each rowImpuesto As DataGridViewRow In dgvImpuestosLocales.Rows
            If rowImpuesto.IsNewRow = False Then

                If rowImpuesto.Cells("loc_tipoimpuestoID").Value.ToString = "1" Then
                    obj_Xml.agregarTrasladosLocales(Limpiar(rowImpuesto.Cells("loc_nombre").Value.ToString), CDbl(rowImpuesto.Cells("loc_tasa").Value), CDbl(rowImpuesto.Cells("ric_importe").Value))
                    claseComprobante.agregar_impuestoLocal(CType(rowImpuesto.Cells("loc_ID").Value, Integer), CDbl(rowImpuesto.Cells("ric_importe").Value))
                Else
                    obj_Xml.agregarRetencionesLocales(Limpiar(rowImpuesto.Cells("loc_nombre").Value.ToString), CDbl(rowImpuesto.Cells("loc_tasa").Value), CDbl(rowImpuesto.Cells("ric_importe").Value))
                    claseComprobante.agregar_impuestoLocal(CType(rowImpuesto.Cells("loc_ID").Value, Integer), CDbl(rowImpuesto.Cells("ric_importe").Value))
                End If

            End If
        Next

        ' Complemento maps a name to the dialog that captured it. Each dialog exposes a
        ' pipe-delimited string whose fields are read by position, so the order of the fields must
        ' match the indexes used below.
        If Complemento.ContainsKey("Donatarias") Then

            Dim frmDona As New frmCFDIDonatarias
            frmDona = DirectCast(Complemento.Item("Donatarias"), frmCFDIDonatarias)
            Dim CadenaOriginal As String = frmDona.claveDonatarias
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarDonatarias(Arreglo(0), Arreglo(1), Arreglo(2), Limpiar(Arreglo(3)))
        End If

        If Complemento.ContainsKey("Aerolineas") Then

            Dim frmAeroLinea As New frmAerolineas
            frmAeroLinea = DirectCast(Complemento.Item("Aerolineas"), frmAerolineas)
            Dim CadenaOriginal As String = frmAeroLinea._cadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            ' After the first two fields, the rest come in code/amount pairs. For example,
            ' "X|100|A|10|B|20" adds the charges (A,10) and (B,20), and the other-charges total
            ' comes from lbxImporte.
            obj_Xml.agregarAerolineas(Arreglo(0), CDbl(Arreglo(1)))

            If Arreglo.Length > 2 Then
                obj_Xml.agregarOtrosCargos(CDbl(frmAeroLinea.lbxImporte.Text))
                For I As Integer = 2 To Arreglo.Length - 2 Step 2
                    obj_Xml.agregarCargo(Arreglo(I), CDbl(Arreglo(I + 1)))
                Next
            End If


        End If

        ' The tourist string needs at least nine fields: three for the tourist and six for the
        ' transit data.
        If Complemento.ContainsKey("Turista") Then

            Dim frmTursita As New frmTurista
            frmTursita = DirectCast(Complemento.Item("Turista"), frmTurista)
            Dim CadenaOriginal As String = frmTursita._cadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarTurista(Arreglo(0), Arreglo(1), Arreglo(2))

            obj_Xml.agregarDatosTransito(Arreglo(3), Arreglo(4), Arreglo(5), Arreglo(6), Arreglo(7), Arreglo(8))
        End If

        If Complemento.ContainsKey("Divisas") Then

            Dim frmDivisa As New frmdivisas
            frmDivisa = DirectCast(Complemento.Item("Divisas"), frmdivisas)
            Dim CadenaOriginal As String = frmDivisa._CadenaOrinal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            ' The second field is lowercased before it is sent.
            obj_Xml.agregarDivisas(Arreglo(0), Arreglo(1).ToLower)
        End If

        If Complemento.ContainsKey("Folio") Then

            Dim frmFolioFiscal As New frmFolio
            frmFolioFiscal = DirectCast(Complemento.Item("Folio"), frmFolio)
            Dim CadenaOriginal As String = frmFolioFiscal._CadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarRegistroFiscal(Arreglo(0), Arreglo(1))


        End If

        ' The fuel string is read up to index 16. Fields 3, 4, 9, 12, 13, 15 and 16 must convert
        ' with CDbl.
        If Complemento.ContainsKey("ConsumoCombustible") Then

            Dim frmconsumoCombustibles As New frmconsumoCombustible
            frmconsumoCombustibles = DirectCast(Complemento.Item("ConsumoCombustible"), frmconsumoCombustible)
            Dim CadenaOriginal As String = frmconsumoCombustibles._cadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarConsumoCombustibles(Arreglo(0), Arreglo(1), Arreglo(2), CDbl(Arreglo(3)), CDbl(Arreglo(4)))

            obj_Xml.agregarConceptoConsumoCombustibles(Arreglo(5), Arreglo(6), Arreglo(7), Arreglo(8), CDbl(Arreglo(9)), Arreglo(10), Arreglo(11), CDbl(Arreglo(12)), CDbl(Arreglo(13)))
            obj_Xml.agregarDeterminado(Arreglo(14), CDbl(Arreglo(15)), CDbl(Arreglo(16)))

        End If

        ' The voucher string is read up to index 11, and fields 4 and 11 are converted to Double.
        If Complemento.ContainsKey("Vales") Then

            Dim frmVale As New frmValesDeDespensa
            frmVale = DirectCast(Complemento.Item("Vales"), frmValesDeDespensa)
            Dim CadenaOriginal As String = frmVale._CadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarValesDespensa(Arreglo(0), Arreglo(1), Arreglo(2), Arreglo(3), CDbl(Arreglo(4)))
            obj_Xml.agregarConceptoValesDespensa(Arreglo(5), Arreglo(6), Arreglo(7), Arreglo(8), Arreglo(9), Arreglo(10), CDbl(Arreglo(11)))

        End If

        ' The first field goes to the fiscal-legends node and the next three to a single legend.
        If Complemento.ContainsKey("Leyendas") Then

            Dim frmLeyendas As New frmleyendas
            frmLeyendas = DirectCast(Complemento.Item("Leyendas"), frmleyendas)
            Dim CadenaOriginal As String = frmLeyendas._CadenaOrinal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            obj_Xml.agregarLeyendasFiscales(Arreglo(0))

            obj_Xml.agregarLeyenda(Arreglo(1), Arreglo(2), Arreglo(3))

        End If

        If Complemento.ContainsKey("Detallista") Then

            Dim frmDetallista As New frmDetallista
            frmDetallista = DirectCast(Complemento.Item("Detallista"), frmDetallista)
            Dim CadenaOriginal As String = frmDetallista.CadenaOriginal
            Dim Arreglo() As String = CadenaOriginal.Split("|")
            ' Most retail values are fixed literals. Only some positions of the string are used: 0
            ' and 2 to 9.
            obj_Xml.agregarDetallista("", "1.3.1", "AMC8.1", "ORIGINAL")

            obj_Xml.agregarRequestForPaymentIdentification(Arreglo(0))
            obj_Xml.agregarSpecialInstruction("ZZZ", "PESO")
            obj_Xml.agregarOrderIdentification("ON", Arreglo(2), Arreglo(3))
            obj_Xml.agregarAdditionalInformation("ACE", "1")
            obj_Xml.agregarDeliveryNote(Arreglo(4), Arreglo(5))
            obj_Xml.agregarBuyer(Arreglo(6), Arreglo(7))
            obj_Xml.agregarSeller(Arreglo(8), "SELLER_ASSIGNED_IDENTIFIER_FOR_A_PARTY", Arreglo(9))
            ' The global allowance uses the discount dialog's percentage text, which must convert
            ' with CDbl.
            obj_Xml.agregarAllowanceCharge("ALLOWANCE_GLOBAL", "OFF_INVOICE", "", "AJ", "INVOICE_VALUE", CDbl(_frmDescuento.txtPorcentaje.Text))

            For I As Integer = 0 To dgvProductos.Rows.Count - 2
                With dgvProductos.Rows(I)

                    obj_Xml.agregarLineItem("SimpleInvoiceLineItemType", I, .Cells("ColCodigo").FormattedValue.ToString)
                    obj_Xml.agregarLineItemAlternateTradeItemIdentification(.Cells("ColCodigo").FormattedValue.ToString, "BUYER_ASSIGNED")
                    obj_Xml.agregarLineItemTradeItemDescription("ES", .Cells("ColDescripcion").Value.ToString)
                    obj_Xml.agregarLineItemInvoicedQuantity(CDbl(.Cells("ColCantidad").FormattedValue.ToString), "NA")
                    obj_Xml.agregarLineItemGrossPrice(CDbl(.Cells("ColPrecio").FormattedValue))
                    obj_Xml.agregarLineItemNetPrice(CDbl(.Cells("ColPrecio").FormattedValue))
                    obj_Xml.agregarLineItemTotalLineAmount(CDbl(.Cells("ColImporte").FormattedValue), CDbl(.Cells("ColImporte").FormattedValue))

                End With
            Next

            ' The total amount is the net subtotal, and the allowance total is the discount with
            ' _sim removed.
            obj_Xml.agregarTotalAmount(CDbl(txtSubtotalNeto.Text))
            obj_Xml.agregarTotalAllowanceCharge("ALLOWANCE", "AJ", Double.Parse(txtDescuento.Text.Replace(_sim, "")))
        End If


        If Complemento.ContainsKey("VehiculosUsados") Then

            ' Only this complement is wrapped in a Try. A bad field here becomes the returned
            ' message instead of an exception, after releasing the same objects as the early
            ' return.
            Try

                Dim frmdatosVehiculos As New frmVehiculosUsados
                frmdatosVehiculos = DirectCast(Complemento.Item("VehiculosUsados"), frmVehiculosUsados)
                Dim CadenaOriginal As String = frmdatosVehiculos._cadenaOriginal
                Dim Arreglo() As String = CadenaOriginal.Split("|")
                obj_Xml.agregarVehiculoUsados(Arreglo(0), CDbl(Arreglo(1)), CDbl(Arreglo(2)),
                                              Arreglo(3), Arreglo(4), Arreglo(5), Arreglo(6),
                                              Arreglo(7), Arreglo(8), Arreglo(9), CDbl(Arreglo(10)),
                                              Arreglo(11), Arreglo(12), Arreglo(13))
            Catch ex As Exception
                obj_Empresa.Dispose()
                obj_Cliente.Dispose()
                tblRegimenes.Dispose()
                Return ex.Message
            End Try

        End If

        Dim addenda As String = ""

        ' This writes <cfdi:Addenda><proveedor tipoAddenda=…/><addenda valor=…/></cfdi:Addenda>.
        ' The second pipe field of _strAddendas is the type and the first is the value.
        If _Addendas = True Then
            Using sr As IO.StringWriter = New IO.StringWriter, wr As Xml.XmlTextWriter = New Xml.XmlTextWriter(sr)

                wr.WriteStartElement("cfdi:Addenda")
                wr.WriteStartElement("proveedor")
                wr.WriteAttributeString("tipoAddenda", _strAddendas.Split("|")(1).ToString)
                wr.WriteEndElement()
                wr.WriteStartElement("addenda")
                wr.WriteAttributeString("valor", _strAddendas.Split("|")(0).ToString)
                wr.WriteEndElement()
                wr.WriteEndElement()
                wr.Flush()
                wr.Close()
                addenda = addenda + sr.ToString
                obj_Xml.AgregarAddenda(addenda)
            End Using

        End If


        ' The variable addenda accumulates text. When both addendas apply, this second
        ' AgregarAddenda call receives the first fragment followed by this one.
        If txtNoProv.Text <> "" Or txtOrdComp.Text <> "" Then
            Using sr As IO.StringWriter = New IO.StringWriter, wr As Xml.XmlTextWriter = New Xml.XmlTextWriter(sr)

                wr.WriteStartElement("cfdi:Addenda")
                wr.WriteStartElement("SellevelControl")
                wr.WriteStartElement("NumProveedor")
                wr.WriteValue(txtNoProv.Text)
                wr.WriteEndElement()
                wr.WriteStartElement("NumPedido")
                wr.WriteValue(txtOrdComp.Text)
                wr.WriteEndElement()
                wr.WriteEndElement()
                wr.WriteEndElement()
                wr.Flush()
                wr.Close()
                addenda = addenda + sr.ToString
                obj_Xml.AgregarAddenda(addenda)
            End Using

        End If

        ' The XML is signed with the company key and key password only if no error is pending. The
        ' result of signing is read back through MensajeError.
        If obj_Xml.MensajeError = "" Then
            obj_Xml.generaXMLBase64(obj_Empresa.llaveBase64, obj_Empresa.clavellave)
            If obj_Xml.MensajeError = "" Then
                retVal = ""
            Else
                retVal = obj_Xml.MensajeError
            End If
        Else
            retVal = obj_Xml.MensajeError
        End If
        ' These three objects are released on the normal path as well as on both early returns.
        obj_Empresa.Dispose()
        obj_Cliente.Dispose()
        tblRegimenes.Dispose()

        dFechaHora = Nothing

        System.GC.Collect()
        Return retVal
    End Function



End Class
End Namespace
