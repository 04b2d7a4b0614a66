' Builds, stamps and follows up an invoice from this control, and keeps its totals in step with
' the estimate, amortization, deduction and other-expense inputs. Edits to the estimate or
' amortization boxes run CalculaDeducciones, which rewrites each deduction row from its rate, and
' then CalculoTotales, which sums both grids and fills the subtotal, IVA, total and balance
' fields. Each computed field keeps its raw number in Tag and a currency string in Text, and later
' steps read the Tag. Generar asks for confirmation, then runs esInformacionCompleta and
' generar_CFDI, which configures, stamps, prints and mails the invoice while advancing pbFactura.
' The shared _estaLlenando flag marks programmatic loading and suppresses recalculation.
Imports GeneraPDF.clases
Imports RVCFDI

Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns True when stamping succeeded, or when the user chooses to leave the window after a
    ''' failure, and False only when the user stays to retry. With timbrar False the invoice goes to
    ''' timbrar_comprobante with its fourth argument False and is always treated as not generated,
    ''' so the retry prompts still follow.
    ''' </summary>
    Function generar_CFDI(ByVal timbrar As Boolean) As Boolean

        Dim CFDI As New RVCFDI.GeneraCFDI


        ' Decimales is only overridden for settings from 0 to 6; any other setting leaves the
        ' GeneraCFDI default in place.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            CFDI.Decimales = My.Settings.NumDecimales
        End If

        Dim f As New clsEvlaFen

        ' Generar left pbFactura at 1 of 5; this step and the two increments below take it to 4.
        If timbrar Then pbFactura.Value += 1 : pbFactura.Text = "Configurando" 'Actualiza la barra de estado
        Configurar_CFDI(CFDI, f)

        ' An empty MensajeError after Configurar_CFDI is the only sign here that configuration
        ' succeeded.
        If CFDI.MensajeError = "" Then
            If timbrar Then

                pbFactura.Value += 1 : pbFactura.Text = "Timbrando" 'Actualiza la barra de estado

                f.timbrar_comprobante(CFDI, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, True, True)
                ' Printing and mailing happen only after a stamp with no error message, and their
                ' own failures just show a message without changing the True result.
                If f.MensajeDeError = "" Then

                    pbFactura.Value += 1


                    generar_CFDI = True

                    If chbImprimir.Checked Then
                        pbFactura.Text = "Imprimiendo" 'Actualiza la barra de estado
                        If f.imprimir(cbxEmpresa.SelectedValue, cbxSerie.Text, txtFolio.Text, cbxImpresora.Text, False) Then
                            MessageBoxes.Show("Ocurrió un error al imprimir el comprobante." & vbCrLf & f.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If


                    ' Mail is skipped when the client address is blank or only spaces.
                    If chbEnviarCorreoElectronico.Checked And Not (txtCorreoCliente.Text.Trim = "") Then
                        pbFactura.Text = "Enviando por correo" 'Actualiza la barra de estado
                        f.enviar_comprobante(cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, cbxSerie.Text, txtFolio.Text, dtpFecha.Value, txtCorreoCliente.Text, _frmCliente.ID.ToString)

                        If Not (f.MensajeDeError = "") Then
                            MessageBoxes.Show("Ocurrió un error al enviar por correo electrónico el comprobante" & vbCrLf & f.MensajeDeError, "Error al enviar por correo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If


                Else
                    MessageBoxes.Show("Ocurrió un error al timbrar el comprobante." & vbCrLf & f.MensajeDeError, "Error al generar comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    generar_CFDI = False
                End If
            Else

                f.timbrar_comprobante(CFDI, cbxEmpresa.SelectedValue, My.Settings.RFCEmisor, False, True)
                generar_CFDI = False
            End If
        Else
            MessageBoxes.Show("Ocurrió un error al guardar el comprobante." & vbCrLf & CFDI.MensajeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            generar_CFDI = False
        End If

        ' After any failure the user chooses: OK stays and deletes the saved invoice through
        ' borrar_comprobante_seguro for a retry; Cancel leaves and returns True, and the invoice
        ' is deleted unless the user answers Yes to keep it for later.
        If Not (generar_CFDI) Then
            If MessageBoxes.Show("No se ha generado su comprobante." & vbCrLf & "¿Desea permanecer en esta ventana para intentarlo nuevamente?", "Comprobante no generado", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                generar_CFDI = True
                If MessageBoxes.Show("Antes de salir de la ventana." & vbCrLf & "¿Desea guardar la información de su comprobante para generarlo posteriormente?", "Saliendo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Else
                    f.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
                End If
            Else
                f.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)
            End If
        Else
            MessageBoxes.Show("CFDI generado correctamente", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Function

    ''' <summary>
    ''' Generar is only assigned through generar_CFDI or on a missing company, so a declined
    ''' confirmation, a failed validation or no company all give False.
    ''' </summary>
    Function Generar() As Boolean


        If MessageBoxes.Show("¿Desea generar este comprobante?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

            If cbxEmpresa.SelectedIndex >= 0 Then

                ' A maximum of 5 with Validando at 1 leaves room for the three increments made
                ' inside generar_CFDI.
                pbFactura.Maximum = 5
                pbFactura.Value = 1 'Actualiza la barra de estado
                pbFactura.Text = "Validando" 'Actualiza la barra de estado

                If esInformacionCompleta(True) Then
                    Generar = generar_CFDI(True)
                End If


            Else
                MessageBoxes.Show("No ha seleccionado ninguna empresa", "Sin empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Generar = False
            End If

            ' The progress bar is cleared on every path past the confirmation, so it never shows a
            ' stale step.
            pbFactura.Value = 0 'Actualiza la barra de estado
            pbFactura.Text = "" 'Actualiza la barra de estado
            pbFactura.Refresh()
        Else
            Return (False)
        End If

    End Function

    ''' <summary>
    ''' Runs only when both the amortization and estimate texts are non-empty and numeric and no
    ''' loading is under way; otherwise every total keeps its previous value.
    ''' </summary>
    Private Sub CalculoTotales()

        If txtAmortizacion.Text <> "" And IsNumeric(txtAmortizacion.Text) And txtEstimacion.Text <> "" And IsNumeric(txtEstimacion.Text) And Not _estaLlenando Then


            Dim _Amortizacion As Double = txtAmortizacion.Text
            Dim Amortizaciontotal As Double = _Amortizacion

            ' "Con" in the checkbox text means the typed amortization already includes IVA: with
            ' tasaIVA 16 and 1160 typed, the net amortization is 1000 and AnticipoIVA 160; without
            ' it the net stays 1160 and AnticipoIVA is 185.6.
            If chbAnticipoSinIVA.Text.Contains("Con") Then Amortizaciontotal = _Amortizacion / (1 + (tasaIVA / 100))

            Dim AnticipoIVA As Double = Amortizaciontotal * (tasaIVA / 100)
            Dim TotalDeducciones As Double = SumaDeducciones()
            Dim _TotalOtrosGastos As Double = SumaOtrosGastos()
            Dim _Subtotal As Double = TotalDeducciones

            ' The estimate comes from Tag, the raw value stored by txtEstimacion_TextChanged, not
            ' from the formatted text.
            Dim _Estimacion As Double = txtEstimacion.Tag
            Dim Estimación As Double = lblExtimacionConIVA.Text

            If chbAfectaTotal.Checked = True Then _Estimacion = _Estimacion - _TotalOtrosGastos 'DESCONTAR LOS GASTOS
            lblDeducciones.Text = FormatCurrency(TotalDeducciones, My.Settings.NumDecimales)

            ' lblOtrosGastos shows the gross amortization: the typed amount when it already
            ' includes IVA, otherwise amount plus its IVA (1160 or 1345.6 in the example above).
            If chbAnticipoSinIVA.Text.Contains("Con") Then
                lblOtrosGastos.Text = FormatCurrency(_Amortizacion, My.Settings.NumDecimales)
                lblOtrosGastos.Tag = _Amortizacion
            Else
                lblOtrosGastos.Text = FormatCurrency(AnticipoIVA + _Amortizacion, My.Settings.NumDecimales) 'como no es tasa cero si lleva iva
                lblOtrosGastos.Tag = AnticipoIVA + _Amortizacion
            End If



            txtTotalOtrosGastos.Text = FormatCurrency(_TotalOtrosGastos, My.Settings.NumDecimales)
            txtTotalOtrosGastos.Tag = _TotalOtrosGastos

            txtTotalDeducciones.Text = FormatCurrency(TotalDeducciones, My.Settings.NumDecimales)
            txtTotalDeducciones.Tag = TotalDeducciones

            ' When chbAfectaTotal is checked other expenses are already out of _Estimacion, so IVA
            ' excludes them; otherwise IVA is on estimate minus amortization only. Example:
            ' estimate 10000, other expenses 500, net amortization 1000, tasa 16: checked gives
            ' IVA 1360, unchecked 1440, and both give subtotal 8500.
            Dim _ImporteIVA As Double = (_Estimacion - Amortizaciontotal) * (tasaIVA / 100)
            txtImporteIVA.Text = FormatCurrency(_ImporteIVA, My.Settings.NumDecimales)
            txtImporteIVA.Tag = _ImporteIVA

            Dim Subtotal As Double
            If chbAfectaTotal.Checked = True Then
                Subtotal = _Estimacion - Amortizaciontotal

            Else
                Subtotal = _Estimacion - Amortizaciontotal - _TotalOtrosGastos
            End If
            ' Deductions moved into the subtotal are zeroed so the total below does not subtract
            ' them twice; lblDeducciones was already set to the full amount.
            If chbIncluirDedSubtotal.Checked Then
                Subtotal = Subtotal - TotalDeducciones
                TotalDeducciones = 0
            End If
            txtSubtotal.Text = FormatCurrency(Subtotal, My.Settings.NumDecimales)
            txtSubtotal.Tag = Subtotal

            ' Total is subtotal plus IVA minus any remaining deductions, and lblSaldoAPagar
            ' mirrors it in both Text and Tag.
            txtTotal.Text = FormatCurrency(Subtotal + _ImporteIVA - TotalDeducciones, My.Settings.NumDecimales)
            txtTotal.Tag = Subtotal + _ImporteIVA - TotalDeducciones

            lblSaldoAPagar.Text = FormatCurrency(CDbl(txtTotal.Tag), My.Settings.NumDecimales)
            lblSaldoAPagar.Tag = CDbl(txtTotal.Tag)

            _Amortizacion = Nothing
            _TotalOtrosGastos = Nothing
            Amortizaciontotal = Nothing
            AnticipoIVA = Nothing
            TotalDeducciones = Nothing
            _Subtotal = Nothing
            _Estimacion = Nothing
            Estimación = Nothing
            _ImporteIVA = Nothing
            GC.Collect()
        End If

    End Sub

    ''' <summary>
    ''' Adds the deduction amounts, each rounded to 2 decimals first. The loop stops one row short
    ''' of the count, so the grid's last row (the new-entry row when adding is enabled) is left out,
    ''' and an empty grid gives 0.
    ''' </summary>
    Private Function SumaDeducciones() As Double

        Dim suma As Double = 0
        Dim _suma As Double
        Dim _importeDeduccion As Double
        For i As Integer = 0 To dgvDeducciones.Rows.Count - 2
            _importeDeduccion = dgvDeducciones.Rows(i).Cells("Colimporte").Value
            suma += Math.Round(_importeDeduccion, 2)
        Next

        _suma = suma
        suma = 0
        GC.Collect()
        Return (_suma)

    End Function

    ''' <summary>
    ''' Uses the same row range as SumaDeducciones, but adds the amounts without rounding.
    ''' </summary>
    Private Function SumaOtrosGastos() As Double

        Dim suma As Double = 0
        Dim _suma As Double

        For i As Integer = 0 To dgvOtrosGastos.Rows.Count - 2
            suma += dgvOtrosGastos.Rows(i).Cells("ColImporteGastos").Value
        Next


        _suma = suma
        suma = 0
        GC.Collect()
        Return (_suma)

    End Function

    Private Sub txtEstimacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEstimacion.TextChanged
        If txtEstimacion.Text <> "" Then

            If IsNumeric(txtEstimacion.Text) Then
                '--------solo carga
                Dim _Estimacion As Double
                ' During loading the Tag already holds the value to use, so the formatted text is
                ' not reparsed; otherwise the typed text becomes the new raw value.
                If _estaLlenando Then
                    _Estimacion = txtEstimacion.Tag
                Else
                    _Estimacion = txtEstimacion.Text
                End If

                '------------------valor real

                txtEstimacion.Tag = _Estimacion

                ' Other expenses are taken out only for the IVA-inclusive label; the Tag keeps the
                ' full estimate, which CalculoTotales and CalculaDeducciones read.
                If chbAfectaTotal.Checked = True Then _Estimacion -= SumaOtrosGastos()

                lblExtimacionConIVA.Text = FormatCurrency(_Estimacion * (1 + (tasaIVA / 100)), My.Settings.NumDecimales)
                lblExtimacionConIVA.Tag = _Estimacion * (1 + (tasaIVA / 100))

                ' Deductions are rewritten first so CalculoTotales sums the new amounts;
                ' CalculaDeducciones also leaves _estaLlenando False, so CalculoTotales runs even
                ' when this handler was entered during loading.
                CalculaDeducciones()

                CalculoTotales()
                _Estimacion = Nothing
                GC.Collect()
            Else
                ' Non-numeric input is replaced by a formatted zero with a zero Tag; empty text is
                ' left as it is and recalculates nothing.
                txtEstimacion.Text = FormatCurrency("0", My.Settings.NumDecimales)
                txtEstimacion.Tag = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as txtEstimacion_TextChanged for the amortization box, storing the
    ''' raw value in Tag and then recomputing deductions before totals.
    ''' </summary>
    Private Sub txtAmortizacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmortizacion.TextChanged

        If txtAmortizacion.Text <> "" Then
            If IsNumeric(txtAmortizacion.Text) Then
                '--------solo carga
                Dim _Amortizacion As Double
                If _estaLlenando Then
                    _Amortizacion = txtAmortizacion.Tag
                Else
                    _Amortizacion = txtAmortizacion.Text
                End If

                '------------------valor real

                txtAmortizacion.Tag = _Amortizacion
                CalculaDeducciones()

                CalculoTotales()
                _Amortizacion = Nothing
                GC.Collect()
            Else
                txtAmortizacion.Text = FormatCurrency("0", My.Settings.NumDecimales)
                txtAmortizacion.Tag = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every deduction row is recomputed as (estimate minus all other expenses) times its rate,
    ''' whatever chbAfectaTotal says: estimate 10000, other expenses 500 and rate 2 give 190.
    ''' </summary>
    Private Sub CalculaDeducciones()

        Dim Estimacion As Double = txtEstimacion.Tag
        Dim _SumaOtrosGastos As Double = SumaOtrosGastos()
        Dim importeDeduccion As Double

        Dim importeReal As Double
        Dim tasa As Double
        ' The flag is raised while cells are written, so code that checks _estaLlenando, such as
        ' CalculoTotales, treats the writes as loading. It is lowered after the Try, so an error
        ' does not leave it set, and rows written before the error keep their new amounts.
        _estaLlenando = True
        Try
            For i As Integer = 0 To dgvDeducciones.RowCount - 2
                Dim row As DataGridViewRow = dgvDeducciones.Rows(i)
                importeReal = Estimacion - _SumaOtrosGastos
                tasa = row.Cells("Coltasa").Value

                importeDeduccion = importeReal * (tasa / 100)
                row.Cells("Colimporte").Value = importeDeduccion
            Next
        Catch ex As Exception
            MessageBoxes.Show("Ocurrio un error al calcular las deducciones" & vbCrLf & "Contacte a soporte tecnico", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        _estaLlenando = False
        importeReal = 0
        tasa = 0
        importeDeduccion = 0
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Checks the invoice fields in a fixed order and returns False at the first failure. With
    ''' mostrarMensajes False it only reports the outcome; with True it also shows a message and
    ''' focuses the field or the client or payment tab.
    ''' </summary>
    Function esInformacionCompleta(ByVal mostrarMensajes As Boolean) As Boolean

        Dim eEmpresa As New clsEmpresas

        ' An empty folio passes; a non-empty one must be numeric.
        If txtFolio.Text <> "" Then
            If Not IsNumeric(txtFolio.Text) Then
                If mostrarMensajes Then
                    MessageBoxes.Show("El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtFolio.Select(0, 0)
                    txtFolio.Focus()
                End If
                Return (False)

            End If
        End If

        If txtDescripcion.Text = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("No ha definido una descripción del concepto", "Sin descripción del concepto", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDescripcion.Select(0, 0)
                txtDescripcion.Focus()
            End If
            Return (False)
        End If


        If txtUnidad.Text.Trim = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("No ha definido una unidad para el concepto de la facutra", "Sin unidad del concepto", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtUnidad.Select(0, 0)
                txtUnidad.Focus()
            End If
            Return (False)
        End If

        ' The total is parsed from its currency text; zero passes and only negatives fail.
        If CDbl(txtTotal.Text) < 0 Then
            If mostrarMensajes Then
                MessageBoxes.Show("La factura debe ser mayor o igual a $0.00", "Total incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtTotal.Select(0, 0)
                txtTotal.Focus()
            End If
            Return (False)
        End If


        If txtInformacion.Text.Trim() = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("El contrato no puede estar vacio", "Sin contrato", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtInformacion.Select(0, 0)
                txtInformacion.Focus()
            End If
            Return (False)
        End If

        ' agregar_cliente_nuevo is called when no client form exists, or when its code is still
        ' the placeholder "[CODIGO]" and any client field on this control has text; its failure
        ' returns False with no message here.
        If _frmCliente Is Nothing OrElse (_frmCliente.lblCodigoCliente.Text = "[CODIGO]" And (txtRFCCliente.Text <> "" Or txtNombreCliente.Text <> "" Or txtCorreoCliente.Text <> "")) Then
            If Not agregar_cliente_nuevo() Then
                Return (False)
            End If
        End If

        ' The trimmed RFC needs at least 12 characters.
        If _frmCliente.txtRFC.Text.Trim.Length <= 11 Then
            If mostrarMensajes Then

                MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC 'Nombre para enfocar
                MostrarCliente() 'Enfoca la pestaña de clientes
            End If
            Return (False)
        End If


        If _frmCliente.txtNombre.Text.Trim = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("El nombre del cliente no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Nombre 'Nombre para enfocar
                MostrarCliente() 'Enfoca la pestaña de clientes
            End If
            Return (False)
        End If

        If _frmCliente.txtCalle.Text.Trim = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("El campo de calle está vacío", "Dirección sin calle", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Calle
                MostrarCliente()
            End If
            Return (False)
        End If

        If _frmCliente.txtPais.Text.Trim = "" Then
            If mostrarMensajes Then
                MessageBoxes.Show("El campo de país está vacío", "Dato faltante", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Pais
                MostrarCliente()
            End If
            Return (False)
        End If

        If _frmPago.estaLleno = False Then
            If mostrarMensajes Then
                MessageBoxes.Show("No ha definido el método de pago", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MostrarPago()
            End If
            Return (False)
        End If

        ' Only the error message of the clsEmpresas created at the top of this method is checked
        ' here.
        If Not (eEmpresa.mensajeDeError = "") Then
            If mostrarMensajes Then MessageBoxes.Show(eEmpresa.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return (False)
        End If

        Return (True)
    End Function

End Class
End Namespace
