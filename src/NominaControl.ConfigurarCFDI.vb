' Builds a signed CFDI 3.2 payroll receipt with the Nómina 1.2 complement from what the user
' entered in this control and its sub-forms (payment, client, separation, origin of resources).
' Configurar_CFDI loads the company, sums the grids, and feeds a GeneraCFDI object in node order:
' receipt, issuer, receiver, concept, then the payroll header, issuer, receiver, perceptions,
' deductions, other payments and disabilities. Along the way it also queues the receipt header in
' a clsEvlaFen object. After most stages it checks the generator's accumulated error list and
' stops with False, leaving the messages in obj_Xml for the caller. ObtenerClaveCombo is the
' helper that reads catalog keys out of data-bound combos.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Ionic.Zip
Imports System.Xml
Imports TimbradoRV
Imports RVCFDI
Imports System.Math
Imports DescargaMasivaXML
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports ContabilidadElectronica


Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

#Region "========== FUNCIONES PARA GENERAR XML POR WEBSERVICE =========="

    ''' <summary>
    ''' Returns True only when no schema error was recorded and MensajeError is empty both before
    ''' and after generaXMLBase64. It needs a company selected in cbxEmpresa and the _frmPago and
    ''' _frmCliente sub-forms filled, since their values are read without checks.
    ''' </summary>
    Function Configurar_CFDI(ByRef obj_Xml As GeneraCFDI, claseComprobante As clsEvlaFen) As Boolean

        Dim datos_empresa As New clsEmpresas
        Dim datos_cliente As New clsCliente

        Dim dt_regimenes As New DataTable
        Dim fecha_actual As Date = Date.Now
        ' Only row 0 of this table is used, as the single fiscal regime, so a company with no
        ' regimes makes that later lookup throw.
        dt_regimenes = datos_empresa.obtener_regimenes(CInt(cbxEmpresa.SelectedValue.ToString), False)
        Dim TotalPercepciones As Double
        Dim TotalDeducciones As Double
        Dim SumaPercepciones As Double
        Dim SumaDeducciones As Double
        Dim Total As Double
        Dim TotalPercepcionesGravadas As Double
        Dim TotalPercepcionesExentas As Double

        ' The certificate, key, key password, CURP, RFC and postal code used below are read from
        ' datos_empresa after this call.
        datos_empresa.obtener_datos(CInt(cbxEmpresa.SelectedValue.ToString))
        TotalPercepcionesGravadas = 0
        TotalPercepcionesExentas = 0
        ' INICIAN PERCEPCIONES

        'ciclo para sumar los rows del datagriview y obtener los montos gravados y exentos de las percepciones
        For i As Integer = 0 To dgvPercepciones.RowCount - 2
            ' The final grid row is never read, here and in every other RowCount - 2 loop. A blank
            ' amount cell makes CDbl throw.
            With dgvPercepciones.Rows(i)
                ' Rows with code 017 are kept out of the taxed and exempt totals because they are
                ' emitted later as an other-payment with subsidy, not as a perception. Example:
                ' rows 001 (5000 taxed) and 017 (300 exempt) give taxed 5000 and exempt 0.
                If Not (.Cells.Item("codigoPercepcion").Value.ToString = "017") Then
                    TotalPercepcionesGravadas += CDbl(.Cells.Item("importeGravadoPer").FormattedValue)
                    TotalPercepcionesExentas += CDbl(.Cells.Item("importeExentoPer").FormattedValue)
                End If
            End With
        Next
        Dim SumaDeduccionesImpuestos As Double

        TotalDeducciones = 0
        TotalPercepciones = 0

        For k As Integer = 0 To dgvDeducciones.RowCount - 2
            With dgvDeducciones.Rows(k)
                TotalDeducciones += CDbl(.Cells.Item("importeDed").FormattedValue)
            End With
        Next

        ' Subtotal is perceptions plus other payments, and the discount is other deductions plus
        ' tax deductions. Example: 10000 + 300 gives 10300, and 500 + 1200 gives 1700. Total is
        ' taken as shown in lblTotal through implicit conversion, not recomputed from these.
        SumaPercepciones = CDbl(lblSumaPercepciones.Text) + CDbl(lblOtrosPagos.Text)
        Total = lblTotal.Text
        SumaDeducciones = CDbl(lblDedOtras.Text) + CDbl(lblDedImpuestos.Text)
        SumaDeduccionesImpuestos = (lblDedImpuestos.Text)
        obj_Xml.saltarValidacion("YOUR_VALIDATION_KEY")

        obj_Xml.agregarCertificadoBase64(datos_empresa.certificadoBase64)
        obj_Xml.agregarComprobante("3.2", cbxSerie.Text, txtFolio.Text, fecha_actual.ToString, _frmPago.cbxFormaDePago.SelectedItem.ToString, "", SumaPercepciones, SumaDeducciones, "", "1", "MXN", Total, "egreso", "NA", datos_empresa.codigopostal, "", Nothing, Nothing, Nothing, 0)
        obj_Xml.agregarEmisor(My.Settings.RFCEmisor, StringExtensions.Limpiar(datos_empresa.nombre))
        obj_Xml.agregarRegimenFiscal(dt_regimenes.Rows(0).Item("reg_clave").ToString)
        obj_Xml.agregarReceptor(txtRFCempelado.Text, StringExtensions.Limpiar(_frmCliente.txtNombre.Text))
        ' One concept with quantity 1 whose unit value and amount both equal the subtotal.
        obj_Xml.agregarConcepto(1, "ACT", "", "Pago de nómina", SumaPercepciones, SumaPercepciones, "")
        Dim ClaveBanco As Integer
        With _frmPago
            Dim idBanco As String = obtenerIDporClave(cbxBanco.SelectedValue.ToString, "ban", "cat_bancos")
            ' A failed lookup (its error already shown) stops the receipt before its header is queued.
            If idBanco Is Nothing Then
                obj_Xml.Esquema.Errores.Mensajes.Add("No se pudo consultar el banco en el catálogo.")
                Return False
            End If
            ' Assigning the id text to an Integer converts it implicitly, so a non-numeric id
            ' throws here.
            ClaveBanco = idBanco
            ' Both calls are identical except that the checked branch passes the selected branch
            ' office as a final argument.
            If chbSucursal.Checked = True Then

                claseComprobante.agrega_encabezado(3.2, CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie.Text,
                                                  txtFolio.Text, fecha_actual.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID,
                                                  1, .cbxFormaDePago.SelectedItem.ToString,
                                                  CInt(.cbxCondicionesdePago.SelectedValue.ToString),
                                                  1, 2, clsEvlaFen.clasificacion_comprobante.recibo_de_nomina, ClaveBanco,
                                                  SumaPercepciones, SumaDeducciones, "", lblTotal.Text, True, txtObservacion.Text,
                                                  .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString, cbxSucursales.SelectedValue)

            Else
                claseComprobante.agrega_encabezado(3.2, CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie.Text,
                                                  txtFolio.Text, fecha_actual.ToString("yyyy-MM-ddTHH:mm:ss"), _frmCliente.ID,
                                                  1, .cbxFormaDePago.SelectedItem.ToString,
                                                  CInt(.cbxCondicionesdePago.SelectedValue.ToString),
                                                  1, 2, clsEvlaFen.clasificacion_comprobante.recibo_de_nomina, ClaveBanco,
                                                  SumaPercepciones, SumaDeducciones, "", lblTotal.Text, True, txtObservacion.Text,
                                                  .txtTipoCambio.Text, .cbxMoneda.SelectedValue.ToString)
            End If


        End With
        Dim Banco As String = ""
        ' Bank key "000" is sent to the receiver node as an empty bank.
        If Not (cbxBanco.SelectedValue Is Nothing) And cbxBanco.SelectedValue.ToString <> "000" Then
            Banco = cbxBanco.SelectedValue.ToString
        Else
            Banco = ""
        End If
        Dim relLaboral As String = ""
        ' The text is converted to a date for the comparison. A hire date on or before 01/01/1950
        ' counts as unset and is sent empty.
        If txtFechaRelacionLaboral.Text > CDate("01/01/1950") Then
            relLaboral = txtFechaRelacionLaboral.Text
        End If
        ' Any periodicity text other than "Otra Periodicidad" is sent as "O", and that text alone
        ' is sent as "E".
        Dim periodicidadPago As String = "O"
        If cbxPeriodicidadPago.Text = "Otra Periodicidad" Then
            periodicidadPago = "E"
        End If
        obj_Xml.agregarImpuestos(0, 0)
        obj_Xml._agregadoNomina12 = True

        Dim Otropagos As String = ""
        Dim Deducciones As String = ""
        Dim Percepciones As String = ""
        ' Totals that are zero or negative are passed as empty strings instead of "0". Example:
        ' lblOtrosPagos "0.00" gives "".
        If CDbl(lblOtrosPagos.Text) > 0 Then
            Otropagos = CDbl(lblOtrosPagos.Text).ToString
        End If

        If CDbl(lblTotalDeducciones.Text) > 0 Then
            Deducciones = CDbl(lblTotalDeducciones.Text).ToString
        End If

        If CDbl(lblSumaPercepciones.Text) > 0 Then
            Percepciones = CDbl(lblSumaPercepciones.Text).ToString
        End If

        obj_Xml.agregarNomina12("1.2", periodicidadPago, dtpFechaPago.Text, dtpFechaInicio.Text, dtpFechaFin.Text, txtNumDiasPagados.Text, Percepciones, Deducciones, Otropagos)
        'Verificar si en la validación del XML hubo algún error al generar el comprobante
        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            ' Each stage's error check stops the build at the first stage that records a message,
            ' so later nodes are never added on top of an invalid one.
            Return False
        End If

        obj_Xml.agregarNominaEmisor12(datos_empresa.curp, txtRegistroPatronal.Text, datos_empresa.RFC)

        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If

        '/////////////////////////////////////////////////////
        '//              Elemento Entidad Sncf
        '/////////////////////////////////////////////////////
        If _OrigenRecurso.dgvOrigen.RowCount > 0 Then
            Dim OrigenRecurso As String
            Dim MontoRecurso As String
            ' Unlike the other grids, every row is read here. The origin code is the first two
            ' characters of colOrigen, so shorter text throws. Only origin "IM" sends its amount,
            ' formatted to two decimals (1234.5 becomes "1234.50"). Any other origin sends an
            ' empty amount.
            For i As Integer = 0 To _OrigenRecurso.dgvOrigen.RowCount - 1
                OrigenRecurso = _OrigenRecurso.dgvOrigen.Rows(i).Cells("colOrigen").Value.ToString.Substring(0, 2)
                MontoRecurso = CDbl(_OrigenRecurso.dgvOrigen.Rows(i).Cells("colMonto").Value).ToString("F02")

                'obtener Origen del recurso
                If OrigenRecurso = "IM" Then
                    obj_Xml.agregarNominaEmisorEntidadSNCF12(OrigenRecurso, MontoRecurso)
                Else
                    obj_Xml.agregarNominaEmisorEntidadSNCF12(OrigenRecurso, "")
                End If

            Next
        End If
        ' Each key is read from the bound row of its combo through ObtenerClaveCombo, so every one
        ' of these combos must have a selected DataRowView.
        Dim R_R As String = ObtenerClaveCombo(cbxRiesgoPuesto)
        Dim TContrato As String = ObtenerClaveCombo(cbxTipoContrato)
        Dim TJornada As String = ObtenerClaveCombo(cbxTipoJornada)
        Dim TRegimen As String = ObtenerClaveCombo(cbxTipoRegimen)
        Dim TPeriodicidad As String = ObtenerClaveCombo(cbxPeriodicidadPago)
        Dim TBanco As String = ObtenerClaveCombo(cbxBanco)

        ' Empty salary boxes are overwritten with "0" on screen so the CDbl conversions in the
        ' next call do not fail.
        If txtSalarioBase.Text = "" Then
            txtSalarioBase.Text = "0"
        End If
        If txtSalarioDiario.Text = "" Then
            txtSalarioDiario.Text = "0"
        End If
        obj_Xml.agregarNominaReceptor12(txtCURP.Text, txtNumSeguridadSocial.Text, relLaboral, lblAntiguedad.Text, TContrato, cbxSindicalizado.Text, TJornada, TRegimen, txtNumEmpleado.Text, cbxDepartamento.Text, cbxPuesto.Text, R_R, TPeriodicidad, Banco, txtCLABE.Text, CDbl(txtSalarioBase.Text).ToString, CDbl(txtSalarioDiario.Text).ToString, cbxEntidadFed.SelectedValue)
        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If

        '' INICIAN PERCEPCIONES
        If CDbl(lblPerSueldos.Text) > 0 Or CDbl(lblPerSeparacion.Text) > 0 Or CDbl(lblPerJubilacion.Text) > 0 Or _
            TotalPercepcionesGravadas > 0 Or TotalPercepcionesExentas > 0 Then

            ' Reached only when salaries, separation or retirement labels, or the grid's taxed or
            ' exempt totals, are positive. Otherwise no perceptions node is added at all.
            Dim sumaExent As String = ""
            Dim sumaGrav As String = ""

            If CDbl(lblPerSeparacion.Text) > 0 Then
                sumaExent = CDbl(lblPerSeparacion.Text).ToString
            End If
            If CDbl(lblPerJubilacion.Text) > 0 Then
                sumaGrav = CDbl(lblPerJubilacion.Text).ToString
            End If

            ' The last two values are the grid totals computed at the top, so they exclude code
            ' 017 rows.
            obj_Xml.agregarNominaPercepciones12(CDbl(lblPerSueldos.Text).ToString, sumaExent, sumaGrav, TotalPercepcionesGravadas.ToString, TotalPercepcionesExentas.ToString)

            ' AGREGAR LAS PERCEPCIONES Y LAS EXENTAS
            Dim GridPercepciones As DataGridViewRow

            For i As Integer = 0 To dgvPercepciones.RowCount - 2

                GridPercepciones = dgvPercepciones.Rows(i)
                ' Later checks overwrite earlier ones, so the tooltip wins over the formatted
                ' value, which wins over the raw value. Example: value "A", formatted "B", empty
                ' tooltip gives "B". A cell whose Value is Nothing throws on ToString.
                Dim ConceptoPercepcion As String = ""

                If GridPercepciones.Cells("conceptoPercepcion").Value.ToString <> "" Then
                    ConceptoPercepcion = GridPercepciones.Cells("conceptoPercepcion").Value.ToString
                End If
                If GridPercepciones.Cells("conceptoPercepcion").FormattedValue.ToString <> "" Then
                    ConceptoPercepcion = GridPercepciones.Cells("conceptoPercepcion").FormattedValue.ToString
                End If
                If GridPercepciones.Cells("conceptoPercepcion").ToolTipText.ToString <> "" Then
                    ConceptoPercepcion = GridPercepciones.Cells("conceptoPercepcion").ToolTipText.ToString
                End If

                'Verificar si la percepcion no es de subsidio aplicado
                If Not (GridPercepciones.Cells("codigoPercepcion").FormattedValue.ToString = "017") Then
                    ' Rows with code 023 also attach the separation and indemnity data from
                    ' _frmSeparacion, with amounts formatted as "0.00".
                    obj_Xml.agregarNominaPercepcionesPercepcion12(GridPercepciones.Cells("codigoPercepcion").FormattedValue.ToString, GridPercepciones.Cells("clavePercepcion").FormattedValue.ToString, ConceptoPercepcion, CDbl(GridPercepciones.Cells("importeGravadoPer").FormattedValue).ToString, CDbl(GridPercepciones.Cells("importeExentoPer").FormattedValue).ToString)
                    If GridPercepciones.Cells("codigoPercepcion").FormattedValue.ToString = "023" Then
                        obj_Xml.agregarNominaPercepcionesSeparacionIndemnizacion12(CDbl(_frmSeparacion.txtTotalPagado.Text).ToString("0.00"), _frmSeparacion.txtAnyosServicio.Text, CDbl(_frmSeparacion.txtUltimoSueldoMensual.Text).ToString("0.00"), CDbl(_frmSeparacion.txtIngresoAcumulable.Text).ToString("0.00"), CDbl(_frmSeparacion.txtIngresoNoAumulable.Text).ToString("0.00"))
                    End If
                Else
                    ' A code 017 row becomes an other-payment of type "002" whose amount is taxed
                    ' plus exempt, plus a subsidy node with the same sum. Example: 0 + 300 sends
                    ' "300" to both.
                    obj_Xml.agregarNominaOtrosPagosOtroPago12("002", GridPercepciones.Cells("clavePercepcion").FormattedValue.ToString, ConceptoPercepcion, (CDbl(GridPercepciones.Cells("importeGravadoPer").FormattedValue) + CDbl(GridPercepciones.Cells("importeExentoPer").FormattedValue)).ToString)
                    obj_Xml.agregarNominaOtrosPagosOtroPagoSubsidioAlEmpleo12((CDbl(GridPercepciones.Cells("importeGravadoPer").FormattedValue) + CDbl(GridPercepciones.Cells("importeExentoPer").FormattedValue)).ToString)
                End If

                'AGREGAR HORAS EXTRAS
                If GridPercepciones.Cells("codigoPercepcion").FormattedValue.ToString = "019" Then
                    ' Overtime rows are linked to a 019 perception by position: rowPercepcion must
                    ' equal this row's current index as text. The link holds only while the
                    ' indexes stay in step.
                    For Each RowHoras As DataGridViewRow In dgvHorasExtra.Rows
                        If RowHoras.Cells("rowPercepcion").Value.ToString = i.ToString Then
                            Dim Tipo_de_Horas As String = ""
                            ' "Dobles" maps to "01", "Triples" to "02" and "Simples" to "03". Any
                            ' other text leaves the type empty.
                            If RowHoras.Cells("tipoHoras").FormattedValue.ToString = "Dobles" Then Tipo_de_Horas = "01"
                            If RowHoras.Cells("tipoHoras").FormattedValue.ToString = "Triples" Then Tipo_de_Horas = "02"
                            If RowHoras.Cells("tipoHoras").FormattedValue.ToString = "Simples" Then Tipo_de_Horas = "03"
                            obj_Xml.agregarNominaPercepcionesPercepcionHorasExtra12(RowHoras.Cells("diasHoras").FormattedValue.ToString, Tipo_de_Horas, RowHoras.Cells("horasExtra").FormattedValue.ToString, CDbl(RowHoras.Cells("importeHoras").FormattedValue.ToString).ToString)
                        End If
                    Next
                End If
            Next

        End If

        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If

        ' The tax-deduction total comes from SumaDeduccionesImpuestos, filled from lblDedImpuestos
        ' through implicit conversion, and is passed empty when it is not positive.
        If CDbl(lblDedOtras.Text) > 0 Or CDbl(lblDedImpuestos.Text) > 0 Then
            Dim dedImp As String = ""
            If SumaDeduccionesImpuestos > 0 Then dedImp = SumaDeduccionesImpuestos.ToString

            obj_Xml.agregarNominaDeducciones12(CDbl(lblDedOtras.Text).ToString, dedImp)
            Dim DedOtras As DataGridViewRow
            'CODIGO NUEVO DEDUCCIONES

            For j As Integer = 0 To dgvDeducciones.Rows.Count - 2

                DedOtras = dgvDeducciones.Rows(j)
                ' Same precedence as for perceptions (tooltip, then formatted value), except that
                ' the first check tests the formatted value but stores the raw value.
                Dim ConceptoDeduccion As String = ""

                If DedOtras.Cells("conceptoDeduccion").FormattedValue.ToString <> "" Then
                    ConceptoDeduccion = DedOtras.Cells("conceptoDeduccion").Value.ToString
                End If
                If DedOtras.Cells("conceptoDeduccion").FormattedValue.ToString <> "" Then
                    ConceptoDeduccion = DedOtras.Cells("conceptoDeduccion").FormattedValue.ToString
                End If
                If DedOtras.Cells("conceptoDeduccion").ToolTipText.ToString <> "" Then
                    ConceptoDeduccion = DedOtras.Cells("conceptoDeduccion").ToolTipText.ToString
                End If

                ' A concept longer than 100 characters that contains "(" is cut just before its
                ' first "(". Example: "Préstamo personal ... (saldo pendiente ...)" keeps only
                ' "Préstamo personal ...".
                If ConceptoDeduccion.Length > 100 AndAlso ConceptoDeduccion.Contains("(") Then
                    ConceptoDeduccion = ConceptoDeduccion.Substring(0, ConceptoDeduccion.IndexOf("("))
                End If

                obj_Xml.agregarNominaDeduccionesDeduccion12(DedOtras.Cells("codigoDeduccion").FormattedValue.ToString, DedOtras.Cells("claveDeduccion").FormattedValue.ToString, ConceptoDeduccion, CDbl(DedOtras.Cells("importeDed").FormattedValue).ToString)
                SumaDeducciones += CDbl(DedOtras.Cells("importeDed").FormattedValue)

            Next

        End If

        ' Other payments are emitted under the same condition as the perceptions node, so with no
        ' perceptions this grid is ignored.
        If CDbl(lblPerSueldos.Text) > 0 Or CDbl(lblPerSeparacion.Text) > 0 Or CDbl(lblPerJubilacion.Text) > 0 Or _
           TotalPercepcionesGravadas > 0 Or TotalPercepcionesExentas > 0 Then
            ' VALIDACION OTROS PAGOS
            For J As Integer = 0 To dgvOtrosPagos.RowCount - 2
                Dim Otro_Pago = dgvOtrosPagos.Rows(J)
                Dim oPago As String = Otro_Pago.Cells.Item("conceptoOtrosPagos").FormattedValue.ToString
                Dim CodigoOtroPago As String = Otro_Pago.Cells.Item("codigoOtrosPagos").FormattedValue.ToString
                obj_Xml.agregarNominaOtrosPagosOtroPago12(CodigoOtroPago,
                Otro_Pago.Cells.Item("claveOtrosPagos").FormattedValue.ToString, oPago, CDbl(Otro_Pago.Cells.Item("importeOtr").FormattedValue).ToString)
                ' For code 002 the subsidy amount comes from txtSubsidioCausado, not from the
                ' row's own amount.
                If CodigoOtroPago = "002" Then
                    obj_Xml.agregarNominaOtrosPagosOtroPagoSubsidioAlEmpleo12(CDbl(txtSubsidioCausado.Text).ToString)
                End If
            Next


        End If
        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If
        ' Every row of this grid is read. The disability type uses the raw Value, while days and
        ' discount use the formatted values.
        For Each rowI As DataGridViewRow In dgvIncapacidades.Rows
            obj_Xml.agregarNominaIncapacidadesIncapacidad12(rowI.Cells("diasIncapacidad").FormattedValue.ToString, rowI.Cells("tipoIncapacidad").Value.ToString, CDbl(rowI.Cells("descuentoIncapacidad").FormattedValue.ToString).ToString)
        Next

        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If

        If obj_Xml.Esquema.Errores.Mensajes.Count > 0 Then
            Return False
        End If

        ' The XML is generated with the company's key and key password only when no message is
        ' pending. The result then depends on MensajeError being empty after generation.
        If obj_Xml.MensajeError = "" Then

            obj_Xml.generaXMLBase64(datos_empresa.llaveBase64, datos_empresa.clavellave)
            If obj_Xml.MensajeError = "" Then
                Return True
            Else
                Return False
            End If
        Else

            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' FUNCIONES PUBLICAS
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
#Region "======================== FUNCIONES PUBLICAS ==================================="

    ''' <summary>
    ''' Expects the combo's items to be DataRowView. With no selection, CType yields Nothing and
    ''' row.Row throws. Column names are matched with case-sensitive Contains, and the last matching
    ''' column wins. Example: columns id, clave_riesgo and descripcion return clave_riesgo's value.
    ''' The result is "" when no column matches.
    ''' </summary>
    Public Function ObtenerClaveCombo(combo As ComboBoxEx, Optional columnName As String = "clave") As String
        Dim ClaveCombo As String
        Dim row As DataRowView = CType(combo.SelectedItem, DataRowView)
        ClaveCombo = ""
        For Each column As DataColumn In row.Row.Table.Columns
            If column.ColumnName.Contains(columnName) Then
                ClaveCombo = column.ColumnName
            End If
        Next
        If (ClaveCombo <> "") Then
            Return row.Row(ClaveCombo).ToString
        End If
        Return ""
    End Function


#End Region

End Class
