' Builds a constructor-contract invoice (CFDI) from this user control and its helper forms.
' Choosing a company loads its series, reloads the company, enables or disables saving, and
' refreshes the client and branch lists. Configurar_CFDI gathers data from the works form, payment
' form, client form and deductions grid. It feeds that data both to the voucher record object and
' to the XML generator, then returns "" on success or the generator's error text. The remaining
' helpers open the payment and works dialogs, switch labels between advance and estimate mode, and
' add or remove rows in the deductions and other-expenses grids.
Imports MetroBill.sp

Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs only when an item is selected and _estaLlenando is not set, so filling the combo
    ''' programmatically does not trigger a reload.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then

            ' Also requires a non-null SelectedValue before loading series, company data and
            ' clients; the branch loading further down runs whenever the outer guard passes.
            If Not cbxEmpresa.SelectedValue Is Nothing And cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then
                Using empresa As New clsEmpresas
                    empresa.colocar_series(cbxEmpresa.SelectedValue.ToString, Me.cbxSerie, RVCFDI.Empresas.tipoDeComprobante.Constructor)
                    ' When TipoDesarrollo is below 4, the company is reloaded only if ListaRFC
                    ' exists and has rows; otherwise it is always reloaded. In both cases the save
                    ' button is enabled only when mensajeDeError comes back empty.
                    If My.Settings.TipoDesarrollo < 4 Then

                        If Not My.Settings.ListaRFC Is Nothing Then
                            If My.Settings.ListaRFC.Rows.Count > 0 Then
                                empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, True)
                                If empresa.mensajeDeError <> "" Then
                                    Me.saveButton.Enabled = False
                                Else
                                    Me.saveButton.Enabled = True
                                End If
                                Me.ParentForm.Refresh()
                            End If
                        End If
                    Else
                        empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, True)
                        If empresa.mensajeDeError <> "" Then
                            Me.saveButton.Enabled = False
                        Else
                            Me.saveButton.Enabled = True
                        End If
                        Me.ParentForm.Refresh()
                    End If

                End Using
                ' Clients are reloaded after the company helper has been disposed, and only when a
                ' company value is present.
                cargar_clientes()
            End If

            Using sucursal As New clsSucursales
                sucursal.colocar_sucursales(Me.cbxSucursales, cbxEmpresa.SelectedValue)
            End Using
            ' Forces a collection after the helper objects are disposed.
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Configura el CFDI del contrato de constructor
    ''' </summary>
    Public Function Configurar_CFDI(obj_Xml As RVCFDI.GeneraCFDI, claseComprobante As clsEvlaFen) As String
        ' Returns "" when every XML stage succeeds, otherwise the first MensajeError seen; an
        ' exception propagates after the Finally block disposes these objects.
        Dim empresa As New clsEmpresas
        Dim cliente As New clsCliente
        Dim dtregimenes As New DataTable
        Dim importeTxt As String
        Try
        ' Takes the date part from dtpFecha and the time of day from dtpHora, so the voucher
        ' timestamp uses both pickers.
        Dim fecha As Date = dtpFecha.Value.Date + dtpHora.Value.TimeOfDay
        Dim sdDeduccion As Double = SumaDeducciones()
        Dim sdGastos As Double = SumaOtrosGastos()
        ' The subtotal comes from the Tag of txtSubtotal; when chbSubtotalPDF is unchecked,
        ' deductions are added to it. For example, Tag 1000 with deductions 50 sends 1050 as the
        ' subtotal to agregarComprobante.
        Dim sdIva As Double = Me.txtSubtotal.Tag
        Dim iduser As Integer = 1
        empresa.obtener_datos(cbxEmpresa.SelectedValue)
        ' The user ID defaults to 1 and is replaced only by a positive UsuarioID setting.
        If Not My.Settings.UsuarioID <= 0 Then
            iduser = My.Settings.UsuarioID
        End If
        ' The municipality and state form the place of issue passed to agregarComprobante.
        Dim mpio As String = empresa.municipio & ", " & empresa.estado
        If chbSubtotalPDF.Checked = False Then
            sdIva += sdDeduccion
        End If
        'inserta el elemento correspondiente a la obra
        With _frmObra
            Dim lugar2 As String = .txtNombreSrioFinanzas.Text & "|" & .txtNombreOtros.Text
            Dim cargos As String = .lblFirma4.Text & "|" & .lblFirma5.Text
            ' lugar2 and cargos join two fields with "|", so their combined length counts; two
            ' 80-character names give 161, which exceeds 150. When any value is over 150, the
            ' eight signer columns are widened to 250 before the insert.
            If .txtNombreContratista.Text.Length > 150 Or .txtNombreSrioDesarrollo.Text.Length > 150 Or .txtNombreSrioPlaneacion.Text.Length > 150 Or lugar2.Length > 150 _
             Or .lblFirma1.Text.Length > 150 Or .lblFirma2.Text.Length > 150 Or .lblFirma3.Text.Length > 150 Or cargos.Length > 150 Then
                Using con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_nombre1 text(250)")
                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_puesto1 text(250)")

                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_nombre2 text(250)")
                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_puesto2 text(250)")

                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_nombre3 text(250)")
                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_puesto3 text(250)")

                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_nombre4 text(250)")
                    con.ejecutar_escalar("ALTER TABLE cfdi_constructor ALTER COLUMN ctr_puesto4 text(250)")

                End Using
            End If
            ' Arguments are positional; the fourth and fifth signers travel combined in lugar2 and
            ' cargos.
            claseComprobante._objConstructor.insertar_cfdi_constructor(.txtNumeroContrato.Text, .txtNumeroObra.Text, .txtUbicacion.Text, .txtNombreObra.Text, .dtpContratoInicio.Value, .dtpContratoFin.Value,
                                                                       .dtpEstimacionDel.Value, .dtpEstimacionAl.Value, .dtpFechaContrato.Value, .txtNombreContratista.Text, .lblFirma1.Text, .txtNombreSrioDesarrollo.Text,
                                                                       .lblFirma2.Text, .txtNombreSrioPlaneacion.Text, .lblFirma3.Text, lugar2, cargos, txtAmortizacion.Text, _frmObra.txtImporteIVA.Text, _frmObra.txtAnticipoOriginal.Text)
        End With
        With _frmPago
            'agrega la información del comprobante
            If chbSucursal.Checked = True Then
                ' CInt on the company value requires it to be a numeric string, or the call throws
                ' before anything is added to the XML.
                claseComprobante.agrega_encabezado(3.2, CInt(cbxEmpresa.SelectedValue.ToString), Me.cbxSerie.Text, Me.txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, iduser, .cbxFormaDePago.SelectedItem.ToString,
                                               .cbxCondicionesdePago.SelectedValue.ToString, clsEvlaFen.lugar_expedicion.matriz, clsEvlaFen.tipo_transaccion.venta, clsEvlaFen.clasificacion_comprobante.contrato_contructor, _frmPago.cbxBanco.SelectedValue,
                                               Me.txtEstimacion.Tag, 0, "", Me.txtTotal.Tag, True, txtInformacion.Text, .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString, cbxSucursales.SelectedValue)
            Else
                claseComprobante.agrega_encabezado(3.2, CInt(cbxEmpresa.SelectedValue.ToString), Me.cbxSerie.Text, Me.txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID, iduser, .cbxFormaDePago.SelectedItem.ToString,
                                               .cbxCondicionesdePago.SelectedValue.ToString, clsEvlaFen.lugar_expedicion.matriz, clsEvlaFen.tipo_transaccion.venta, clsEvlaFen.clasificacion_comprobante.contrato_contructor, _frmPago.cbxBanco.SelectedValue,
                                               Me.txtEstimacion.Tag, 0, "", Me.txtTotal.Tag, True, txtInformacion.Text, .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString)
            End If
            ' Maps the displayed currency name to its code; any other text, including a spelling
            ' without the accent, yields an empty code.
            importeTxt = .cbxMoneda.Text

            Dim currencyCode As String
            'obtiene el código de la moneda estándar
            Select Case importeTxt
                Case "Peso"
                    currencyCode = "MXN"
                Case "Dólar"
                    currencyCode = "USD"
                Case "Euro"
                    currencyCode = "EUR"
                Case Else
                    currencyCode = ""
            End Select
            ' The certificate is set before the comprobante node is added.
            obj_Xml.agregarCertificadoBase64(empresa.certificadoBase64)
            obj_Xml.agregarComprobante("3.2", Me.cbxSerie.Text, Me.txtFolio.Text, fecha.ToString("yyyy-MM-ddTHH:mm:ss"), .cbxFormaDePago.SelectedItem.ToString, .cbxCondicionesDePago.Text,
                                       sdIva, 0, "", .txtTipoCambio.Text, currencyCode, Me.txtTotal.Tag, "ingreso", .metodoPagoClave, mpio, .txtNumCtaPago.Text, Nothing, Nothing, Nothing, 0)

            ' The company's regimes are fetched here, and the loop below adds one RegimenFiscal
            ' per returned row.
            dtregimenes = empresa.obtener_regimenes(cbxEmpresa.SelectedValue.ToString, True)
            With empresa
                ' Limpiar is applied to the name, street and numbers, while the other address
                ' parts are passed as typed.
                obj_Xml.agregarEmisor(My.Settings.RFCEmisor, .nombre.Limpiar)
                'agrega el domicilio fiscal del emisor
                obj_Xml.agregarDomicilioFiscal(.calle.Limpiar, .noexterior.Limpiar, .nointerior.Limpiar, .colonia, .localidad, .referencia, .municipio, .estado, .pais, .codigopostal)
            End With
            'agrega el nodo expedido en
            If chbSucursal.Checked Then
                Using sucursal As New clsSucursales
                    If Not cbxSucursales.SelectedValue Is Nothing Then
                        sucursal.obtener_datos(cbxSucursales.SelectedValue)
                        With sucursal
                            obj_Xml.agregarExpedidoEn(.calle, .noExterior, .noInterior, .colonia, .localidad, .referencia, .municipio, .estado, .pais, .codigoPostal)
                        End With
                    End If
                End Using
            End If

            'agrega regímen
            For x As Integer = 0 To dtregimenes.Rows.Count - 1
                obj_Xml.agregarRegimenFiscal(dtregimenes.Rows(x).Item("regimen").ToString)
            Next
            'receptor
            obj_Xml.agregarReceptor(_frmCliente.txtRFC.Text.Replace("-", "").Replace("_", ""), _frmCliente.txtNombre.Text.LimpiarEsp())
            Dim strCalle As String = _frmCliente.txtCalle.Text.Limpiar()
            Dim strNoExt As String = _frmCliente.txtNoExt.Text.Limpiar()
            Dim strNoInt As String = _frmCliente.txtNoInt.Text.Limpiar()
            Dim strCol As String = _frmCliente.cbxColonia.Text
            Dim strEstado As String = _frmCliente.cbxEstado.Text
            Dim strLoc As String = _frmCliente.cbxLocalidad.Text
            Dim strRef As String = _frmCliente.txtReferencia.Text
            Dim strMun As String = _frmCliente.cbxMunicipio.Text
            Dim strPais As String = _frmCliente.txtPais.Text
            Dim strCP As String = _frmCliente.txtCP.Text

            obj_Xml.agregarDomicilioReceptor(strCalle, strNoExt, strNoInt, strCol, strLoc, strRef, strMun, strEstado, strPais, strCP)

            ' Each stage checks MensajeError, so once the generator reports an error the later
            ' stages are skipped and that message is returned.
            If obj_Xml.MensajeError = "" Then
                '''''''''''''''''''''''''''''''''''''''''''''''''''
                'Se consulta el codigo del SAT para constructores
                '''''''''''''''''''''''''''''''''''''''''''''''''''
                Using producto As New clsProductos
                    ' The product code stored under "OBRA000" supplies the SAT code for the single
                    ' concept.
                    producto.obtener_datos("OBRA000")
                    'conceptos
                    claseComprobante.agregar_concepto(1, 1, Me.txtSubtotal.Text, Me.txtSubtotal.Text, 0, Me.tasaIVA, Me.txtImporteIVA.Text, 0, 0, 0, 0)
                    obj_Xml.agregarConcepto(1, Me.txtUnidad.Text.LimpiarEsp(), producto.codigo, Me.txtDescripcion.Text.Limpiar, Me.txtSubtotal.Text, Me.txtSubtotal.Text, "")
                End Using
                'impuestos
                obj_Xml.agregarImpuestos(0, Me.txtImporteIVA.Tag)
                obj_Xml.agregarTraslado("IVA", tasaIVA, Me.txtImporteIVA.Tag)
                'Deducciones e impuestos locales
                Dim sumaRet As Double = 0, sumTra As Double = 0
                ' First pass: sums rounded amounts by type, with "1" meaning traslado and anything
                ' else retención. For example, 3.456 and 1.231 round to 3.46 and 1.23, giving
                ' 4.69.
                For Each fila As DataGridViewRow In Me.dgvDeducciones.Rows
                    If Not fila.IsNewRow Then
                        'impuesto
                        If fila.Cells("ColTipoImpuesto").FormattedValue.ToString() = "1" Then
                            sumTra += Math.Round(CDbl(fila.Cells("Colimporte").Value), 2)
                        Else
                            sumaRet += Math.Round(CDbl(fila.Cells("Colimporte").Value), 2)
                        End If
                    End If
                Next
                ' The local-tax totals node is added before the individual entries, which the
                ' second pass appends using the same classification.
                obj_Xml.agregarImpuestosLocales("1.0", sumaRet, sumTra)
                For Each fila As DataGridViewRow In Me.dgvDeducciones.Rows
                    If Not fila.IsNewRow Then
                        'impuesto
                        If fila.Cells("ColTipoImpuesto").FormattedValue.ToString() = "1" Then
                            obj_Xml.agregarTrasladosLocales(fila.Cells("ColImpuesto").Value.ToString(), fila.Cells("Coltasa").Value, fila.Cells("Colimporte").Value)
                            claseComprobante.agregar_impuestoLocal(fila.Cells("ColID").Value, fila.Cells("Colimporte").Value)
                        Else
                            obj_Xml.agregarRetencionesLocales(fila.Cells("ColImpuesto").Value.ToString(), fila.Cells("Coltasa").Value, fila.Cells("Colimporte").Value)
                            claseComprobante.agregar_impuestoLocal(fila.Cells("ColID").FormattedValue, fila.Cells("Colimporte").Value)
                        End If
                    End If
                Next

                ' The XML is signed with the company key and its password only if the local-tax
                ' stage left no error.
                If obj_Xml.MensajeError = "" Then
                    obj_Xml.generaXMLBase64(empresa.llaveBase64, empresa.clavellave)
                    If obj_Xml.MensajeError = "" Then
                        Configurar_CFDI = ""
                    Else
                        Configurar_CFDI = obj_Xml.MensajeError
                    End If
                Else
                    Configurar_CFDI = obj_Xml.MensajeError
                End If

            Else
                Configurar_CFDI = obj_Xml.MensajeError
            End If

        End With
        fecha = Nothing
        Finally
        ' These objects are disposed whether or not an exception was raised.
        empresa.Dispose()
        cliente.Dispose()
        dtregimenes.Dispose()
        GC.Collect()
        End Try
    End Function
    Private Sub MostrarPago()
        ' The dialog is modal; Configurar_CFDI reads the payment choices directly from _frmPago's
        ' controls later.
        _frmPago.ShowDialog()
    End Sub
    Private Sub MostrarObra()
        ' The main screen's fields are copied only when the works dialog closes with OK; a
        ' non-numeric amount shows as zero currency with NumDecimales decimals.
        If _frmObra.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtNoObra.Text = _frmObra.txtNumeroObra.Text
            txtNombreObra.Text = _frmObra.txtNombreObra.Text
            If IsNumeric(_frmObra.txtImporteIVA.Text) Then
                txtTotalObra.Text = FormatCurrency(_frmObra.txtImporteIVA.Text, My.Settings.NumDecimales)
            Else
                txtTotalObra.Text = FormatCurrency("0", My.Settings.NumDecimales)
            End If
            ' The advance radio button decides which set of labels and panels is shown.
            If _frmObra.rdbTipoAnticipo.Checked = True Then
                cambiarAnticipo(True)
            Else
                cambiarAnticipo(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' True hides the deductions tab and the balance labels and renames the totals to advance
    ''' wording; False restores the estimate layout.
    ''' </summary>
    Private Sub cambiarAnticipo(ByVal anticipo As Boolean)
        If anticipo Then
            stcConstructores.Visible = False
            gbxCalculo.Text = "CÁLCULOS DEL ANTICIPO"
            lblmporteEstimacion.Text = "Importe de anticipo"
            lbEstimacionConIVA.Text = "Anticipo con IVA"
            lbMenosDeducciones.Visible = False
            lblOtrosGastos.Visible = False
            lbOtrosGastos.Visible = False
            lblDeducciones.Visible = False
            lblSaldoAPagar.Visible = False
            lbSaldoAPagar.Visible = False
        Else
            stcConstructores.Visible = True
            gbxCalculo.Text = "CÁLCULOS DE LA ESTIMACIÓN"
            lblmporteEstimacion.Text = "Importe de estimación"
            lbEstimacionConIVA.Text = "Estimación con IVA"
            lbMenosDeducciones.Visible = True
            lblOtrosGastos.Visible = True
            lbOtrosGastos.Visible = True
            lblDeducciones.Visible = True
            lblSaldoAPagar.Visible = True
            lbSaldoAPagar.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Does nothing when the grid is empty or the new-row placeholder is current, and removes the
    ''' row only after the user confirms.
    ''' </summary>
    Private Sub EliminarDeduccion()
        'elimina la deducción seleccionada del dgvDeducciones
        If Me.dgvDeducciones.RowCount < 1 Then
            Exit Sub
        Else
            If Me.dgvDeducciones.CurrentRow.IsNewRow = True Then
                Exit Sub
            End If

            If MessageBoxes.Show("¿Desea eliminar esta deducción?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.dgvDeducciones.Rows.RemoveAt(dgvDeducciones.CurrentRow.Index)
            End If
        End If
    End Sub
    Private Sub AgregarDeduccion()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'se carga una lista de impuestos locales para seleccionar las deducciones
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Using frm As New frmImpuestosLocales(True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each fila As DataRow In frm._ImpLocRet.Rows
                Me.dgvDeducciones.Rows.Add()
                ' After Rows.Add, the last row is the uncommitted new-row placeholder, so the row
                ' just added sits at Count - 2.
                Me.dgvDeducciones.Rows(Me.dgvDeducciones.Rows.Count - 2).Cells("ColID").Value = fila("loc_ID").ToString()
                Me.dgvDeducciones.Rows(Me.dgvDeducciones.Rows.Count - 2).Cells("ColImpuesto").Value = fila("loc_nombre").ToString()
                Me.dgvDeducciones.Rows(Me.dgvDeducciones.Rows.Count - 2).Cells("Coltasa").Value = fila("loc_tasa").ToString()
                ' Type "2" files the row under retenciones when Configurar_CFDI builds the local
                ' taxes.
                Me.dgvDeducciones.Rows(Me.dgvDeducciones.Rows.Count - 2).Cells("ColTipoImpuesto").Value = "2"
                ' Totals are recalculated after each row added.
                Me.CalculaDeducciones()
            Next
        End If
        End Using

    End Sub
    ''' <summary>
    ''' Uses the same guards and confirmation as EliminarDeduccion, applied to the other-expenses
    ''' grid.
    ''' </summary>
    Private Sub EliminarOtroGasto()
        'elimina el concepto seleccionado del dgvOtrosGastos
        If Me.dgvOtrosGastos.RowCount < 1 Then
            Exit Sub
        Else
            If Me.dgvOtrosGastos.CurrentRow.IsNewRow = True Then
                Exit Sub
            End If

            If MessageBoxes.Show("¿Desea eliminar este concepto?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.dgvOtrosGastos.Rows.RemoveAt(dgvOtrosGastos.CurrentRow.Index)
            End If
        End If

    End Sub
End Class
End Namespace
