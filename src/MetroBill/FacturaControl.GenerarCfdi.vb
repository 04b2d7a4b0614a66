' Turns the invoice control's product grid into a CFDI document and keeps each grid row's net
' price and tax amounts up to date. Generar asks for confirmation and checks the company and the
' data, then calls generar_CFDI. That method fills an RVCFDI.GeneraCFDI and a clsEvlaFen through
' Configurar_CFDI, calls timbrar_comprobante, then optionally prints, exports a PDF and emails the
' result, moving pbFactura through up to four steps. The preview handler uses the same
' configuration step, writes a temporary tmp.xml for GeneraPDF and opens a report form.
' CalculoLinea recalculates one row while _estaLlenando is set, and then renumbers the rows.
Imports System.Drawing.Printing
Imports System.IO
Imports MetroBill
Imports System.Xml

Namespace MetroBill
Partial Public Class FacturaControl
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Returns True when timbrar_comprobante reports no error, and also when a failed attempt ends
    ''' with the user choosing to leave the window. It returns False only when the user chooses to
    ''' stay and retry. Errors from printing, PDF export or email are shown to the user but do not
    ''' change the result. With timbrar False the voucher is still passed to timbrar_comprobante,
    ''' but with False as the fourth argument, and the result is always False, so the retry prompt
    ''' follows.
    ''' </summary>
    Public Function generar_CFDI(ByVal timbrar As Boolean) As Boolean
        Dim generadorXML As New RVCFDI.GeneraCFDI
        ' Decimales is set only when the setting is between 0 and 6. Any other value leaves the
        ' generator's own default.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            generadorXML.Decimales = My.Settings.NumDecimales
        End If
        Dim obj_Cfdi As New clsEvlaFen
        If timbrar Then
            ' Generar has already set Maximum 4 and Value 1. This makes it 2, stamping makes it 3
            ' and success makes it 4, so the bar never overflows on the timbrar path.
            pbFactura.Value += 1
            pbFactura.Text = "Configurando"
        End If
        ' Configurar_CFDI signals success with an empty string. Any other text is treated as the
        ' error message shown below, and nothing is stamped.
        Dim errorConfiguracion As String = Configurar_CFDI(generadorXML, obj_Cfdi)
        ' The numeric literal 0 converts to False.
        Dim rp As Boolean = 0

        If errorConfiguracion = "" Then
            If timbrar Then
                pbFactura.Value += 1
                pbFactura.Text = "Timbrando"
                obj_Cfdi.timbrar_comprobante(generadorXML, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, True, True)
                ' An empty MensajeDeError right after timbrar_comprobante is the only test of
                ' success. It decides rp before any of the optional steps run.
                If obj_Cfdi.MensajeDeError = "" Then
                    rp = True
                    pbFactura.Value += 1
                    If chbImprimir.Checked Then
                        pbFactura.Text = "Imprimiendo"
                        pbFactura.Refresh()
                        ' rbTicket.Checked is passed as the last argument, so the ticket option
                        ' chosen in the UI travels with the print request.
                        If Not obj_Cfdi.imprimir(cbxEmpresa.SelectedValue, cbxSerie.Text, txtFolio.Text, cbxImpresora.Text, rbTicket.Checked) Then
                            MessageBoxes.Show("Ocurrió un error al imprimir el comprobante." & vbNewLine & obj_Cfdi.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                    If chbGenerarPDF.Checked Then
                        pbFactura.Text = "Generando PDF"
                        pbFactura.Refresh()
                        If Not obj_Cfdi.exportar_pdf(cbxEmpresa.SelectedValue, cbxSerie.Text, txtFolio.Text, "", True) Then
                            MessageBoxes.Show("Ocurrió un error al generar el PDF." & vbNewLine & obj_Cfdi.MensajeDeError, "Error al generar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                    ' Email is attempted only when the box is checked and the address is not blank
                    ' after trimming.
                    If chbEnviarCorreo.Checked And txtCorreoCliente.Text.Trim <> "" Then
                        pbFactura.Text = "Enviando por correo"
                        pbFactura.Refresh()
                        obj_Cfdi.enviar_comprobante(cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, cbxSerie.Text, txtFolio.Text, dtpFecha.Value, txtCorreoCliente.Text, _frmCliente.ID.ToString)
                        ' The return value of enviar_comprobante is not used, so failure is
                        ' detected only through MensajeDeError.
                        If obj_Cfdi.MensajeDeError <> "" Then
                            MessageBoxes.Show("Ocurrió un error al enviar por correo electrónico el comprobante" & vbNewLine & obj_Cfdi.MensajeDeError, "Error al enviar por correo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    MessageBoxes.Show("Ocurrió un error al timbrar el comprobante." & vbNewLine & obj_Cfdi.MensajeDeError, "Error al generar comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    rp = False
                End If
            Else
                ' Same call as above, but with False in the fourth position. rp is forced to
                ' False, so the retry and keep prompts that follow still run.
                obj_Cfdi.timbrar_comprobante(generadorXML, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, False, True)
                rp = False
            End If
        Else
            MessageBoxes.Show("Ocurrió un error al generar el comprobante." & vbNewLine & errorConfiguracion, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rp = False
        End If


        ' Cancel means leave the window. rp then becomes True so the caller treats the work as
        ' finished, and a second prompt decides whether the stored voucher is kept (Yes) or
        ' deleted (No). OK means stay and retry, and the stored voucher for this company, series
        ' and folio is deleted first.
        If rp = False Then
            If MessageBoxes.Show("No se ha generado su comprobante." & vbNewLine & "¿Desea permanecer en esta ventana para intentarlo nuevamente?", "Comprobante no generado", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                rp = True
                If MessageBoxes.Show("Antes de salir de la ventana." & vbNewLine & "¿Desea guardar la información de su comprobante para generarlo posteriormente?", "Saliendo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Else
                    obj_Cfdi.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
                End If
            Else
                obj_Cfdi.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
            End If
        Else
            MessageBoxes.Show("CFDI generado correctamente", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The progress bar is cleared on every path, so the next call starts from zero.
        pbFactura.Text = ""
        pbFactura.Value = 0
        pbFactura.Refresh()
        Return rp
    End Function
    ''' <summary>
    ''' Adds every real grid row to both builders: the XML concept and optional education data go to
    ''' obj_Xml, and the amounts and tax figures go to obj_CFDI. The unit price comes from
    ''' ColPrecio.Tag, the net price that CalculoLinea stores, not the displayed gross price.
    ''' </summary>
    Private Sub agregar_los_conceptos(ByRef obj_Xml As RVCFDI.GeneraCFDI, ByRef obj_CFDI As clsEvlaFen)
        ' intFilas is the last row index, and it includes the new-row placeholder when there is
        ' one.
        Dim intFilas As Integer = dgvProductos.RowCount - 1
        ' With TipoVersion 1 the loop stops at index 2, so at most three rows are added. With ten
        ' rows only indexes 0, 1 and 2 are sent.
        If My.Settings.TipoVersion = 1 And intFilas > 2 Then
            intFilas = 2
        End If
        For intFila As Integer = 0 To intFilas
            With dgvProductos.Rows(intFila)
                ' The new-row placeholder has no data and must be skipped.
                If Not .IsNewRow Then
                    'logica para agregar los productos.
                    obj_Xml.agregarConcepto(CDbl(.Cells("ColCantidad").FormattedValue), .Cells("ColUnidad").FormattedValue.ToString, CStr(.Cells("ColCodigo").FormattedValue.ToString).LimpiarEsp, CStr(.Cells("ColDescripcion").FormattedValue.ToString).Limpiar, CDbl(.Cells("ColPrecio").Tag), CDbl(.Cells("ColImporte").FormattedValue), "")

                    ' CStr(True) is "True", so this matches a checkbox cell whose formatted value
                    ' is True.
                    If .Cells("ColIncluyeIEDU").FormattedValue.ToString = CStr(True) Then
                        ' The Tag must hold a pipe-separated string with at least six fields.
                        ' Fewer fields make lstInfoEDU(5) throw.
                        Dim stringAuxEDU As String = .Cells("ColumnAgregar").Tag.ToString
                        Dim lstInfoEDU As List(Of String) = stringAuxEDU.Split("|"c).ToList
                        obj_Xml.agregarEducativas(lstInfoEDU(0), lstInfoEDU(1), lstInfoEDU(2), lstInfoEDU(3), lstInfoEDU(4), lstInfoEDU(5))
                    End If

                    ' For package items -1 is sent in place of the IVA rate. The IVA amount still
                    ' comes from the cell.
                    If .Cells("ColTasaIVA").ReadOnly Then ' es producto de un paquete
                        obj_CFDI.agregar_concepto(CInt(.Cells("ColID").Value), CDbl(.Cells("ColCantidad").FormattedValue), CDbl(.Cells("ColPrecio").Tag), CDbl(.Cells("ColImporte").FormattedValue), CDbl(.Cells("ColDescuento").FormattedValue), -1, CDbl(.Cells("ColImporteIVA").FormattedValue), CDbl(.Cells("ColTasaIEPS").FormattedValue), CDbl(.Cells("ColImporteIEPS").FormattedValue), CDbl(.Cells("ColTasaIVARet").FormattedValue), CDbl(.Cells("ColImporteIVARet").FormattedValue))
                    Else
                        obj_CFDI.agregar_concepto(CInt(.Cells("ColID").Value), CDbl(.Cells("ColCantidad").FormattedValue), CDbl(.Cells("ColPrecio").Tag), CDbl(.Cells("ColImporte").FormattedValue), CDbl(.Cells("ColDescuento").FormattedValue), CDbl(.Cells("ColTasaIVA").FormattedValue), CDbl(.Cells("ColImporteIVA").FormattedValue), CDbl(.Cells("ColTasaIEPS").FormattedValue), CDbl(.Cells("ColImporteIEPS").FormattedValue), CDbl(.Cells("ColTasaIVARet").FormattedValue), CDbl(.Cells("ColImporteIVARet").FormattedValue))
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns False when no company is selected. It also returns False by default when the user
    ''' declines or esInformacionCompleta fails, because Generar is never assigned on those paths.
    ''' </summary>
    Public Function Generar() As Boolean
        If MessageBoxes.Show("¿Desea generar este comprobante?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            If cbxEmpresa.SelectedIndex >= 0 Then
                pbFactura.Maximum = 4
                pbFactura.Value = 1
                pbFactura.Text = "Validando"
                ' generar_CFDI runs only when validation passes. The progress bar set up above is
                ' reset right after in every case.
                If esInformacionCompleta(True) Then
                    Generar = generar_CFDI(True)
                End If
            Else
                MessageBoxes.Show("No ha seleccionado ninguna empresa", "Sin empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Generar = False
            End If
            pbFactura.Maximum = 4
            pbFactura.Value = 0
            pbFactura.Text = ""
            pbFactura.Refresh()
        End If
    End Function
    ''' <summary>
    ''' Shortcut that always recomputes the IVA amount from the rate.
    ''' </summary>
    Private Sub CalculoLinea(ByVal intFila As Integer)
        CalculoLinea(intFila, False)
    End Sub
    ''' <summary>
    ''' Looks up a local tax rate by ID, comparing as strings, in dgvImpuestosLocales. Returns 0
    ''' when no row matches.
    ''' </summary>
    Private Function buscarTasaImpLocal(intImpLoc As Integer) As Double
        For Each rw As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not rw.IsNewRow Then
                If rw.Cells("loc_ID").Value.ToString = intImpLoc.ToString Then
                    Return CDbl(rw.Cells("loc_tasa").Value)
                End If
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Shows colTasaISH only when a local tax named "ISH" exists and dgvProductos has rows. The
    ''' check is skipped entirely while _estaLlenando is set.
    ''' </summary>
    Private Sub VerificarISH()
        If _estaLlenando = False Then
            Dim bolHayISH As Boolean = False
            Dim bolHayProducto As Boolean = False
            Dim dblTasaISH As Double = 3
            For Each rw As DataGridViewRow In dgvImpuestosLocales.Rows
                If rw.Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                    bolHayISH = True
                    dblTasaISH = CDbl(rw.Cells("loc_tasa").FormattedValue.ToString)
                End If
            Next
            bolHayProducto = dgvProductos.Rows.Count > 0
            If bolHayISH And bolHayProducto Then
                dgvProductos.Columns("colTasaISH").Visible = True
            Else
                dgvProductos.Columns("colTasaISH").Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Treats ColPrecio as a gross price and strips the included taxes. For example, with 16 IVA
    ''' the price 116 becomes 116/1.16 = 100. A quantity of 2 gives 200, and a discount of 10 gives
    ''' a subtotal of 190, so the IVA amount is 190*0.16 = 30.4. ColImporte keeps the pre-discount
    ''' 200.
    ''' </summary>
    Private Sub CalculoLinea(ByVal intFila As Integer, ByVal importeIVACambiado As Boolean)
        With dgvProductos.Rows(intFila)
            If Not .IsNewRow Then
                Dim intTotalImpuestos As Double = 0
                ' A rate is removed from the price only when both its _incluir flag is set and its
                ' column is visible.
                If _incluirIVA And ColTasaIVA.Visible Then
                    intTotalImpuestos = intTotalImpuestos + CDbl(.Cells("ColTasaIVA").FormattedValue)
                End If
                If _incluirIEPS And ColTasaIEPS.Visible Then
                    intTotalImpuestos = intTotalImpuestos + CDbl(.Cells("ColTasaIEPS").FormattedValue)
                End If
                Dim tasaISH As Double = 0
                ' When the ISH column is hidden, the rate comes from the local tax with ID 1, or 0
                ' if it is absent.
                If colTasaISH.Visible Then
                    tasaISH = CDbl(.Cells("colTasaISH").FormattedValue)
                Else
                    tasaISH = buscarTasaImpLocal(1)
                End If
                ' ISH is removed from the price only when _incluirISH is set. colImporteISH is
                ' still computed from tasaISH either way.
                If _incluirISH Then
                    intTotalImpuestos = intTotalImpuestos + tasaISH
                End If

                Dim intPrecio As Double = CDbl(.Cells("ColPrecio").FormattedValue)
                intPrecio = intPrecio / (1 + intTotalImpuestos / 100)
                ' Stored in Tag so that agregar_los_conceptos can send the net unit price without
                ' re-parsing.
                .Cells("ColPrecio").Tag = intPrecio

                Dim intCantidad As Double = CDbl(.Cells("ColCantidad").FormattedValue)
                Dim intTotalLinea As Double = intPrecio * intCantidad
                ' When the days column is visible, the line total is multiplied by the day count.
                ' For example, 100 × 2 units × 3 days = 600.
                If ColDias.Visible Then
                    intTotalLinea = intTotalLinea * CDbl(.Cells("ColDias").FormattedValue)
                End If
                Dim intDescuento As Double = CDbl(.Cells("ColDescuento").FormattedValue)
                Dim intSubTotal As Double = intTotalLinea - intDescuento

                Dim StrImpuestoIVA As Double = 0
                If ColTasaIVA.Visible Then
                    StrImpuestoIVA = CDbl(.Cells("ColTasaIVA").FormattedValue)
                End If
                Dim StrImpuestoIEPS As Double = 0
                If ColTasaIEPS.Visible Then
                    StrImpuestoIEPS = CDbl(.Cells("ColTasaIEPS").FormattedValue)
                End If
                Dim StrImpuestoIVARET As Double = 0
                If ColTasaIVARet.Visible Then
                    StrImpuestoIVARET = CDbl(.Cells("ColTasaIVARet").FormattedValue)
                End If

                ' Set during the cell writes so that code checking _estaLlenando, such as
                ' VerificarISH, skips its work while these values change.
                _estaLlenando = True
                Try
                    .Cells("ColImporte").Value = intTotalLinea
                    ' When the caller reports that the IVA amount was edited directly, the user's
                    ' value is kept and not overwritten.
                    If Not importeIVACambiado Then
                        .Cells("ColImporteIVA").Value = intSubTotal * (StrImpuestoIVA / 100)

                    End If
                    .Cells("ColImporteIEPS").Value = intSubTotal * (StrImpuestoIEPS / 100)
                    .Cells("ColImporteIVARet").Value = intSubTotal * (StrImpuestoIVARET / 100)

                    .Cells("colImporteISH").Value = intSubTotal * (tasaISH / 100)


                Catch ex As Exception
                    MessageBoxes.Show("Ocurrió un error al calcular los impuestos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                _estaLlenando = False

                intPrecio = Nothing
                intCantidad = Nothing
                intTotalLinea = Nothing
                intDescuento = Nothing
                intSubTotal = Nothing
                StrImpuestoIVA = Nothing
                StrImpuestoIEPS = Nothing
                StrImpuestoIVARET = Nothing
                GC.Collect()
            End If
        End With
        ' Renumbers every row after each recalculation, whether or not this row was a new row.
        coloca_numeros()
    End Sub
    ''' <summary>
    ''' Runs only while the button is enabled. It builds the document as generar_CFDI does but never
    ''' stamps it. The XML goes through a temporary file into GeneraPDF, and the report form shows
    ''' the result.
    ''' </summary>
    Private Sub VistaPreeliminar() Handles btnVistaPreeliminar.Click
        If btnVistaPreeliminar.Enabled = True Then
            pbFactura.Value = 1
            pbFactura.Text = "Validando"
            pbFactura.Size = New System.Drawing.Size(100, 18)
            If esInformacionCompleta(True) Then
                ' If row 0 is the new-row placeholder, the grid has no products.
                If Not dgvProductos.Rows(0).IsNewRow Then
                    Dim generadorXML As New RVCFDI.GeneraCFDI
                    Dim generadorPDF As New GeneraPDF.GeneraPDF

                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        generadorXML.Decimales = My.Settings.NumDecimales
                    End If
                    Dim obj_Cfdi As New clsEvlaFen
                    pbFactura.Value = 2
                    pbFactura.Text = "Configurando"
                    Dim errorConfiguracion As String = Configurar_CFDI(generadorXML, obj_Cfdi)
                    If errorConfiguracion = "" Then


                        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                            generadorXML.Decimales = My.Settings.NumDecimales
                        End If


                        ' The XML goes to tmp.xml in the startup folder because Leer_XML reads
                        ' from a path. The file is deleted only on the successful preview path.
                        generadorXML.escribirXML(generadorXML.Xml, Application.StartupPath, "tmp.xml")
                        generadorPDF.Leer_XML(Application.StartupPath & "\tmp.xml")
                        Dim emp As New clsEmpresas
                        emp.obtener_datos(My.Settings.EmpresaID)

                        Dim prop As Double = 0
                        ' The tip is included only when _incluyePropina is set. A non-numeric
                        ' txtPropinas makes CDbl throw.
                        If _incluyePropina Then
                            prop = CDbl(txtPropinas.Text)
                        End If
                        Dim strObservacion As String = txtObservacion.Rtf
                        If txtOrdComp.Visible Then
                            ' When the purchase-order field is visible, the observation is
                            ' prefixed with "[supplier|order|tip]" ahead of the RTF text.
                            strObservacion = "[" & txtNoProv.Text & "|" & txtOrdComp.Text & "|" & prop.ToString & "]" & strObservacion
                        End If
                        Dim strLeyenda As String = obj_Cfdi.leyenda_cfdi(cbxTipoDeComprobante.SelectedValue.ToString)

                        ' Logo and contact data come from the selected branch when chbSucursal is
                        ' checked. Otherwise they come from the company loaded from
                        ' My.Settings.EmpresaID.
                        If chbSucursal.Checked Then
                            Using sucursal As New clsSucursales
                                sucursal.obtener_datos(cbxSucursales.SelectedValue)
                                generadorPDF._Logo_PDF = sucursal.rutaLogo
                                generadorPDF.agregar_informacionAdicional(strObservacion, sucursal.nombre, emp.curp, sucursal.eslogan, sucursal.telefono, sucursal.correo, _frmCliente.txtTelefono.Text, txtCorreoCliente.Text, _frmPago.cbxBanco.Text, strLeyenda, sucursal.paginaWeb, cbxTipoDeComprobante.Text.ToString.ToUpper, emp.leyendapagare, prop, False)
                            End Using
                        Else
                            generadorPDF._Logo_PDF = emp.archivologo
                            generadorPDF.agregar_informacionAdicional(strObservacion, emp.nombrecomercial, emp.curp, emp.eslogan, emp.telefono, emp.correo, _frmCliente.txtTelefono.Text, txtCorreoCliente.Text, _frmPago.cbxBanco.Text, strLeyenda, emp.sitioweb, cbxTipoDeComprobante.Text.ToString.ToUpper, emp.leyendapagare, prop, False)
                        End If


                        ' Steps 3 and 4 are set back to back, so only the last label is normally
                        ' seen.
                        pbFactura.Value = 3
                        pbFactura.Text = "Generando vista previa"
                        pbFactura.Value = 4
                        pbFactura.Text = "Cargando vista previa"
                        If generadorXML.MensajeError = "" Then


                            Dim frmInstr As New frmReportes

                            frmInstr.Reporte = 3
                            frmInstr.intNumDecimales = My.Settings.NumDecimales
                            frmInstr.dtsDatos = generadorPDF.configurar_dataset_maestro()
                            ' The Propina field of the first Observaciones row is written from
                            ' txtPropinas whether or not _incluyePropina is set.
                            frmInstr.dtsDatos.Tables("Observaciones").Rows(0)("Propina") = CDbl(txtPropinas.Text)
                            frmInstr.strRuta_rpt = obj_Cfdi.obtener_ruta_rpt(cbxTipoDeComprobante.SelectedValue)
                            frmInstr.dtsDatosComplementos = frmInstr.dtsDatos
                            ' Fallback report paths apply only when obtener_ruta_rpt returns
                            ' empty. The checks run in order, so a later match wins: with both
                            ' "Divisas" and "Leyendas" present, rptLeyendasFiscales.rpt is used.
                            If frmInstr.strRuta_rpt = "" Then
                                If Complemento.ContainsKey("Aerolineas") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptAerolineas.rpt"
                                End If
                                If Complemento.ContainsKey("Turista") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptTuristaPasajeroExtranjero.rpt"
                                End If
                                If Complemento.ContainsKey("Folio") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptFolio.rpt"
                                End If
                                If Complemento.ContainsKey("Divisas") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptDivisas.rpt"
                                End If
                                If Complemento.ContainsKey("ConsumoCombustible") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptConsumoDeCombustibles.rpt"
                                End If
                                If Complemento.ContainsKey("Leyendas") Then
                                    frmInstr.strRuta_rpt = Application.StartupPath & "\reportes\rptLeyendasFiscales.rpt"
                                End If
                            End If
                            ' If the first ShowDialog throws, it is tried once more. Finally
                            ' disposes the form on both paths.
                            Try
                                frmInstr.ShowDialog()
                            Catch ex As Exception
                                frmInstr.ShowDialog()
                            Finally
                                frmInstr.Dispose()
                            End Try
                            frmInstr = Nothing

                            IO.File.Delete(Application.StartupPath & "\tmp.xml")
                            GC.Collect()
                        Else
                            MessageBoxes.Show(generadorXML.MensajeError, "Vista previa no disponible", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        MessageBoxes.Show(errorConfiguracion, "Vista previa no disponible", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBoxes.Show("No ha ingresado productos", "Sin productos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
        pbFactura.Text = ""
        pbFactura.Value = 0
        pbFactura.Refresh()
    End Sub
    ''' <summary>
    ''' Numbers rows from 1 by grid index, so deleting a row renumbers everything after it. The
    ''' new-row placeholder gets no number.
    ''' </summary>
    Private Sub coloca_numeros()
        Dim totalRows As Integer = dgvProductos.Rows.Count - 1
        For i As Integer = 0 To totalRows
            With dgvProductos.Rows(i)
                If Not .IsNewRow Then
                    .Cells("ColNumero").Value = i + 1
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Enter on a grid row that is not the last one commits the edit, rewrites the description as a
    ''' string, reopens editing and consumes the key. Enter with no current row, or on the last row,
    ''' returns False without calling the base class. Every other key goes to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Return
                If dgvProductos.CurrentRow IsNot Nothing Then
                    If dgvProductos.CurrentRow.Index + 1 <> dgvProductos.RowCount Then
                        dgvProductos.EndEdit()
                        Try
                            ' Exceptions here, such as from an empty description cell, are
                            ' swallowed so that editing can reopen.
                            dgvProductos.CurrentRow.Cells("ColDescripcion").Value = dgvProductos.CurrentRow.Cells("ColDescripcion").Value.ToString
                        Catch ex As Exception
                        End Try
                        dgvProductos.BeginEdit(False)

                        Return True 'esta validacion evita que se genere doble cfdi 
                    Else
                    End If

                Else

                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function
End Class
End Namespace
