' Builds, stamps and outputs a CFDI invoice from the product grid, and also computes per-row
' amounts and taxes, shows a report preview and handles keyboard movement in that grid. Generar
' confirms and validates, then calls generar_CFDI, which fills a RVCFDI.GeneraCFDI and a
' clsEvlaFen through Configurar_CFDI, stamps the document, then optionally prints, exports a PDF
' and emails it. CalculoLinea derives the pre-tax unit price and the tax amounts for one row and
' stores them in the row's cells and the ColPrecio Tag. agregar_los_conceptos later reads those
' cells and that Tag. The progress bar pbFactura is shared by Generar, generar_CFDI and
' VistaPreeliminar, which each advance it and then reset it.
Imports System.ComponentModel
Imports System.IO
Imports Gma.QrCodeNet.Encoding.Windows.Render
Imports System.Drawing
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MetroBill.ClaseUtilerias
Imports MetroBill.StringExtensions
Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns True when the CFDI was stamped, or when the user chose to leave the window after a
    ''' failure. It returns False only when the user chose to stay and retry. When timbrar is False,
    ''' the document is configured and handed to timbrar_comprobante with False, and the method
    ''' always ends on the failure path.
    ''' </summary>
    Public Function generar_CFDI(ByVal timbrar As Boolean) As Boolean
        Dim generar_mas_cfdi As Boolean
        Dim Obj_Xml As New RVCFDI.GeneraCFDI

        ' NumDecimales is applied only when it falls in 0 to 6; any other value leaves the
        ' generator's own decimal setting untouched.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            Obj_Xml.Decimales = My.Settings.NumDecimales
        End If

        Dim clsCteDigital As New clsEvlaFen


        ' Especificamos si es factura de venta al público en general o normal
        If timbrar Then
            ' Generar starts the bar at 1 of 4, so this step moves it to 2, the stamping step to 3
            ' and success to 4.
            pbFactura.Value += 1
            pbFactura.Text = "Configurando"
        End If
        ' An empty string means configuration succeeded; any other text is the error shown to the
        ' user.
        Dim errorConfiguracion As String = Configurar_CFDI(Obj_Xml, clsCteDigital)

        If errorConfiguracion = "" Then ' validamos que no existan mensajes de error al generar la factura
            If timbrar Then
                pbFactura.Value += 1
                pbFactura.Text = "Timbrando"


                'timbramos el cfdi
                clsCteDigital.timbrar_comprobante(Obj_Xml, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, True, True)

                'si esta guardado localmente
                If clsCteDigital.MensajeDeError = "" Then
                    ' Print, PDF and email failures below only show a message; they do not change
                    ' this success result.
                    generar_mas_cfdi = True

                    pbFactura.Value += 1
                    If chbImprimir.Checked Then ' Imprimimos el CFDI
                        pbFactura.Text = "Imprimiendo"
                        pbFactura.Refresh()
                        If Not clsCteDigital.imprimir(cbxEmpresa.SelectedValue, cbxSerie.Text, txtFolio.Text, cbxImpresora.Text, rbTicket.Checked) Then
                            MessageBoxes.Show("Ocurrió un error al imprimir el comprobante." & vbNewLine & clsCteDigital.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If

                    If chbGenerarPDF.Checked Then ' generamos el pdf
                        pbFactura.Text = "Generando PDF"
                        pbFactura.Refresh()
                        If Not clsCteDigital.exportar_pdf(cbxEmpresa.SelectedValue, cbxSerie.Text, txtFolio.Text, "", True) Then
                            MessageBoxes.Show("Ocurrió un error al generar el PDF." & vbNewLine & clsCteDigital.MensajeDeError, "Error al generar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If

                    ' Mail is sent only when the checkbox is ticked and the customer address is
                    ' not blank after trimming.
                    If chbEnviarCorreo.Checked And txtCorreoCliente.Text.Trim <> "" Then ' enviamos el correo al cliente
                        pbFactura.Text = "Enviando por correo"
                        pbFactura.Refresh()
                        clsCteDigital.enviar_comprobante(cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, cbxSerie.Text, txtFolio.Text, dtpFecha.Value, txtCorreoCliente.Text, _frmCliente.ID.ToString)
                        If clsCteDigital.MensajeDeError <> "" Then
                            MessageBoxes.Show("Ocurrió un error al enviar por correo electrónico el comprobante" & vbNewLine & clsCteDigital.MensajeDeError, "Error al enviar por correo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If

                Else
                    MessageBoxes.Show("Ocurrió un error al timbrar el comprobante." & vbNewLine & clsCteDigital.MensajeDeError, "Error al generar comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    generar_mas_cfdi = False
                End If
            Else
                ' The document is handed to timbrar_comprobante with False, yet the result is
                ' still set to failure, which leads to the retry dialogs below.
                clsCteDigital.timbrar_comprobante(Obj_Xml, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, False, True)
                generar_mas_cfdi = False
            End If

        Else ' se regresó un mensaje de error al generar el CFDI
            MessageBoxes.Show("Ocurrió un error al generar el comprobante." & vbNewLine & errorConfiguracion, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            generar_mas_cfdi = False
        End If

        ' After a failure, the stored comprobante is deleted both when the user stays to retry and
        ' when the user leaves without saving; it is kept only when the user leaves and answers
        ' Yes.
        If Not generar_mas_cfdi Then
            If MessageBoxes.Show("No se ha generado su comprobante." & vbNewLine & "¿Desea permanecer en esta ventana para intentarlo nuevamente?", "Comprobante no generado", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                ' Leaving counts as True, so the caller treats it like a completed generation.
                generar_mas_cfdi = True
                If MessageBoxes.Show("Antes de salir de la ventana." & vbNewLine & "¿Desea guardar la información de su comprobante para generarlo posteriormente?", "Saliendo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'me salgo de la venta guardando la información
                Else
                    clsCteDigital.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
                End If
            Else
                clsCteDigital.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
            End If
        Else
            MessageBoxes.Show("CFDI generado correctamente", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The bar is cleared on every path, so Generar's later reset finds it already at zero.
        pbFactura.Text = ""
        pbFactura.Value = 0
        pbFactura.Refresh()
        Return generar_mas_cfdi
    End Function
    ''' <summary>
    ''' Adds each filled grid row as a concept to both the XML generator and clsEvlaFen, reading the
    ''' pre-tax unit price from the ColPrecio Tag that CalculoLinea stores.
    ''' </summary>
    Private Sub agregar_los_conceptos(ByRef obj_Xml As RVCFDI.GeneraCFDI, ByRef obj_CFDI As clsEvlaFen)
        ' The last index is RowCount - 1; the editing row is skipped inside the loop through
        ' IsNewRow.
        Dim entero As Integer = dgvProductos.RowCount - 1

        ' With TipoVersion equal to 1, the loop stops at index 2, so at most three rows are read;
        ' for example, ten rows still yield indexes 0, 1 and 2 only.
        If My.Settings.TipoVersion = 1 And entero > 2 Then
            entero = 2
        End If

        For y As Integer = 0 To entero
            Dim fila As DataGridViewRow = dgvProductos.Rows(y)

            'verificamos que la fila tenga valores
            If Not fila.IsNewRow Then
                'Obtenemos los valores para cada producto

                'CFDI
                obj_Xml.agregarConcepto(CDbl(fila.Cells("ColCantidad").FormattedValue), fila.Cells("ColUnidad").FormattedValue.ToString(), fila.Cells("ColCodigo").FormattedValue.ToString.LimpiarEsp(), fila.Cells("ColDescripcion").FormattedValue.ToString.Limpiar(), CDbl(fila.Cells("ColPrecio").Tag), CDbl(fila.Cells("ColImporte").FormattedValue), "")

                ' Complemento de Instituciones Educativas'
                If fila.Cells("ColIncluyeIEDU").FormattedValue.ToString = True Then
                    ' The ColumnAgregar Tag must hold at least six values separated by "|"; fewer
                    ' makes the indexing below throw.
                    Dim productos As List(Of String) = fila.Cells("ColumnAgregar").Tag.ToString.Split("|").ToList
                    obj_Xml.agregarEducativas(productos(0), productos(1), productos(2), productos(3), productos(4), productos(5))
                End If

                ' A read-only IVA rate cell is sent as -1.0 in place of the rate; the IVA amount
                ' is still sent from ColImporteIVA.
                If fila.Cells("ColTasaIVA").ReadOnly Then
                    'Evlafen
                    obj_CFDI.agregar_concepto(fila.Cells("ColID").Value, CDbl(fila.Cells("ColCantidad").FormattedValue), CDbl(fila.Cells("ColPrecio").Tag), CDbl(fila.Cells("ColImporte").FormattedValue), CDbl(fila.Cells("ColDescuento").FormattedValue), -1.0, CDbl(fila.Cells("ColImporteIVA").FormattedValue), CDbl(fila.Cells("ColTasaIEPS").FormattedValue), CDbl(fila.Cells("ColImporteIEPS").FormattedValue), CDbl(fila.Cells("ColTasaIVARet").FormattedValue), CDbl(fila.Cells("ColImporteIVARet").FormattedValue))
                Else
                    'Evlafen
                    obj_CFDI.agregar_concepto(fila.Cells("ColID").Value, CDbl(fila.Cells("ColCantidad").FormattedValue), CDbl(fila.Cells("ColPrecio").Tag), CDbl(fila.Cells("ColImporte").FormattedValue), CDbl(fila.Cells("ColDescuento").FormattedValue), CDbl(fila.Cells("ColTasaIVA").FormattedValue), CDbl(fila.Cells("ColImporteIVA").FormattedValue), CDbl(fila.Cells("ColTasaIEPS").FormattedValue), CDbl(fila.Cells("ColImporteIEPS").FormattedValue), CDbl(fila.Cells("ColTasaIVARet").FormattedValue), CDbl(fila.Cells("ColImporteIVARet").FormattedValue))
                End If

            End If
            fila = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Asks for confirmation, checks that a company is chosen and that the data is complete, and
    ''' then calls generar_CFDI. The result stays False when the user cancels, when no company is
    ''' selected or when esInformacionCompleta fails.
    ''' </summary>
    Public Function Generar() As Boolean
        If MessageBoxes.Show("¿Desea generar este comprobante?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            If cbxEmpresa.SelectedIndex >= 0 Then
                ' Sets the scale of 4 steps that generar_CFDI continues from the value 1 set here.
                pbFactura.Maximum = 4
                pbFactura.Value = 1
                'Iniciamos la validación
                pbFactura.Text = "Validando"
                If esInformacionCompleta(True) Then ' La información del comprobante está completa
                    'CFD 3.3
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
    ''' Recomputes a row while letting CalculoLinea overwrite the IVA amount.
    ''' </summary>
    Private Sub CalculoLinea(ByVal intFila As Integer)
        CalculoLinea(intFila, False)
    End Sub
    ''' <summary>
    ''' Finds the local tax row whose loc_ID text matches intImpLoc and returns its rate; it returns
    ''' 0 when no row matches.
    ''' </summary>
    Private Function buscarTasaImpLocal(intImpLoc As Integer) As Double
        For Each filaImpLoc As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not filaImpLoc.IsNewRow Then
                If filaImpLoc.Cells("loc_ID").Value.ToString = intImpLoc.ToString Then
                    Return filaImpLoc.Cells("loc_tasa").Value
                End If
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Shows the colTasaISH column only when a local tax named "ISH" exists and the product grid
    ''' has rows. It does nothing while _estaLlenando is set, so it does not react while
    ''' CalculoLinea writes cells.
    ''' </summary>
    Private Sub VerificarISH()
        If Not _estaLlenando Then
            Dim filaEstado As Boolean = False
            Dim encontroISH As Boolean = False
            Dim valISH As Double = 3
            For Each filaImpLoc As DataGridViewRow In dgvImpuestosLocales.Rows
                If filaImpLoc.Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                    filaEstado = True
                    valISH = filaImpLoc.Cells("loc_tasa").FormattedValue.ToString
                End If
            Next
            encontroISH = dgvProductos.Rows.Count > 0
            If filaEstado And encontroISH Then
                dgvProductos.Columns("colTasaISH").Visible = True
            Else
                dgvProductos.Columns("colTasaISH").Visible = False
            End If
        End If
    End Sub
    'Pone los importes, subtotales e impuestos, y totales que caigan dentro de cada producto
    Private Sub CalculoLinea(ByVal intFila As Integer, ByVal importeIVACambiado As Boolean)
        ' Recomputes one row from the price the user typed, which is treated as tax-inclusive for
        ' the rates that are enabled and visible.
        Dim fila As DataGridViewRow = dgvProductos.Rows(intFila)

        If Not fila.IsNewRow Then
            Dim varTasaImp As Double = 0
            If _incluirIVA And ColTasaIVA.Visible Then
                varTasaImp += CDbl(fila.Cells("ColTasaIVA").FormattedValue)
            End If
            If _incluirIEPS And ColTasaIEPS.Visible Then
                varTasaImp += CDbl(fila.Cells("ColTasaIEPS").FormattedValue)
            End If

            ' The ISH rate comes from the row's own cell when that column is shown, otherwise from
            ' the local tax with ID 1. It is folded into the price divisor only when _incluirISH
            ' is set, but the ISH amount below is always computed from it.
            Dim varISH As Double = 0
            If colTasaISH.Visible Then
                varISH = fila.Cells("colTasaISH").FormattedValue
            Else
                varISH = buscarTasaImpLocal(1) 'ISH Imp. Local
            End If

            If _incluirISH Then
                varTasaImp += varISH
            End If

            Dim valorUnitario As Double = fila.Cells("ColPrecio").FormattedValue
            ' Strips the included taxes from the price: with a typed price of 116 and only a 16
            ' percent IVA counted, 116 / 1.16 gives 100.
            valorUnitario = valorUnitario / (1 + varTasaImp / 100)
            ' agregar_los_conceptos sends this Tag value as the unit price, so the Tag must be
            ' refreshed whenever the price or rates change.
            fila.Cells("ColPrecio").Tag = valorUnitario ' Esto se cambia

            Dim Cantidad As Double = fila.Cells("ColCantidad").FormattedValue

            ' Continuing the example, a quantity of 2 gives 200; if ColDias is visible with 3
            ' days, it becomes 600.
            Dim subTotal As Double = valorUnitario * Cantidad

            If ColDias.Visible Then
                subTotal *= CDbl(fila.Cells("ColDias").FormattedValue)
            End If

            Dim varImporteDescuento As Double = fila.Cells("ColDescuento").FormattedValue
            'Aqui se le resta el importe del descuento
            Dim varBase As Double = subTotal - varImporteDescuento

            Dim varTasaIVA As Double = 0
            If ColTasaIVA.Visible Then
                varTasaIVA = fila.Cells("ColTasaIVA").FormattedValue
            End If

            Dim varTasaIEPS As Double = 0
            If ColTasaIEPS.Visible Then
                varTasaIEPS = fila.Cells("ColTasaIEPS").FormattedValue
            End If

            Dim varTasaIVARet As Double = 0
            If ColTasaIVARet.Visible Then
                varTasaIVARet = fila.Cells("ColTasaIVARet").FormattedValue
            End If

            ' The flag stays set while cells are written, so VerificarISH returns without acting;
            ' it is cleared after the Try whether or not a write failed.
            _estaLlenando = True
            Try
                fila.Cells("ColImporte").Value = subTotal
                ' When the caller reports that the user edited the IVA amount, that typed amount
                ' is kept and not recalculated from the rate.
                If Not importeIVACambiado Then
                    fila.Cells("ColImporteIVA").Value = varBase * (varTasaIVA / 100)
                End If
                fila.Cells("ColImporteIEPS").Value = varBase * (varTasaIEPS / 100)
                fila.Cells("ColImporteIVARet").Value = varBase * (varTasaIVARet / 100)
                fila.Cells("colImporteISH").Value = varBase * (varISH / 100)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error al calcular los impuestos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            _estaLlenando = False

            valorUnitario = Nothing
            Cantidad = Nothing
            subTotal = Nothing
            varImporteDescuento = Nothing
            varBase = Nothing
            varTasaIVA = Nothing
            varTasaIEPS = Nothing
            varTasaIVARet = Nothing
            GC.Collect()
        End If
        ' Renumbering runs even when the row is the editing row and no amounts were calculated.
        coloca_numeros()
        fila = Nothing
    End Sub
    ''' <summary>
    ''' Builds the same CFDI as generation but, in place of stamping, writes it to tmp.xml under the
    ''' startup path, reads it back into the PDF generator and shows it in frmReportes.
    ''' </summary>
    Private Sub VistaPreeliminar()
        If btnVistaPreeliminar.Enabled Then
            'Iniciamos validaciones
            pbFactura.Value = 1
            pbFactura.Text = "Validando"
            pbFactura.Size = New System.Drawing.Size(100, 18)
            If esInformacionCompleta(True) Then ' La informacion del comprobante esta completa
                ' The first row being the editing row means no products were entered.
                If Not dgvProductos.Rows.Item(0).IsNewRow Then
                    Dim Obj_Xml As New RVCFDI.GeneraCFDI
                    Dim Obj_PDF As New GeneraPDF.GeneraPDF

                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        Obj_Xml.Decimales = My.Settings.NumDecimales
                    End If

                    Dim clsCteDigital As New clsEvlaFen

                    pbFactura.Value = 2
                    pbFactura.Text = "Configurando"
                    Dim errorConfiguracion As String = Configurar_CFDI(Obj_Xml, clsCteDigital)

                    If errorConfiguracion = "" Then ' validamos que no existan mensajes de error al generar la factura
                        'agregamos la información del comprobante a la factura
                        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                            Obj_Xml.Decimales = My.Settings.NumDecimales
                        End If

                        'CFD 3.3
                        'PASO 1 escribimos el xml y lo leemos
                        Obj_Xml.escribirXML(Obj_Xml.Xml, Application.StartupPath, "tmp.xml")
                        Obj_PDF.Leer_XML(Application.StartupPath & "\tmp.xml")

                        'obtenemos los datos de la empresa
                        Dim clsEmpr As New clsEmpresas
                        clsEmpr.obtener_datos(My.Settings.EmpresaID)

                        'Obtenemos la propina que se dejó'
                        Dim varPropina As Double = 0
                        ' The tip text is converted to Double only when tips are enabled;
                        ' otherwise the value stays 0.
                        If _incluyePropina Then varPropina = txtPropinas.Text


                        'Obtenemos los datos de las observaciones
                        Dim strObserv As String = txtObservacion.Rtf
                        ' When the purchase order field is shown, the observations are prefixed
                        ' with "[provider|order|tip]", for example "[12|OC-5|0]" before the RTF
                        ' text.
                        If txtOrdComp.Visible Then strObserv = "[" & txtNoProv.Text & "|" & txtOrdComp.Text & "|" & varPropina.ToString & "]" &
                                strObserv

                        'obtenemos el número de sucursal
                        Dim varDomSuc As String = clsCteDigital.leyenda_cfdi(cbxTipoDeComprobante.SelectedValue.ToString)

                        ' With a branch selected, the branch's logo, name, slogan, phone, mail and
                        ' web page are used; otherwise the company's own values are used.
                        If chbSucursal.Checked Then
                            Using clstSuc As New clsSucursales
                                clstSuc.obtener_datos(cbxSucursales.SelectedValue)
                                Obj_PDF._Logo_PDF = clstSuc.rutaLogo
                                Obj_PDF.agregar_informacionAdicional(strObserv, clstSuc.nombre, clsEmpr.curp, clstSuc.eslogan, clstSuc.telefono, clstSuc.correo, _frmCliente.txtTelefono.Text, txtCorreoCliente.Text, _frmPago.cbxBanco.Text, varDomSuc, clstSuc.paginaWeb, cbxTipoDeComprobante.Text.ToString.ToUpper, clsEmpr.leyendapagare, varPropina, False)
                            End Using
                        Else
                            Obj_PDF._Logo_PDF = clsEmpr.archivologo
                            Obj_PDF.agregar_informacionAdicional(strObserv, clsEmpr.nombrecomercial, clsEmpr.curp, clsEmpr.eslogan, clsEmpr.telefono, clsEmpr.correo, _frmCliente.txtTelefono.Text, txtCorreoCliente.Text, _frmPago.cbxBanco.Text, varDomSuc, clsEmpr.sitioweb, cbxTipoDeComprobante.Text.ToString.ToUpper, clsEmpr.leyendapagare, varPropina, False)
                        End If
                        pbFactura.Value = 3
                        pbFactura.Text = "Generando vista previa"

                        pbFactura.Value = 4
                        pbFactura.Text = "Cargando vista previa"

                        If Obj_Xml.MensajeError = "" Then
                            Dim frmRep As New frmReportes()
                            frmRep.Reporte = 3
                            frmRep.intNumDecimales = My.Settings.NumDecimales
                            frmRep.dtsDatos = Obj_PDF.configurar_dataset_maestro()

                            'PAra la vista previa modificamos la Propina'
                            frmRep.dtsDatos.Tables("Observaciones").Rows(0)("Propina") = CDbl(txtPropinas.Text)

                            frmRep.strRuta_rpt = clsCteDigital.obtener_ruta_rpt(cbxTipoDeComprobante.SelectedValue)
                            frmRep.dtsDatosComplementos = frmRep.dtsDatos

                            'agregando complementos'
                            If frmRep.strRuta_rpt = "" Then
                                If Complemento.ContainsKey("Aerolineas") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptAerolineas.rpt"
                                End If

                                If Complemento.ContainsKey("Turista") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptTuristaPasajeroExtranjero.rpt"
                                End If

                                If Complemento.ContainsKey("Folio") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptFolio.rpt"
                                End If

                                If Complemento.ContainsKey("Divisas") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptDivisas.rpt"
                                End If

                                If Complemento.ContainsKey("ConsumoCombustible") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptConsumoDeCombustibles.rpt"
                                End If

                                If Complemento.ContainsKey("Leyendas") Then
                                    frmRep.strRuta_rpt = Application.StartupPath & "\reportes\rptLeyendasFiscales.rpt"
                                End If
                            End If

                            'mostramos la pre vista del cfdi
                            Try
                                ' If the first ShowDialog throws, it is called a second time; an
                                ' exception from that second call leaves the method before tmp.xml
                                ' is deleted.
                                frmRep.ShowDialog()
                            Catch ex As Exception
                                frmRep.ShowDialog()
                            End Try
                            frmRep.Dispose()
                            frmRep = Nothing
                            ' The temporary XML is deleted only on this successful path; the error
                            ' branches below leave it in place.
                            File.Delete(Application.StartupPath & "\tmp.xml")

                            GC.Collect()
                        Else
                            MessageBoxes.Show(Obj_Xml.MensajeError, "Vista previa no disponible", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    'Coloca los números de la columna ColNúmero
    Private Sub coloca_numeros()
        Dim intFila As Integer
        For intFila = 0 To dgvProductos.Rows.Count - 1
            Dim fila As DataGridViewRow = dgvProductos.Rows(intFila)
            'Cambiamos el número en la columnna
            If Not fila.IsNewRow Then
                fila.Cells("ColNumero").Value = intFila + 1
            End If
            fila = Nothing
        Next
    End Sub

    'Permite hacer TAB entre los campos de una fila si es que estás en MultiSelecto y el Enter lo enviara a una nueva línea
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                If dgvProductos.CurrentRow IsNot Nothing Then
                    ' On the last row, or when no row is current, False is returned and the key is
                    ' not marked as handled here.
                    If dgvProductos.CurrentRow.Index + 1 <> dgvProductos.RowCount Then
                        dgvProductos.EndEdit()
                        ' Descripción Doble enter
                        Try
                            ' Any exception here, such as a missing description value, is ignored
                            ' so that editing still resumes.
                            dgvProductos.CurrentRow.Cells("ColDescripcion").Value = dgvProductos.CurrentRow.Cells("ColDescripcion").Value.ToString
                        Catch ex As Exception

                        End Try
                        dgvProductos.BeginEdit(False)
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Case Else
                ' Every key except Enter goes to the base handling unchanged.
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

End Class
End Namespace
