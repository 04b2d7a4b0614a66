' Checks a payroll receipt before it goes any further and reports the first problem it finds. The
' checks run in a fixed order: company status, folio, employee data, resource-origin total,
' employee fields, earnings, deductions, disability and overtime detail, payment method, payment
' period fields and the final total. Each failure shows a warning, moves the user to the tab, row
' or dialog that holds the bad value, and returns False. Field validity is read from background
' colours, grid cell text and label text or Tag values that other code in the class keeps up to
' date. MostrarPago opens the payment dialog, both from its button and from this validation.
Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    Private Function esInformacionCompleta() As Boolean
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim e As New clsEmpresas
        ' A non-empty mensajeDeError on a freshly created clsEmpresas blocks the receipt before
        ' any form field is looked at.
        If e.mensajeDeError <> "" Then
            MessageBoxes.Show(e.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If


        ' The folio is optional, so only a non-empty folio has to pass IsNumeric.
        If txtFolio.Text <> "" Then
            If Not IsNumeric(txtFolio.Text) Then
                MessageBoxes.Show("El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFolio.Focus()
                Return False
            End If
        End If

        'SECCION EMPLEADO
        If _frmCliente.txtRFC.Text.Trim = "" Then
            MessageBoxes.Show("Aún no ha cargado un empleado.", "Nómina sin empleado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Foco is set before MostrarEmpleado so the employee form opens on the field that
            ' failed.
            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
            Me.MostrarEmpleado()
            Return False
        End If

        ' The trimmed RFC must be 12 characters or longer. For example, an 11-character value
        ' gives 11 <= 11 and is rejected, while a 12-character value passes.
        If _frmCliente.txtRFC.Text.Trim.Length <= 11 Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
            Me.MostrarEmpleado()
            Return False
        End If

        If _frmCliente.txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre del empleado no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Nombre
            Me.MostrarEmpleado()
            Return False
        End If

        'verificamos que el total sea igual que el origen del recurso

        If _OrigenRecurso.dgvOrigen.RowCount > 0 Then
            ' This only applies when the resource-origin grid has rows. Both labels are parsed
            ' with CDbl and compared exactly, so 1500.00 against 1500.01 fails. This check uses
            ' MessageBoxEx with an error icon instead of MessageBoxes.
            If CDbl(lblTotal.Text) <> CDbl(_OrigenRecurso.lblTotalOrigen.Text) Then
                DevComponents.DotNetBar.MessageBoxEx.Show("El Total del Origen del recurso no es igual al Total del recibo", "Origen recurso incompleto", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        ' RFC, social security number and CLABE count as wrong only when their background equals
        ' _colError. A field with any other colour passes.
        If txtRFCempelado.BackColor = _colError Then
            MessageBoxes.Show("El RFC del empleado está incorrecto.", "Campo incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabEmpleado
            ' DoEvents lets the tab switch finish painting before Focus is called, so focus lands
            ' on a visible control.
            Application.DoEvents()
            txtRFCempelado.Focus()
            Return False
        End If
        ' CURP works the other way round: anything but LightGreen fails, an empty box included.
        ' The text only decides which message is shown.
        If txtCURP.BackColor <> Drawing.Color.LightGreen Then
            If txtCURP.Text = "" Then
                MessageBoxes.Show("La clave CURP del empleado es obligatoria.", "Campo faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBoxes.Show("La clave CURP del empleado está incorrecta.", "Campo incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            SuperTabControl2.SelectedTab = TabEmpleado
            Application.DoEvents()
            txtCURP.Focus()
            Return False
        End If
        If txtNumSeguridadSocial.BackColor = _colError Then
            MessageBoxes.Show("El número de seguro social del empleado está incorrecto.", "Campo incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabEmpleado
            Application.DoEvents()
            txtNumSeguridadSocial.Focus()
            Return False
        End If
        If txtCLABE.BackColor = _colError Then
            MessageBoxes.Show("La CLABE del empleado está incorrecta.", "Campo incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabEmpleado
            Application.DoEvents()
            txtCLABE.Focus()
            Return False
        End If


        'SECCION PERCEPCIONES
        If dgvPercepciones.RowCount <= 1 Then
            MessageBoxes.Show("Es necesario al menos una percepción.", "Sin percepciones", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = stiPercepciones
            dgvPercepciones.Rows(0).Selected = True
            dgvPercepciones.Focus()
            Return False
        End If
        'revisamos que todos los campos estén llenos
        For cont As Integer = 0 To dgvPercepciones.RowCount - 2
            With dgvPercepciones.Rows(cont)
                ' The concept is checked through Value, while the amount and key columns are
                ' checked through FormattedValue. An empty string or Nothing both count as
                ' missing.
                If "".Equals(.Cells("conceptoPercepcion").Value) Or .Cells("conceptoPercepcion").Value Is Nothing Then
                    MessageBoxes.Show("El concepto de la percepcion es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SuperTabControl1.SelectedTab = stiPercepciones
                    dgvPercepciones.Rows(cont).Selected = True
                    Return False
                End If
                If "".Equals(.Cells("importeGravadoPer").FormattedValue) Or .Cells("importeGravadoPer").FormattedValue Is Nothing Then
                    SuperTabControl1.SelectedTab = stiPercepciones
                    dgvPercepciones.Rows(cont).Selected = True
                    MessageBoxes.Show("El importe gravado en las percepciones es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If "".Equals(.Cells("importeExentoPer").FormattedValue) Or .Cells("importeExentoPer").FormattedValue Is Nothing Then
                    SuperTabControl1.SelectedTab = stiPercepciones
                    dgvPercepciones.Rows(cont).Selected = True
                    MessageBoxes.Show("El importe exento en las percepciones es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If "".Equals(.Cells("clavePercepcion").FormattedValue) Or .Cells("clavePercepcion").FormattedValue Is Nothing Then
                    SuperTabControl1.SelectedTab = stiPercepciones
                    dgvPercepciones.Rows(cont).Selected = True
                    MessageBoxes.Show("La clave de percepcion es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                ' Key "023" needs separation data. If the separation form's total paid parses to
                ' 0, the receipt is blocked, but unlike the other row checks no tab or row is
                ' selected.
                If .Cells("clavePercepcion").FormattedValue.ToString = "023" And CDbl(_frmSeparacion.txtTotalPagado.Text) = 0 Then
                    MessageBoxes.Show("Coloque los datos correspondientes a la Separación por Indeminización", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End With
        Next

        'SECCION DEDUCCIONES
        'revisamos que todos los campos estén llenos
        For cont As Integer = 0 To dgvDeducciones.RowCount - 2
            If Not dgvDeducciones.Rows(cont).IsNewRow Then
                With dgvDeducciones.Rows(cont)
                    If "".Equals(.Cells("conceptoDeduccion").FormattedValue) Or .Cells("conceptoDeduccion").FormattedValue Is Nothing Then
                        MessageBoxes.Show("El concepto de la Deduccion es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        SuperTabControl1.SelectedTab = stiDeducciones
                        dgvDeducciones.Rows(cont).Selected = True
                        Return False
                    End If
                    If "".Equals(.Cells("importeDed").FormattedValue) Or .Cells("importeDed").FormattedValue Is Nothing Then
                        SuperTabControl1.SelectedTab = stiDeducciones
                        dgvDeducciones.Rows(cont).Selected = True
                        MessageBoxes.Show("El importe gravado en las Deducciones es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                    If "".Equals(.Cells("claveDeduccion").FormattedValue) Or .Cells("claveDeduccion").FormattedValue Is Nothing Then
                        SuperTabControl1.SelectedTab = stiDeducciones
                        dgvDeducciones.Rows(cont).Selected = True
                        MessageBoxes.Show("La clave de Deduccion es obligatoria.", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                End With
            End If
        Next

        ' A Tag above zero on the disability sum label means a disability deduction exists, so the
        ' disability detail grid must then be complete and consistent.
        If CDbl(lblSumaIncapacidades.Tag) > 0.0# Then
            'hay incapacidades

            If dgvIncapacidades.Rows.Count = 0 Then
                'no hay detalle
                MessageBoxes.Show("Se ha agregado una deducción con Incapacidades." & vbCrLf & "Debe agregar el detalle en la pestaña Deducciones.", "Sin detalles de Incapacidades", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                SuperTabControl1.SelectedTab = stiIncapacidades
                Return False
            Else
                'verificamos que el detalle esté lleno
                For Each row As DataGridViewRow In dgvIncapacidades.Rows
                    If Not row.IsNewRow Then
                        Dim datosFaltantes As String = ""
                        If row.Cells("diasIncapacidad").FormattedValue.ToString = "" Then datosFaltantes = "días de incapacidad"
                        If row.Cells("tipoIncapacidad").FormattedValue.ToString = "..." Then datosFaltantes &= ", tipo incapacidad"
                        If row.Cells("descuentoIncapacidad").FormattedValue.ToString = "0.00" Then datosFaltantes &= ", descuento de incapacidad"
                        If datosFaltantes <> "" Then
                            ' Items after the first are appended with a leading ", ". If the days
                            ' are present, that prefix is cut off. For example, ", tipo
                            ' incapacidad" becomes "tipo incapacidad", while "días de incapacidad,
                            ' tipo incapacidad" is left as is.
                            If datosFaltantes.StartsWith(", ") Then datosFaltantes = datosFaltantes.Substring(2, datosFaltantes.Length - 2)
                            MessageBoxes.Show("Datos de incapacidades faltantes: " & datosFaltantes & ".", "Incacapidades incompletas", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            SuperTabControl1.SelectedTab = stiIncapacidades
                            Return False
                        End If
                    End If
                Next

                'verificamos el contenido de los datos
                If CDbl(lblSumaIncapacidades.Text) = 0.0# Then
                    MessageBoxes.Show("La suma de los importes de las incapacidades no pueden ser $0.00.", "Importes nulos de incapacidades", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SuperTabControl1.SelectedTab = stiIncapacidades
                    Return False
                End If
                ' The detail sum must equal the amount on the disability deduction exactly as
                ' parsed Doubles. For example, 300.00 against 299.99 blocks the receipt.
                If CDbl(lblIncapacidades.Text) <> CDbl(lblSumaIncapacidades.Text) Then
                    MessageBoxes.Show("Los importes de las incapacidades agregadas no concuerdan" & vbCrLf & "con el importe descrito en la deducción de incapacidad." & vbCrLf & _
                                      "Los importes deben ser los mismos.", "Importes de incapacidades incongruentes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SuperTabControl1.SelectedTab = stiIncapacidades
                    Return False
                End If
            End If
        End If


        'SECCION HORAS EXTRA
        If CDbl(lblSumaHorasExtra.Tag) > 0.0# Then
            'hay horas extras

            If dgvHorasExtra.Rows.Count = 0 Then
                'no hay detalle
                MessageBoxes.Show("Se ha agregado una percepción con Horas extras." & vbCrLf & "Debe agregar el detalle en la pestaña Horas extra.", "Sin detalles de Horas extra", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                SuperTabControl1.SelectedTab = stiHorasExtra
                Return False
            Else
                'verificamos que el detalle esté lleno
                For Each row As DataGridViewRow In dgvHorasExtra.Rows
                    If Not row.IsNewRow Then
                        Dim datosFaltantes As String = ""
                        If row.Cells("diasHoras").FormattedValue.ToString = "" Then datosFaltantes = "días "
                        If row.Cells("tipoHoras").FormattedValue.ToString = "..." Then datosFaltantes &= ", tipo horas"
                        ' Zero hours must show as "0" and a zero amount as "0.00" to be caught
                        ' here. Any other zero formatting passes this check.
                        If row.Cells("horasExtra").FormattedValue.ToString = "0" Then datosFaltantes &= ", horas extra"
                        If row.Cells("importeHoras").FormattedValue.ToString = "0.00" Then datosFaltantes &= ", importe"
                        If datosFaltantes <> "" Then
                            ' The same prefix stripping as for disabilities. When only the amount
                            ' is missing, ", importe" becomes "importe".
                            If datosFaltantes.StartsWith(", ") Then datosFaltantes = datosFaltantes.Substring(2, datosFaltantes.Length - 2)
                            MessageBoxes.Show("Datos de horas extra faltantes: " & datosFaltantes, "Horas extra incompletas", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            SuperTabControl1.SelectedTab = stiHorasExtra
                            Return False
                        End If
                    End If
                Next

                'verificamos el contenido de los datos
                If CDbl(lblSumaHorasExtra.Text) = 0.0# Then
                    MessageBoxes.Show("La suma de los importes de las horas extra no pueden ser $0.00.", "Importes nulos de horas extra", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SuperTabControl1.SelectedTab = stiHorasExtra
                    Return False
                End If
                ' The overtime detail total must match the overtime earning amount exactly, so
                ' 450.00 against 450.50 fails.
                If CDbl(lblHorasExtra.Text) <> CDbl(lblSumaHorasExtra.Text) Then
                    MessageBoxes.Show("Los importes de las horas extra agregadas no concuerdan" & vbCrLf & "con el importe descrito en la percepción de horas extra." & vbCrLf & _
                                      "Los importes deben ser los mismos.", "Importes de horas extra incongruentes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    SuperTabControl1.SelectedTab = stiHorasExtra
                    Return False
                End If
            End If
        End If

        'SECCION DE PAGO
        If _frmPago.estaLleno = False Then
            MessageBoxes.Show("No ha definido el método de pago.", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.MostrarPago()
            Return False
        End If

        'SECCION TIEMPOS DEL PAGO
        If dtpFechaPago.Text = "" Then
            MessageBoxes.Show("La fecha de pago es obligatoria.", "Campo faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            dtpFechaPago.Select()
            Return False
        End If
        If dtpFechaInicio.Text.ToString = "" Then
            MessageBoxes.Show("La fecha de inicio de pago es obligatoria.", "Campo faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            dtpFechaInicio.Select()
            Return False
        End If
        If dtpFechaFin.Text.ToString = "" Then
            MessageBoxes.Show("La fecha de fin de pago es obligatoria.", "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            dtpFechaFin.Select()
            Return False
        End If
        If txtNumDiasPagados.Text = "" Then
            MessageBoxes.Show("Los días pagados son obligatorios.", "Campo faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            txtNumDiasPagados.Focus()
            Return False
        End If
        ' The e-mail is judged only by its error colour, so an empty address passes unless other
        ' code marks it.
        If txtCorreo.BackColor = _colError Then
            MessageBoxes.Show("El correo electrónico de envío está incorrecto.", "Campo incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            txtCorreo.Focus()
            Return False
        End If
        If cbxPeriodicidadPago.Text = "" Then
            MessageBoxes.Show("La periodicidad de pago del empleado es obligatoria", "Campo faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl2.SelectedTab = TabInfoPago
            ' DoEvents is used here too so the combo box is shown before it takes focus.
            Application.DoEvents()
            cbxPeriodicidadPago.Focus()
            Return False
        End If
        ' The net total must be strictly positive. For example, 0.00 or a negative value from
        ' deductions larger than earnings is rejected.
        If CDbl(lblTotal.Text) <= 0 Then
            MessageBoxes.Show("El importe de nómina debera ser mayor a  $ 0.00", "Importe faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' True is returned only after every check above has passed. Because the checks stop at the
        ' first failure, only one problem is reported per call.
        Return True

    End Function

    ''' <summary>
    ''' The same routine serves the payment button and the validation above. ShowDialog blocks until
    ''' the payment form is closed.
    ''' </summary>
    Private Sub MostrarPago() Handles btnPago.Click
        Me._frmPago.ShowDialog()
    End Sub

End Class
