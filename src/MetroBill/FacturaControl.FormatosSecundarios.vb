' Manages the invoice product grid dgvProductos. It fills rows from imported data, opens the
' client, payment, discount, IEDU and product search dialogs, changes tax settings when the
' voucher type changes, deletes rows, spreads a discount across rows and recalculates every total.
' The _estaLlenando flag is shared state: while it is set, CalculoTotales and the voucher type
' handler do nothing, so bulk cell writes do not trigger repeated recalculation. The client,
' payment and discount forms are created only on first use and then reused, so what the user
' entered survives between openings. AplicarDescuento reads _frmDescuento, so MostrarDescuento
' must create it first. CalculoTotales calls CalculaImpuestoLocal and then reads the numeric
' totals that method stores in text box Tag properties.
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Windows
Imports DevComponents.DotNetBar
Imports System.Security.Cryptography
Imports MetroBill.ObjetoCFDI.ComercioExterior
Imports Microsoft.VisualBasic

Namespace MetroBill
Partial Public Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Metodo que se usa para agregar los datos a un renglon del dgv al momento de importar el XML para crear la factura
    ''' </summary>
    Private Sub agregar_datos_renglon(ByVal renglon As Integer, ByVal id As Integer, ByVal codigo As String, _
                                      ByVal descripcion As String, ByVal unidad As Integer, ByVal dias As Integer, _
                                      ByVal cantidad As Double, ByVal precio As Double, ByVal costo As Double, _
                                      ByVal descuento As Double, ByVal tasa_iva As Double, _
                                      ByVal importe_iva As Double, ByVal tasa_ieps As Double, _
                                      ByVal importe_ieps As Double, ByVal tasa_ivaret As Double, _
                                      ByVal importe_ivaret As Double, ByVal importe As Double, _
                                      ByVal iedu As String, ByVal incluyeiedu As Boolean)
        ' The row at index renglon must already exist. If it does not, the exception is caught and
        ' reported, and any cells written before the failure keep their values.
        Try
            ' Raising the flag makes CalculoTotales and the voucher type handler skip their work
            ' while the cells are written one by one.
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
            MessageBoxes.Show("Ocurrio un error al colocar los datos del producto" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The flag is also cleared on failure, so later total calculations are not blocked.
            _estaLlenando = False
        End Try
    End Sub

    Private Sub dgvProductos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvProductos.KeyDown
        If e.KeyValue = Keys.F3 Then
        End If
    End Sub

    ''' <summary>
    ''' Muestra la pantalla de clientes para completar los datos del cliente y del pago
    ''' </summary>
    Private Sub MostrarCliente() Handles btnCliente.Click
        ' The forms are created on first use and kept in fields, so the client and payment data
        ' persist across clicks.
        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo()
        End If
        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago()
        End If
        ' If a client RFC is already loaded, the client form reopens for editing instead of
        ' starting a new search.
        If Not _frmCliente.txtRFC.Text.Trim = "" Then
            _frmCliente.ShowDialog()
        Else
            Dim frmb As New frmClienteBusqueda
            frmb.EmpresaID = cbxEmpresa.SelectedValue.ToString
            Select Case frmb.ShowDialog()
                Case DialogResult.OK
                    Dim cls As New clsCliente
                    ' On OK, the client is loaded by the id in the search grid's current row. That
                    ' client's payment condition, method and account then prefill the payment
                    ' form.
                    cls.obtener_datos(frmb.dgvBusqueda.CurrentRow.Cells("cli_ID").Value.ToString)
                    _frmCliente.ColocarCliente(cls)
                    _frmPago.cbxCondicionesdePago.SelectedValue = cls.condicionPagoID
                    _frmPago.cbxMetodoDePago.SelectedValue = cls.MetodoDePago
                    _frmPago.txtNumCtaPago.Text = cls.NumCtaPago
                ' Abort is handled as a request for a new client, so the client form opens with
                ' the placeholder code.
                Case DialogResult.Abort
                    _frmCliente.lblCodigoCliente.Text = "[CODIGO]"
                    _frmCliente.ShowDialog()
            End Select
            ' The search form is disposed after each use, unlike the client and payment forms,
            ' which are kept.
            frmb.Dispose()
            GC.Collect()
        End If
        ' These values are copied whatever the dialog result, so cancelling keeps the previous
        ' values on screen.
        With _frmCliente
            txtRFCCliente.Text = .txtRFC.Text
            txtNombreCliente.Text = .txtNombre.Text
            txtCorreoCliente.Text = .txtCorreo.Text
        End With
        ' Pulses the next button to press: payment when the client has an RFC, otherwise the
        ' client button again.
        If Not txtRFCCliente.Text = "" Then
            btnPago.Pulse(0)
        Else
            btnCliente.Pulse(0)
        End If
    End Sub

    ''' <summary>
    ''' Obtiene los campos de la pantalla de pago
    ''' </summary>
    Private Sub MostrarPago() Handles btnPago.Click
        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago()
        End If
        Dim frm As frmCFDPago = _frmPago
        frm.ShowDialog()
        ' Index 2 is a fixed position, so this test depends on the item order in cbxFormaDePago.
        If frm.cbxFormaDePago.SelectedIndex = 2 Then 'Pago en parcualidades
            Dim message As String = "La factura será modificada para pagos en parcialidades." + vbNewLine + "" +
                                    "¿Desea continuar?"
            Dim estado As DialogResult = MessageBoxes.Show(message, "Pago en parcialidades encontrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If estado = DialogResult.Yes Then
                'Limpiar los renglones
                dgvProductos.Rows.Clear()
                ' After Clear, Add places the new row at index 0, which is why the code writes to
                ' Rows(0).
                dgvProductos.Rows.Add()

                dgvProductos.Rows(0).Cells("ColCodigo").Value = frm.cbxSerieOriginal.Text + "-" + frm.cbxFolioOriginal.Text + "-" + frm.txtPago.Text + "/" + frm.txtPagos.Text
                ' FormatCurrency converts the original amount text, so txtMontoOriginal must hold
                ' a number.
                dgvProductos.Rows(0).Cells("ColDescripcion").Value =
                    "Pago parcial No. " + frm.txtPago.Text + " de " + frm.txtPagos.Text +
                    " por la factura con serie """ + frm.cbxSerieOriginal.Text + """ y folio """ + frm.cbxFolioOriginal.Text +
                    """ con fecha de  " + frm.txtFechaOriginal.Text + ", monto de la factura " + FormatCurrency(frm.txtMontoOriginal.Text, My.Settings.NumDecimales)
                dgvProductos.Rows(0).Cells("ColUnidad").Value = "No Aplica"
            End If

        End If
        ' This clears only the local variable; _frmPago keeps the form and its values.
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Método que se encarga de agregar el renglón para que incluyan los datos del complemento IEDU 
    ''' del alumno y no ponerlos en el renglón de productos
    ''' </summary>
    Private Sub AgregarIEDU()
        Dim frmIedu As frmCFDIIedu
        ' The ColumnAgregar cell's Tag holds the IEDU key saved earlier for this row, and it
        ' preloads the form when present.
        If dgvProductos.CurrentRow.Cells("ColumnAgregar").Tag Is Nothing Then
            frmIedu = New frmCFDIIedu()
        Else
            frmIedu = New frmCFDIIedu(dgvProductos.CurrentRow.Cells("ColumnAgregar").Tag.ToString())
        End If
        If frmIedu.ShowDialog() = DialogResult.OK Then
            Dim renglonActual As Integer = dgvProductos.CurrentRow.Index
            With dgvProductos.CurrentRow
                ' The key is stored in the cell Tag, not in a cell value. The IncluyeIEDU mark is
                ' what existeIEDU later scans for.
                .Cells("ColumnAgregar").Tag = frmIedu.claveIEDU
                dgvProductos.Columns("ColIncluyeIEDU").Visible = True
                .Cells("ColIncluyeIEDU").Value = True
            End With
        End If

        ' A new IEDU form is built and disposed on every call.
        frmIedu.Dispose()
        frmIedu.Close()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Muestra la pantalla de búsqueda de productos en el inventario
    ''' </summary>
    Private Sub BuscarProducto()
        Dim frmp As New frmProductoBusqueda
        Select Case frmp.ShowDialog()
            Case DialogResult.OK
                'verificamos si es inicio de la tabla
                If My.Settings.TipoVersion = 1 Then
                    Dim Index = dgvProductos.CurrentRow.Index
                    If Index < 2 Then
                        If dgvProductos.CurrentRow.IsNewRow Then
                            dgvProductos.Rows.Add()
                            Index = dgvProductos.RowCount - 2
                        End If
                        buscar_producto_por_codigo(Index, frmp.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)
                        CalculoTotales()
                    End If
                Else
                    ' If the current row is the new row, a real row is added. Its index is
                    ' RowCount - 2 because the new row stays last.
                    If dgvProductos.CurrentRow.IsNewRow Then
                        dgvProductos.Rows.Add()
                        Dim Index = dgvProductos.RowCount - 2
                        buscar_producto_por_codigo(Index, frmp.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)
                    Else
                        Dim Index = dgvProductos.CurrentRow.Index
                        buscar_producto_por_codigo(Index, frmp.dgvProducto.CurrentRow.Cells("CODIGO").Value.ToString)

                        CalculoTotales()
                    End If
                End If
            ' Abort means create a product. This triggers the bbProductoNuevo button found by
            ' control names in the parent form, so those names must exist.
            Case DialogResult.Abort
                Dim estilo As eStyle = StyleManager.Style
                Dim bbbProductoNuevo As BubbleBar = CType(ParentForm.Controls("metroShell1").Controls("PanelProductos").Controls("BubbleBarProductos"), BubbleBar)
                bbbProductoNuevo.Tabs(0).Buttons("bbProductoNuevo").InvokeClick(eEventSource.Code, MouseButtons.Left)
        End Select
        frmp.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Muestra la pantalla para agregar algun descuento a la factura
    ''' </summary>
    Private Sub MostrarDescuento() Handles btnDescuento.Click
        If _frmDescuento Is Nothing Then
            _frmDescuento = New frmDescuento()
        End If
        ' Removes the currency symbol _sim before parsing the displayed subtotal, and passes the
        ' result to the discount form.
        _frmDescuento.dblSubTotal = Double.Parse(txtSubtotal.Text.Replace(_sim, ""))
        _frmDescuento.txtImporte.Text = txtDescuento.Text
        _frmDescuento.ShowDialog()
        ' Runs whatever the dialog result, using whatever amount the discount form holds when it
        ' closes.
        AplicarDescuento()
    End Sub

    ''' <summary>
    ''' Evento que se ejecuta cuando se cambia el tipo de comprobante y se cargan las apropiadas series para el tipo
    ''' </summary>
    Private Sub cbxTipoDeComprobante_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTipoDeComprobante.SelectedIndexChanged
        ' Skipped while filling, so loading data into the control does not reset the retention
        ' checkboxes or series.
        If cbxTipoDeComprobante.SelectedIndex > -1 And Not _estaLlenando Then
            cambiar_tipo_comprobante(cbxTipoDeComprobante.Text)
        End If
    End Sub

    Private Sub cambiar_tipo_comprobante(ByVal tipo As String)
        ' Series loading errors are swallowed, so the grid and checkbox changes below still apply.
        Try
            Using emp As New clsEmpresas
                emp.colocar_series(CInt(cbxEmpresa.SelectedValue), cbxSerie, CInt(cbxTipoDeComprobante.SelectedValue))
            End Using
        Catch ex As Exception

        End Try
        ' Defaults are restored on every change before the cases below. Switching away from
        ' arrendamiento therefore brings back the "Código" header, the "No aplica" unit and type
        ' "ingreso".
        dgvProductos.Columns("ColCodigo").HeaderText = "Código"
        _STRTIPOCOMPROBANTE = "ingreso"
        dgvProductos.Columns("ColUnidad").DefaultCellStyle.NullValue = "No aplica"
        Select Case tipo.ToUpper
            Case "FACTURA"
                chbIVARet.Checked = False
                chbISRRet.Checked = False
            Case "NOTA DE CREDITO", "NOTA DE CRÉDITO"
                chbIVARet.Checked = False
                chbISRRet.Checked = False
                ' Only credit notes change the type to "egreso".
                _STRTIPOCOMPROBANTE = "egreso"
            Case "NOTA DE DEBITO", "NOTA DE DÉBITO"
                chbIVARet.Checked = False
                chbISRRet.Checked = False
            Case "RECIBO DE HONORARIOS"
                ' An RFC of exactly 12 characters turns on ISR retention; any other length turns
                ' it off.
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

    Private Sub EliminarRenglon()
        ' Requires more than one row in the grid. The new row is never deleted.
        If dgvProductos.RowCount > 1 Then
            If Not dgvProductos.CurrentRow.IsNewRow Then
                Dim estado As DialogResult = MessageBoxes.Show("¿Desea eliminar este artículo?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If estado = DialogResult.OK Then
                    dgvProductos.Rows.RemoveAt(dgvProductos.CurrentRow.Index)
                End If

                ' This check runs even when the user cancels. The IEDU column is hidden once no
                ' remaining row is marked as including IEDU.
                If dgvProductos.Columns("ColIEDU").Visible Then
                    'verificar si ya no esta el dato
                    If Not existeIEDU() Then
                        dgvProductos.Columns("ColIEDU").Visible = False
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose ColIncluyeIEDU cell converts to True. Empty cells count
    ''' as False.
    ''' </summary>
    Private Function existeIEDU() As Boolean
        For index = 0 To dgvProductos.RowCount - 1
            With dgvProductos.Rows(index)
                If .Cells("ColIncluyeIEDU").Value Then
                    Return True
                End If
            End With
        Next
        Return False
    End Function

    ''' <summary>
    ''' Spreads the discount in proportion to each row's amount, and the last article takes the
    ''' remainder so the row discounts add up exactly. Example: discount 10 and rows of 10, 10 and
    ''' 10 give a ratio of 0.3333. Rows 0 and 1 get 3.33 each and the last row gets 3.34. If the
    ''' subtotal is 0, the ratio stays 0 and the last row gets the whole discount.
    ''' </summary>
    Private Sub AplicarDescuento()
        Dim porcentaje As Double
        Dim impDescuento As Double = Double.Parse(_frmDescuento.txtImporte.Text.Replace(_sim, ""))
        Dim subtotalReal As Double = Double.Parse(txtSubtotal.Text.Replace(_sim, ""))
        Dim subtotal As Double = 0
        Dim impDescuentoAux As Double = impDescuento
        Dim desc As Double
        If subtotalReal > 0 Then
            ' Despite its name, subtotal holds the discount-to-subtotal ratio used for every row.
            subtotal = impDescuento / subtotalReal
        End If
        ' CalculoLinea runs for each row while the flag suppresses CalculoTotales. Totals are then
        ' computed once, after the loop.
        _estaLlenando = True
        Try
            ' The last article is the row before the new row, or the last once adding rows is off.
            For index As Integer = 0 To dgvProductos.RowCount - If(dgvProductos.AllowUserToAddRows, 2, 1)
                Dim row = dgvProductos.Rows(index)
                If index = dgvProductos.RowCount - If(dgvProductos.AllowUserToAddRows, 2, 1) Then
                    dgvProductos.Rows(index).Cells("ColDescuento").Value = impDescuentoAux
                Else
                    ' Despite its name, porcentaje holds the row amount rounded to the configured
                    ' number of decimals.
                    porcentaje = Math.Round(CDbl(dgvProductos.Rows(index).Cells("ColImporte").Value), My.Settings.NumDecimales)
                    desc = Math.Round(porcentaje * subtotal, My.Settings.NumDecimales)
                    dgvProductos.Rows(index).Cells("ColDescuento").Value = desc
                    impDescuentoAux -= desc
                End If
                CalculoLinea(index)
            Next
        Catch ex As Exception
            MessageBoxes.Show("Ha ocurrido un error al calcular el descuento" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Rows processed before an error keep their new discounts.
            _estaLlenando = False
        End Try
        _estaLlenando = False
        CalculoTotales()
        impDescuento = 0
        subtotalReal = 0
        subtotal = 0
        impDescuentoAux = 0
        desc = 0
        porcentaje = 0
        GC.Collect()
    End Sub

    Private Sub CalculoTotales()
        ' VerificarISH runs even when the rest is skipped: with no company selected, during XML
        ' import, or while filling.
        VerificarISH()
        If cbxEmpresa.SelectedValue IsNot Nothing And Not _estaImportandoXML And Not _estaLlenando Then
            Dim subtotal As Double = 0
            Dim subtotalNeto As Double = 0
            Dim ivatotal As Double = 0
            Dim iepstotal As Double = 0
            Dim retIVAtotal As Double = 0
            Dim desctotal As Double = 0
            Dim retISRTotal As Double = 0
            For index As Integer = 0 To dgvProductos.RowCount - 1
                Dim row = dgvProductos.Rows(index)
                ' The new row is excluded, so its empty cells never enter the sums.
                If Not row.IsNewRow Then
                    subtotal = subtotal + CDbl(row.Cells("ColImporte").Value)
                    ivatotal = ivatotal + CDbl(row.Cells("ColImporteIVA").Value)
                    iepstotal = iepstotal + CDbl(row.Cells("ColImporteIEPS").Value)
                    retIVAtotal = retIVAtotal + CDbl(row.Cells("ColImporteIVARet").Value)
                    desctotal = desctotal + CDbl(row.Cells("ColDescuento").Value)
                End If
            Next
            ' The net subtotal subtracts discounts, while the stored row IVA and IEPS amounts are
            ' summed as they are.
            subtotalNeto = subtotal - desctotal
            txtSubtotal.Text = FormatCurrency(subtotal, My.Settings.NumDecimales)
            txtDescuento.Text = FormatCurrency(desctotal, My.Settings.NumDecimales)
            txtSubtotalNeto.Text = FormatCurrency(subtotalNeto, My.Settings.NumDecimales)
            txtIVA.Text = FormatCurrency(ivatotal, My.Settings.NumDecimales)
            txtIEPS.Text = FormatCurrency(iepstotal, My.Settings.NumDecimales)
            txtIVARetenido.Text = FormatCurrency(retIVAtotal, My.Settings.NumDecimales)
            If chbISRRet.Checked Then
                ' ISR retention is the net subtotal times _tasaISRRet percent. Example: net 1000
                ' at rate 10 gives 100. When unchecked it stays 0, and txtISRRetenido is left as
                ' VerISRRetenido set it.
                retISRTotal = subtotalNeto * (CDbl(_tasaISRRet) / 100)
                txtISRRetenido.Text = FormatCurrency(retISRTotal, My.Settings.NumDecimales)
            End If
            'calcular impuestos locales
            CalculaImpuestoLocal()
            Dim TotalImpLocales As Double = CDbl(txtTotalImpuestosLocales.Tag)
            txtTrasladosFederales.Text = FormatCurrency(iepstotal + ivatotal, My.Settings.NumDecimales)
            txtRetencionesFederales.Text = FormatCurrency(retISRTotal + retIVAtotal, My.Settings.NumDecimales)
            ' Local taxes arrive already signed. Example: net 1000, IVA 160, IVA retention 106.67,
            ' ISR retention 100 and no locals give 953.33. txtTotalImpuestos excludes local taxes.
            txtTotal.Text = FormatCurrency(subtotalNeto + ivatotal + iepstotal - retIVAtotal - retISRTotal + TotalImpLocales,
                                           My.Settings.NumDecimales)
            txtTotalImpuestos.Text = FormatCurrency(ivatotal + iepstotal - retIVAtotal - retISRTotal,
                                           My.Settings.NumDecimales)
            subtotal = 0
            subtotalNeto = 0
            ivatotal = 0
            iepstotal = 0
            retIVAtotal = 0
            desctotal = 0
            retISRTotal = 0
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Also runs when local tax rows are removed. Type "1" is added as a transfer; any other type
    ''' is subtracted as a retention. Rows with no type are skipped, and each amount is rounded to 2
    ''' decimals first.
    ''' </summary>
    Private Sub CalculaImpuestoLocal() Handles dgvImpuestosLocales.RowsRemoved
        Dim TotalImpuestosLocales As Double = 0
        Dim Traslados As Double = 0
        Dim Retenciones As Double = 0
        For Each row As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not row.IsNewRow Then
                If row.Cells("loc_tipoimpuestoID").Value IsNot Nothing Then
                    If row.Cells("loc_tipoimpuestoID").Value.ToString = "1" Then
                        TotalImpuestosLocales += Math.Round(CDbl(row.Cells("ric_importe").Value), 2)
                        Traslados += Math.Round(CDbl(row.Cells("ric_importe").Value), 2)
                    Else
                        TotalImpuestosLocales -= Math.Round(CDbl(row.Cells("ric_importe").Value), 2)
                        ' Retenciones builds up as a negative number. Example: a transfer of 50
                        ' and a retention of 20 give a total of 30 and Retenciones of -20.
                        Retenciones -= Math.Round(CDbl(row.Cells("ric_importe").Value), 2)
                    End If
                End If
            End If
        Next
        ' Display decimals are capped at 2 even if NumDecimales is higher.
        txtTrasladosLocales.Text = FormatCurrency(Traslados, CInt(IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales)))
        txtTrasladosLocales.Tag = Traslados
        ' The retention is shown as a positive value, while its Tag keeps the negative sign.
        txtRetencionesLocales.Text = FormatCurrency(Math.Abs(Retenciones), CInt(IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales)))
        txtRetencionesLocales.Tag = Retenciones
        txtTotalImpuestosLocales.Text = FormatCurrency(TotalImpuestosLocales, CInt(IIf(My.Settings.NumDecimales > 2, 2, My.Settings.NumDecimales)))
        txtTotalImpuestosLocales.Tag = TotalImpuestosLocales
    End Sub

    Private Sub VerISRRetenido(ByVal esVisible As Boolean)
        chbISRRet.Checked = esVisible
        _verIsrRetenido = esVisible
        If Not esVisible Then
            ' Needed because CalculoTotales writes txtISRRetenido only while the box is checked.
            txtISRRetenido.Text = FormatCurrency(0, My.Settings.NumDecimales)
        End If
        CalculoTotales()
    End Sub

    Private Sub VerIVAretenido(ByVal esVisible As Boolean)
        _verIvaRetenido = esVisible
        If esVisible Then
            ' The IVA retention rate column defaults to _tasaIVARet when shown and to "0" when
            ' hidden.
            ColTasaIVARet.DefaultCellStyle.NullValue = _tasaIVARet
        Else
            ColTasaIVARet.DefaultCellStyle.NullValue = "0"
        End If
        ColTasaIVARet.Visible = esVisible
        For i = 0 To dgvProductos.Rows.Count - 1
            CalculoLinea(i)
            If Not esVisible Then
                ' The zero is written after CalculoLinea, so the recalculation cannot overwrite it
                ' before CalculoTotales sums the rows.
                dgvProductos.Rows(i).Cells("ColImporteIVARet").Value = 0
            End If
        Next
        CalculoTotales()
    End Sub

End Class
End Namespace
