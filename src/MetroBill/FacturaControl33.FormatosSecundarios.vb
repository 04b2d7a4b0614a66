' Code-behind for the invoice control's secondary dialogs and its totals arithmetic. It fills
' product grid rows and opens the client, payment, discount, product-search and IEDU dialogs,
' copying their results back into the grid and text boxes. It spreads a global discount over the
' rows and sums rows and local taxes into the displayed totals. The shared _estaLlenando flag is
' raised during bulk writes so CalculoTotales skips work until the writes finish. The client and
' payment dialogs are kept in fields after first use, so their contents persist between openings.
Imports MetroBill
Imports RVCFDI
Imports GeneraPDF
Imports RVNegocios

Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Writes one product's stored values into an existing grid row. It does not recalculate the
    ''' line or the totals, so a caller that needs fresh totals must call CalculoTotales afterwards.
    ''' </summary>
    Private Sub agregar_datos_renglon(ByVal renglon As Integer, ByVal id As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal unidad As Integer, _
                                      ByVal dias As Integer, ByVal cantidad As Double, ByVal precio As Double, ByVal costo As Double, _
                                      ByVal descuento As Double, ByVal tasa_iva As Double, ByVal importe_iva As Double, ByVal tasa_ieps As Double, _
                                      ByVal importe_ieps As Double, ByVal tasa_ivaret As Double, ByVal importe_ivaret As Double, ByVal importe As Double, _
                                      ByVal iedu As String, ByVal incluyeiedu As Boolean)
        Try
            ' Raised for the whole write so any CalculoTotales reached during it returns without
            ' summing half-filled rows. It is lowered again on both the success path and the error
            ' path.
            _estaLlenando = True
            With dgvProductos.Rows(renglon)
                .Cells("ColID").Value = id
                .Cells("ColCodigo").Value = codigo
                .Cells("ColDescripcion").Value = descripcion
                .Cells("ColUnidad").Value = unidad
                .Cells("ColDias").Value = dias
                .Cells("ColCantidad").Value = cantidad
                .Cells("ColPrecio").Value = precio
                .Cells("ColCosto").Value = costo
                .Cells("ColDescuento").Value = descuento

                .Cells("ColTasaIVA").Value = tasa_iva
                .Cells("ColImporteIVA").Value = importe_iva
                .Cells("ColTasaIEPS").Value = tasa_ieps
                .Cells("ColImporteIEPS").Value = importe_ieps
                .Cells("ColTasaIVARet").Value = tasa_ivaret
                .Cells("ColImporteIVARet").Value = importe_ivaret
                .Cells("ColImporte").Value = importe
                .Cells("ColIEDU").Value = iedu
                .Cells("ColIncluyeIEDU").Value = incluyeiedu
            End With
            _estaLlenando = False
        Catch ex As Exception
            Call MessageBoxes.Show("Ocurrio un error al colocar los datos del producto" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _estaLlenando = False
        End Try
    End Sub

    Private Sub dgvProductos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProductos.KeyDown
        If e.KeyValue = Keys.F3 Then
        End If
    End Sub

#Region "Eventos de Botones"
#Region "Funciones para Mostrar Formatos Secundarios"
    ''' <summary>
    ''' The client and payment forms are created on first use and then reused, so a chosen client
    ''' stays loaded. The payment form is created here too because picking a client pushes that
    ''' client's payment defaults into it.
    ''' </summary>
    Private Sub MostrarCliente()
        If _frmCliente Is Nothing Then _frmCliente = New frmClienteNuevo
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago
        ' With an RFC already loaded, the client form opens directly for editing. Otherwise a
        ' search comes first.
        If _frmCliente.txtRFC.Text.Trim <> "" Then
            _frmCliente.ShowDialog()
        Else
            Dim frmBusquedaCliente As New frmClienteBusqueda
            ' The search is limited to the company selected in this control.
            frmBusquedaCliente.EmpresaID = cbxEmpresa.SelectedValue.ToString
            Select Case frmBusquedaCliente.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    Dim temp_cliente As New clsCliente
                    ' The client is loaded by the cli_ID of the row highlighted in the search
                    ' grid. Its payment condition, method and account then preset the payment
                    ' form.
                    temp_cliente.obtener_datos(frmBusquedaCliente.dgvBusqueda.CurrentRow.Cells("cli_ID").Value.ToString)
                    _frmCliente.ColocarCliente(temp_cliente)
                    _frmPago.cbxCondicionesdePago.SelectedValue = temp_cliente.condicionPagoID
                    _frmPago.cbxMetodoDePago.SelectedValue = temp_cliente.MetodoDePago
                    _frmPago.txtNumCtaPago.Text = temp_cliente.NumCtaPago
                ' Abort from the search opens the client form with a placeholder code, so a new
                ' client can be entered.
                Case Windows.Forms.DialogResult.Abort
                    _frmCliente.lblCodigoCliente.Text = "[CODIGO]"
                    _frmCliente.ShowDialog()
            End Select
            frmBusquedaCliente.Dispose()
            GC.Collect()
        End If
        ' Whatever path was taken, the summary boxes are copied from the client form, including
        ' when the dialogs were cancelled.
        With _frmCliente
            txtRFCCliente.Text = .txtRFC.Text
            txtNombreCliente.Text = .txtNombre.Text
            txtCorreoCliente.Text = .txtCorreo.Text
        End With
        ' Points the user to the next step: payment once an RFC is present, otherwise back to the
        ' client button.
        If txtRFCCliente.Text <> "" Then
            btnPago.Pulse(0)
        Else
            btnCliente.Pulse(0)
        End If
    End Sub

    Private Sub MostrarPago()
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago

        With _frmPago
            .ShowDialog()
            ' The confirmation text treats index 2 of the payment-form list as payment in
            ' installments.
            If .cbxFormaDePago.SelectedIndex = 2 Then
                If MessageBoxes.Show("La factura será modificada para pagos en parcialidades." & vbCrLf & "¿Desea continuar?", "Pago en parcialidades encontrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' All existing rows are discarded and replaced by one descriptive row. For
                    ' example, series A, folio 15, payment 2 of 3 gives the code "A-15-2/3".
                    dgvProductos.Rows.Clear()
                    dgvProductos.Rows.Add()
                    dgvProductos.Rows(0).Cells("ColCodigo").Value = .cbxSerieOriginal.Text & "-" & .cbxFolioOriginal.Text & "-" & .txtPago.Text & "/" & .txtPagos.Text
                    dgvProductos.Rows(0).Cells("ColDescripcion").Value = "Pago parcial No. " & .txtPago.Text & " de " & .txtPagos.Text & " por la factura con serie " & Chr(34) & .cbxSerieOriginal.Text & Chr(34) & " y folio " & Chr(34) & .cbxFolioOriginal.Text & Chr(34) & " con fecha de  " & .txtFechaOriginal.Text & ", monto de la factura " & FormatCurrency(.txtMontoOriginal.Text, My.Settings.NumDecimales)
                    dgvProductos.Rows(0).Cells("ColUnidad").Value = "No Aplica"
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' The IEDU key for a row is kept in the Tag of its ColumnAgregar cell. When the row already
    ''' has a key, it is passed in so the dialog opens with it.
    ''' </summary>
    Private Sub AgregarIEDU()
        Dim _frmIEDU As frmCFDIIedu
        If dgvProductos.CurrentRow.Cells("ColumnAgregar").Tag Is Nothing Then
            _frmIEDU = New frmCFDIIedu
        Else
            _frmIEDU = New frmCFDIIedu(dgvProductos.CurrentRow.Cells("ColumnAgregar").Tag.ToString)
        End If

        ' Only OK stores the key and flags the row. Cancelling leaves the row's previous key and
        ' flag untouched.
        If _frmIEDU.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim renglon As Integer = dgvProductos.CurrentRow.Index
            With dgvProductos.CurrentRow
                .Cells("ColumnAgregar").Tag = _frmIEDU.claveIEDU
                dgvProductos.Columns.Item("ColIncluyeIEDU").Visible = True
                .Cells("ColIncluyeIEDU").Value = True
            End With
        End If
        _frmIEDU.Dispose()
        _frmIEDU.Close()
        GC.Collect()
    End Sub

    Private Sub BuscarProducto()

        Dim frmProdBus As New frmProductoBusqueda
        ' OK fills a row from the product code highlighted in the search dialog. Abort jumps to
        ' creating a new product instead.
        Select Case frmProdBus.ShowDialog
            Case Windows.Forms.DialogResult.OK

                If My.Settings.TipoVersion = 1 Then

                    Dim renglon As Integer = dgvProductos.CurrentRow.Index

                    ' Under this edition only the first two rows (indices 0 and 1) can be filled
                    ' from the search. Any other selection is ignored.
                    If renglon < 2 Then
                        If dgvProductos.CurrentRow.IsNewRow Then
                            ' Adding a row while the new-entry row is current places the added row
                            ' just above it. That makes its index RowCount - 2.
                            dgvProductos.Rows.Add()
                            renglon = dgvProductos.RowCount - 2
                        End If
                        buscar_producto_por_codigo(renglon, frmProdBus.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)
                        CalculoTotales()
                    End If
                Else
                    If dgvProductos.CurrentRow.IsNewRow Then
                        dgvProductos.Rows.Add()
                        Dim renglon As Integer = dgvProductos.RowCount - 2
                        buscar_producto_por_codigo(renglon, frmProdBus.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)
                    Else
                        Dim renglon As Integer = dgvProductos.CurrentRow.Index
                        buscar_producto_por_codigo(renglon, frmProdBus.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)
                        CalculoTotales()
                    End If
                End If
            Case Windows.Forms.DialogResult.Abort
                Dim estilo As DevComponents.DotNetBar.eStyle = DevComponents.DotNetBar.StyleManager.Style
                Dim bb As DevComponents.DotNetBar.BubbleBar
                ' Finds the "new product" button by control names on the parent form's shell and
                ' clicks it in code. Renaming any control on that path makes this line fail.
                bb = Me.ParentForm.Controls("metroShell1").Controls("PanelProductos").Controls("BubbleBarProductos")
                bb.Tabs(0).Buttons("bbProductoNuevo").InvokeClick(DevComponents.DotNetBar.eEventSource.Code, MouseButtons.Left)
        End Select
        frmProdBus.Dispose()
        GC.Collect()
    End Sub

    Private Sub MostrarDescuento()
        If _frmDescuento Is Nothing Then _frmDescuento = New frmDescuento()
        ' The subtotal is parsed from the displayed text after removing _sim. This parse only
        ' works if that text holds a plain number once _sim is gone.
        _frmDescuento.dblSubTotal = Double.Parse(txtSubtotal.Text.Replace(_sim, ""))
        _frmDescuento.txtImporte.Text = txtDescuento.Text
        _frmDescuento.ShowDialog()
        ' Runs after the dialog closes, whatever button was pressed. AplicarDescuento reads the
        ' amount left in the dialog's txtImporte.
        AplicarDescuento()
    End Sub
    Private Sub cbxTipoDeComprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTipoDeComprobante.SelectedIndexChanged
        ' Ignores the event when nothing is selected or while rows or fields are being filled by
        ' code.
        If cbxTipoDeComprobante.SelectedIndex > -1 And Not _estaLlenando Then
            Dim tipo As String = cbxTipoDeComprobante.Text
            Call cambiar_tipo_comprobante(tipo)
        End If
    End Sub

    Private Sub cambiar_tipo_comprobante(ByVal tipo As String)
        Try

            Using fact As New clsEmpresas
                ' Reloads the series combo for the selected company and voucher type. A failure is
                ' reported, but the column and checkbox setup below still runs.
                fact.colocar_series(CInt(cbxEmpresa.SelectedValue), cbxSerie, CInt(cbxTipoDeComprobante.SelectedValue))
            End Using



        Catch ex As Exception
            Call MessageBoxes.Show("Ocurrio un error al cargar las series del comprobante" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Header, voucher kind and unit placeholder are reset to their defaults first, so each
        ' type starts from the same baseline. Only credit notes switch the kind to "egreso".
        dgvProductos.Columns("ColCodigo").HeaderText = "Código"
        _STRTIPOCOMPROBANTE = "ingreso"
        dgvProductos.Columns("ColUnidad").DefaultCellStyle.NullValue = "No aplica"

        ' Matching is case-insensitive and accepts both the accented and unaccented spellings.
        ' Unknown types keep the defaults and leave both retention checkboxes as they were.
        Select Case tipo.ToUpper

            Case "FACTURA"
                chbIVARet.Checked = False
                chbISRRet.Checked = False

            Case "NOTA DE CREDITO", "NOTA DE CRÉDITO"
                chbIVARet.Checked = False
                chbISRRet.Checked = False
                _STRTIPOCOMPROBANTE = "egreso"

            Case "NOTA DE DEBITO", "NOTA DE DÉBITO"
                chbIVARet.Checked = False
                chbISRRet.Checked = False

            Case "RECIBO DE HONORARIOS"
                ' ISR is withheld on fee receipts only when the client RFC has exactly 12
                ' characters. IVA is always withheld for this type.
                If txtRFCCliente.Text.Length = 12 Then
                    chbISRRet.Checked = True
                Else
                    chbISRRet.Checked = False
                End If
                chbIVARet.Checked = True

                dgvProductos.Columns("ColUnidad").DefaultCellStyle.NullValue = "Servicio"

            Case "RECIBO DE ARRENDAMIENTO"
                chbIVARet.Checked = True
                chbISRRet.Checked = True
                dgvProductos.Columns("ColCodigo").HeaderText = "No.Predial"
                dgvProductos.Columns("ColUnidad").DefaultCellStyle.NullValue = "Servicio"

            Case Else

        End Select
    End Sub
#End Region
    Private Sub EliminarRenglon()
        ' The count includes the new-entry row. At least one data row must exist, and the
        ' new-entry row itself cannot be deleted.
        If dgvProductos.RowCount > 1 Then
            If Not dgvProductos.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este artículo?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvProductos.Rows.RemoveAt(dgvProductos.CurrentRow.Index)
                End If
                ' Runs whether or not the deletion was confirmed. It hides the IEDU column once no
                ' row is flagged as including IEDU.
                If dgvProductos.Columns.Item("ColIEDU").Visible Then
                    If Not existeIEDU() Then
                        dgvProductos.Columns.Item("ColIEDU").Visible = False
                    End If
                End If
            End If
        End If
    End Sub
    Private Function existeIEDU() As Boolean
        For indice As Integer = 0 To dgvProductos.RowCount - 1
            With dgvProductos.Rows(indice)
                ' CBool of an empty cell gives False, so unflagged rows and the new-entry row do
                ' not count.
                If CBool(.Cells("ColIncluyeIEDU").Value) Then Return True
            End With
        Next
        Return False
    End Function
    ''' <summary>
    ''' Spreads the discount from the discount dialog over the rows in proportion to each row's
    ''' amount. The last data row takes whatever is left, so the row discounts add up exactly to the
    ''' requested amount.
    ''' </summary>
    Private Sub AplicarDescuento()
        Dim importe_pendiente As Double
        Dim importe_a_repartir As Double = Double.Parse(_frmDescuento.txtImporte.Text.Replace(_sim, ""))
        Dim importe_a_colocar As Double
        Dim subdtotal As Double = Double.Parse(txtSubtotal.Text.Replace(_sim, ""))
        Dim importe_a_descontar As Double
        Dim factor_descuento As Double = 0

        importe_pendiente = importe_a_repartir

        ' With a zero subtotal the factor stays 0. Every row but the last then gets no discount,
        ' and the last row gets the whole amount.
        If subdtotal > 0 Then factor_descuento = importe_a_repartir / subdtotal

        'colocar el importe en cada uno de los productos
        _estaLlenando = True
        Try
            ' The last data row is the one before the grid's new-entry row, or the last once adding
            ' rows is off (the free edition's two-row rule). With no data row, the loop does not run.
            For indice As Integer = 0 To dgvProductos.RowCount - If(dgvProductos.AllowUserToAddRows, 2, 1)
                Dim renglon As DataGridViewRow = dgvProductos.Rows(indice)

                ' Example with two decimals: 10.00 over three rows of 100.00 gives a factor of
                ' 0.0333. The first two rows get 3.33 each, and the last gets the remaining 3.34.
                If indice = dgvProductos.RowCount - If(dgvProductos.AllowUserToAddRows, 2, 1) Then
                    dgvProductos.Rows(indice).Cells("ColDescuento").Value = importe_pendiente
                Else
                    importe_a_descontar = Math.Round(CDbl(dgvProductos.Rows(indice).Cells("ColImporte").Value), My.Settings.NumDecimales)
                    importe_a_colocar = Math.Round(importe_a_descontar * factor_descuento, My.Settings.NumDecimales)
                    dgvProductos.Rows(indice).Cells("ColDescuento").Value = importe_a_colocar
                    importe_pendiente -= importe_a_colocar
                End If
                ' Each row is recalculated right after its discount is set. Totals stay frozen by
                ' _estaLlenando until the single CalculoTotales below.
                Call CalculoLinea(indice)
            Next
        Catch ex As Exception
            Call MessageBoxes.Show("Ha ocurrido un error al calcular el descuento" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _estaLlenando = False
        End Try
        _estaLlenando = False
        Call CalculoTotales()
        importe_a_repartir = 0
        subdtotal = 0
        factor_descuento = 0
        importe_pendiente = 0
        importe_a_colocar = 0
        importe_a_descontar = 0
        GC.Collect()
    End Sub


    Private Sub CalculoTotales()
        ' Runs before the guard, so it executes even when totals are skipped.
        VerificarISH()
        ' Totals are computed only when a company is selected and no XML import or code-driven
        ' fill is in progress.
        If Not cbxEmpresa.SelectedValue Is Nothing And Not _estaImportandoXML And Not _estaLlenando Then
            Dim subtotal_con_desceunto As Double = 0
            Dim subtotal As Double = 0
            Dim iva As Double = 0
            Dim ieps As Double = 0
            Dim ivaret As Double = 0
            Dim descuento As Double = 0
            Dim mirow As DataGridViewRow

            For indice As Integer = 0 To dgvProductos.RowCount - 1
                With dgvProductos
                    mirow = .Rows(indice)
                    ' The new-entry row is skipped. CDbl turns its empty cells into 0 in any case.
                    If Not mirow.IsNewRow Then
                        subtotal += CDbl(mirow.Cells("ColImporte").Value)
                        iva += CDbl(mirow.Cells("ColImporteIVA").Value)
                        ieps += CDbl(mirow.Cells("ColImporteIEPS").Value)
                        ivaret += CDbl(mirow.Cells("ColImporteIVARet").Value)
                        descuento += CDbl(mirow.Cells("ColDescuento").Value)
                    End If
                End With
                mirow = Nothing
            Next

            subtotal_con_desceunto = subtotal - descuento
            txtSubtotal.Text = FormatCurrency(subtotal, My.Settings.NumDecimales)
            txtDescuento.Text = FormatCurrency(descuento, My.Settings.NumDecimales)
            txtSubtotalNeto.Text = FormatCurrency(subtotal_con_desceunto, My.Settings.NumDecimales)
            txtIVA.Text = FormatCurrency(iva, My.Settings.NumDecimales)
            txtIEPS.Text = FormatCurrency(ieps, My.Settings.NumDecimales)
            txtIVARetenido.Text = FormatCurrency(ivaret, My.Settings.NumDecimales)

            Dim isrRet As Double

            ' ISR withheld is a percentage of the subtotal after discount, e.g. 1,000 at a rate of
            ' 10 gives 100. When unchecked it stays 0 and the box keeps its last text, which
            ' VerISRRetenido resets to zero.
            If chbISRRet.Checked = True Then
                isrRet = subtotal_con_desceunto * (CDbl(_tasaISRRet) / 100)
                txtISRRetenido.Text = FormatCurrency(isrRet, My.Settings.NumDecimales)
            End If

            ' Must run before the next line, which reads the net local-tax amount this call stores
            ' in the Tag.
            Call CalculaImpuestoLocal()

            Dim imp_tras_loc As Double = CDbl(txtTotalImpuestosLocales.Tag)

            txtTrasladosFederales.Text = FormatCurrency(ieps + iva, My.Settings.NumDecimales)
            txtRetencionesFederales.Text = FormatCurrency(isrRet + ivaret, My.Settings.NumDecimales)
            ' Total = subtotal after discount + IVA + IEPS - IVA withheld - ISR withheld + net
            ' local taxes.
            txtTotal.Text = FormatCurrency(subtotal_con_desceunto + iva + ieps - ivaret - isrRet + imp_tras_loc, My.Settings.NumDecimales)
            txtTotalImpuestos.Text = FormatCurrency(iva + ieps - ivaret - isrRet, My.Settings.NumDecimales)

            subtotal_con_desceunto = 0
            subtotal = 0
            iva = 0
            ieps = 0
            ivaret = 0
            descuento = 0
            isrRet = 0
            GC.Collect()
        End If

    End Sub

    Private Sub CalculaImpuestoLocal()
        Dim totalimpuestoslocales As Double = 0
        Dim totalretencioneslocales As Double = 0
        Dim totaltrasladoslocales As Double = 0
        Dim fila As DataGridViewRow
        ' Type "1" counts as a local transfer and any other type as a local retention. Retentions
        ' are accumulated as negatives, and rows without a type are skipped.
        For Each fila In dgvImpuestosLocales.Rows
            If fila.IsNewRow = False Then
                If fila.Cells("loc_tipoimpuestoID").Value Is Nothing = False Then
                    If fila.Cells("loc_tipoimpuestoID").Value.ToString = "1" Then
                        ' Each amount is rounded to two decimals before summing, whatever the
                        ' NumDecimales setting is.
                        totalimpuestoslocales += Math.Round(CDbl(fila.Cells("ric_importe").Value), 2)
                        totaltrasladoslocales += Math.Round(CDbl(fila.Cells("ric_importe").Value), 2)
                    Else
                        totalimpuestoslocales -= Math.Round(CDbl(fila.Cells("ric_importe").Value), 2)
                        totalretencioneslocales -= Math.Round(CDbl(fila.Cells("ric_importe").Value), 2)
                    End If
                End If
            End If
        Next
        ' Displayed with at most two decimals. Example: a transfer of 50 and a retention of 20
        ' give 50, 20 (shown via Math.Abs) and a net 30. The Tags keep 50, -20 and 30.
        txtTrasladosLocales.Text = FormatCurrency(totaltrasladoslocales, IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales))
        txtTrasladosLocales.Tag = totaltrasladoslocales
        txtRetencionesLocales.Text = FormatCurrency(Math.Abs(totalretencioneslocales), IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales))
        txtRetencionesLocales.Tag = totalretencioneslocales
        txtTotalImpuestosLocales.Text = FormatCurrency(totalimpuestoslocales, IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales))
        txtTotalImpuestosLocales.Tag = totalimpuestoslocales
    End Sub

    ''' <summary>
    ''' Keeps the checkbox and the _verIsrRetenido field in step. The box is zeroed by hand because
    ''' CalculoTotales writes it only while the checkbox is checked.
    ''' </summary>
    Private Sub VerISRRetenido(ByVal esVisible As Boolean)
        chbISRRet.Checked = esVisible
        _verIsrRetenido = esVisible
        If Not esVisible Then
            txtISRRetenido.Text = FormatCurrency(0, My.Settings.NumDecimales)
        End If
        CalculoTotales()
    End Sub

    Private Sub VerIVAretenido(ByVal esVisible As Boolean)

        _verIvaRetenido = esVisible

        If esVisible Then
            ' Empty rate cells show _tasaIVARet while retention is on and "0" while it is off.
            ColTasaIVARet.DefaultCellStyle.NullValue = _tasaIVARet
        Else
            ColTasaIVARet.DefaultCellStyle.NullValue = "0"
        End If
        ColTasaIVARet.Visible = esVisible
        For indice As Integer = 0 To dgvProductos.Rows.Count - 1
            ' The line is recalculated first and the withheld amount is zeroed afterwards, so the
            ' zero stays in place when retention is off.
            CalculoLinea(indice)
            If Not esVisible Then
                dgvProductos.Rows(indice).Cells("ColImporteIVARet").Value = 0
            End If
        Next
        CalculoTotales()
    End Sub

#End Region

End Class
End Namespace
