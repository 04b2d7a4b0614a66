Namespace MetroBill
Partial Public Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves the incoming invoice for frmPrincipal's InvoiceCommandsEnt.Save. After
    ''' esInformacionCompleta passes, a supplier whose RFC is not registered is created with
    ''' CreaProveedor, and clsEntradas stores the header and one line per product row in one
    ''' transaction. Payment data comes from the payment form, as in the outgoing invoice.
    ''' </summary>
    Public Function Guardar() As Boolean
        If Not esInformacionCompleta() Then Return False

        Dim proveedor As New clsProveedor
        Dim proveedorID As Integer = proveedor.obtenerProveedorID(_frmProveedor.txtRFC.Text)
        If proveedorID = 0 Then
            CreaProveedor()
            proveedorID = proveedor.obtenerProveedorID(_frmProveedor.txtRFC.Text)
        End If
        proveedor.Dispose()
        If proveedorID = 0 Then Return False

        Dim productos As New clsProductos
        Dim entradas As New clsEntradas
        entradas.agrega_encabezado(3.2, CInt(cbxEmpresa.SelectedValue), txtSerie.Text, txtFolio.Text,
            Format(dtpFecha.Value, "yyyy-MM-dd") & "T" & Format(dtpHora.Value, "HH:mm:ss"), proveedorID, My.Settings.UsuarioID,
            _frmPago.cbxFormaDePago.Text, CInt(_frmPago.cbxCondicionesdePago.SelectedValue), CInt(_frmPago.cbxMetodoDePago.SelectedValue),
            cbxTipoComprobante.SelectedIndex + 1, clsEntradas.clasificacion_comprobante.factura, CInt(_frmPago.cbxBanco.SelectedValue),
            Double.Parse(txtSubtotal.Text.Replace(_strMoney, "")), Double.Parse(txtDescuento.Text.Replace(_strMoney, "")), frmDescuento.txtMotivoDescuento.Text,
            Double.Parse(txtTotal.Text.Replace(_strMoney, "")), True, txtDescripcion.Text, CDbl(_frmPago.txtTipoCambio.Text), CInt(_frmPago.cbxMoneda.SelectedValue), "")
        ' The last row is the new-row placeholder. A code that no product has as its supplier code
        ' gives 0, which agregar_concepto stores as product 1.
        For x As Integer = 0 To dgvProductos.RowCount - 2
            With dgvProductos.Rows(x)
                entradas.agregar_concepto(CInt(Val(productos.obtenerProductoIDProveedor(.Cells("CODIGO").FormattedValue.ToString))),
                    CDbl(.Cells("CANTIDAD").FormattedValue), CDbl(.Cells("VALOR").FormattedValue), CDbl(.Cells("IMPORTE").FormattedValue), CDbl(.Cells("Costo").FormattedValue))
            End With
        Next
        entradas.guardar_comprobante("")
        productos.Dispose()

        Guardar = entradas.MensajeDeError = ""
        If Not Guardar Then
            MessageBoxes.Show("Hubo un error al guardar la factura" & ControlChars.NewLine & entradas.MensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        entradas.Dispose()
        GC.Collect()
    End Function

End Class
End Namespace
