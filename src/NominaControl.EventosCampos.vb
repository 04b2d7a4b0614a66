' Event handlers for a payroll entry control: they color text fields green or salmon as they are
' validated, keep money totals in label Tags, delete grid rows and keep the overtime and
' incapacity tabs in step with the perception and deduction codes in the grids. Each total label
' holds its number in Tag and a currency string in Text, and setting Text fires the next
' TextChanged handler, so subtotals cascade into the net total. _estaLlenando blocks the paid-days
' recalculation while it is True. _IncapacidadesDeduc decides whether removing rows also wipes the
' incapacity grid.
Imports clsConectorBD
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl


#Region "variables"

    ''' <summary>
    ''' Starts True, so the date pickers leave txtNumDiasPagados alone until something sets this to
    ''' False.
    ''' </summary>
    Dim _estaLlenando As Boolean = True
    Dim _frmCliente As New frmClienteNuevo
    Dim _frmPago As New frmCFDPago
    Dim _frmSeparacion As New frmSeparacion
    ''' <summary>
    ''' Background for invalid input in the CURP, CLABE and social security handlers; other handlers
    ''' use the same color written out literally.
    ''' </summary>
    Dim _colError As Drawing.Color = Drawing.Color.LightSalmon
    Dim _OrigenRecurso As New frmOrigenRecurso
    ''' <summary>
    ''' The RowsRemoved handlers keep the incapacity grid when this is 2 (perceptions) or 1
    ''' (deductions), and set it back to 0 whenever they clear that grid.
    ''' </summary>
    Dim _IncapacidadesDeduc As Integer = 0

#End Region

#Region "Funciones"
    ''' <summary>
    ''' Builds "select &lt;prefijo&gt;_ID from &lt;tabla&gt; where &lt;prefijo&gt;_codigo =
    ''' '&lt;clave&gt;'" and returns the scalar as text. Only single quotes in clave are doubled, so
    ''' "A'B" is sent as 'A''B'; the prefix and table name go into the query as given. The Using
    ''' block disposes the connector on every path.
    ''' </summary>
    Private Function obtenerIDporClave(ByVal clave As String, ByVal prefijo_tabla As String, ByVal nombre_tabla As String) As String
        Using objConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
            Dim valor, consulta As String
            consulta = "select " & prefijo_tabla & "_ID from " & nombre_tabla & " where " & prefijo_tabla & "_codigo = '" & clave.Replace("'", "''") & "'"
            valor = objConector.ejecutar_escalar(consulta)
            ' Success is judged only by the connector's error text being empty.
            If objConector.mensaje_de_error = "" Then
                Return valor
            Else
                ' A database error is shown and Nothing is returned, so no made-up ID reaches the
                ' caller.
                MessageBoxes.Show(objConector.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End If
        End Using
    End Function
#End Region

#Region "Suma y total de percepciones y deducciones"

    Private Sub lblSumaPercepciones_TextChanged(sender As System.Object, e As System.EventArgs)
        ' CDbl of a Tag that is Nothing gives 0. Setting Text with the "C" format fires
        ' lblPercepciones_TextChanged, which rebuilds the perceptions total.
        lblPerSueldos.Tag = lblSumaPercepciones.Tag
        lblPerSueldos.Text = CDbl(lblSumaPercepciones.Tag).ToString("C")
    End Sub

    'Suma de horas extra
    Private Sub dgvHorasExtra_CellValidated(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHorasExtra.CellValidated
        ' The sum runs only when the grid has more than one row, and only after the amount column
        ' is validated.
        If dgvHorasExtra.Rows.Count > 1 Then
            If e.ColumnIndex = dgvHorasExtra.Columns.Item("importeHoras").Index Then
                Dim total As Double = 0
                For Each Row As DataGridViewRow In dgvHorasExtra.Rows
                    ' Cells whose Value is Nothing are skipped. Formatted currency text is turned
                    ' back into a number, so amounts 100 and 250.5 give a total of 350.5.
                    If Not (Row.Cells("importeHoras").Value Is Nothing) Then

                        total = total + CType(Row.Cells("importeHoras").FormattedValue, Double)
                    End If
                Next
                ' Tag keeps the raw Double for later arithmetic, and Text is only the display with
                ' NumDecimales decimals.
                lblSumaHorasExtra.Tag = total
                lblSumaHorasExtra.Text = FormatCurrency(total, CInt(My.Settings.NumDecimales))

            End If
        End If
    End Sub

    Private Sub txtCURP_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCURP.TextChanged
        ' clsCliente.validar_CURP decides the color. When the text is emptied, the last color
        ' stays.
        If txtCURP.Text <> "" Then
            Dim c As New clsCliente
            If c.validar_CURP(txtCURP.Text) Then
                txtCURP.BackColor = Color.LightGreen
            Else
                txtCURP.BackColor = _colError
            End If
        End If
    End Sub

    Private Sub txtNumEmpleado_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNumEmpleado.TextChanged

        ' One to fifteen digits: "00123" turns green, while "12a", an empty box or sixteen digits
        ' turn salmon.
        If Not Regex.IsMatch(txtNumEmpleado.Text, "^[0-9]{1,15}$") Then
            txtNumEmpleado.BackColor = Color.LightSalmon

        Else
            txtNumEmpleado.BackColor = Color.LightGreen
        End If

    End Sub

#End Region

#Region "SubTotales"
    'Suma horas mas percepciones
    Private Sub lblPercepciones_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblPerSueldos.TextChanged, lblPerJubilacion.TextChanged, lblHorasExtra.TextChanged

        ' Perceptions total = overtime + salaries + retirement Tags, with a missing Tag counting
        ' as 0. Its Text change in turn updates the net total.
        lblTotalPercepciones.Tag = CDbl(lblHorasExtra.Tag) + CDbl(lblPerSueldos.Tag) + CDbl(lblPerJubilacion.Tag)
        lblTotalPercepciones.Text = CDbl(lblTotalPercepciones.Tag).ToString("C")
    End Sub

    Private Sub lblTotalPercepciones_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblTotalPercepciones.TextChanged, lblTotalDeducciones.TextChanged
        ' Runs when either total changes: perceptions 5000 minus deductions 750 puts 4250 in
        ' lblTotal.Tag.
        lblTotal.Tag = CDbl(lblTotalPercepciones.Tag) - CDbl(lblTotalDeducciones.Tag)
        lblTotal.Text = CDbl(lblTotal.Tag).ToString("C")
    End Sub
    'Suma de deducciones
    Private Sub lblIncapacidades_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblIncapacidades.TextChanged, lblDedImpuestos.TextChanged
        ' Deductions total = incapacities + taxes. Setting its Text triggers the net-total handler
        ' above.
        lblTotalDeducciones.Tag = CDbl(lblIncapacidades.Tag) + CDbl(lblDedImpuestos.Tag)
        lblTotalDeducciones.Text = CDbl(lblTotalDeducciones.Tag).ToString("C")
    End Sub

#End Region



    ''' <summary>
    ''' Although named Validated, this is wired to TextChanged, so it recolors on every keystroke.
    ''' Ten to eighteen digits are accepted; nine digits show the error color. Empty text takes
    ''' cbxEmpresa's background as the neutral color.
    ''' </summary>
    Private Sub txtCLABE_Validated(sender As System.Object, e As System.EventArgs) Handles txtCLABE.TextChanged
        If txtCLABE.Text <> "" Then
            If Not Regex.IsMatch(txtCLABE.Text, "^[0-9]{10,18}$") Then
                txtCLABE.BackColor = _colError
            Else
                txtCLABE.BackColor = Color.LightGreen
            End If
        Else
            txtCLABE.BackColor = cbxEmpresa.BackColor
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order, and a longer numeral is tested before any shorter one it contains.
    ''' "CLASE III" also contains " II" and " I" but returns 3, and "Clase IV" returns 4 before " I"
    ''' can match. "clase ii" is uppercased and returns 2, "CLASE V" returns 5, and text with no
    ''' match returns 0.
    ''' </summary>
    Private Function Obtener_idriesgopuesto(riesgo_puesto As String) As Integer
        Dim id As Integer = 0
        If riesgo_puesto.ToUpper.Contains(" III") Then
            id = 3
        ElseIf riesgo_puesto.ToUpper.Contains(" IV") Then
            id = 4
        ElseIf riesgo_puesto.ToUpper.Contains(" II") Then
            id = 2
        ElseIf riesgo_puesto.ToUpper.Contains(" I") Then
            id = 1
        ElseIf riesgo_puesto.ToUpper.Contains(" V") Then
            id = 5
        End If

        Return id

    End Function

    ''' <summary>
    ''' Marks each LabelX whose text contains "*" in bold crimson. Only the direct children of the
    ''' two panels are scanned, so labels inside nested containers are not touched. Each match gets
    ''' a new Font built from its current one.
    ''' </summary>
    Private Sub ColocarObligatorios()

        For Each ctl As Control In SuperTabControlPanel6.Controls
            If TypeOf ctl Is LabelX Then
                If ctl.Text.Contains("*") Then
                    ctl.ForeColor = Color.Crimson
                    ctl.Font = New Font(ctl.Font, FontStyle.Bold)
                End If
            End If
        Next

        For Each ctl As Control In SuperTabControlPanel5.Controls
            If TypeOf ctl Is LabelX Then
                If ctl.Text.Contains("*") Then
                    ctl.ForeColor = Color.Crimson
                    ctl.Font = New Font(ctl.Font, FontStyle.Bold)
                End If
            End If
        Next

    End Sub

#Region "Cambio correo"

    ''' <summary>
    ''' Runs on Leave rather than per keystroke. clsCorreo.Validar_correos decides the color, and
    ''' the instance is disposed and a garbage collection forced afterwards. Empty text goes back to
    ''' the neutral color.
    ''' </summary>
    Private Sub txtCorreo_Leave(sender As System.Object, e As System.EventArgs) Handles txtCorreo.Leave

        If txtCorreo.Text <> "" Then
            Dim c As New clsCorreo
            If c.Validar_correos(txtCorreo.Text) Then
                txtCorreo.BackColor = Color.LightGreen


            Else
                txtCorreo.BackColor = Color.LightSalmon
            End If

            c.Dispose()
            GC.Collect()
        Else
            txtCorreo.BackColor = cbxEmpresa.BackColor
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Both pickers share this handler. The count includes both ends: the 1st to the 15th is 14
    ''' whole days plus 1, giving 15. If the end is before the start, the field is left unchanged.
    ''' </summary>
    Private Sub dtpFechaInicio_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpFechaInicio.ValueChanged, dtpFechaFin.ValueChanged
        If _estaLlenando = False Then
            If Not dtpFechaFin.Value < dtpFechaInicio.Value Then
                txtNumDiasPagados.Text = CInt(dtpFechaFin.Value.Subtract(dtpFechaInicio.Value).Days + 1).ToString()
            End If
        End If
    End Sub

#Region "CELL CLICK"

    ''' <summary>
    ''' Deletes only the current row, and only after the user confirms. It does nothing for the
    ''' new-entry row or for a grid with a single row. The grid's RowsRemoved handler then runs.
    ''' </summary>
    Private Sub EliminarRenglon(dgv As DataGridView)
        If dgv.RowCount > 1 Then
            If Not dgv.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgv.Rows.RemoveAt(dgv.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes without asking. indice must be a valid row index, or Rows(indice) throws.
    ''' </summary>
    Private Sub EliminarRenglonIndice(dgv As DataGridView, indice As Integer)
        If dgv.RowCount > 1 Then
            If Not dgv.Rows(indice).IsNewRow Then
                dgv.Rows.RemoveAt(indice)
            End If
        End If
    End Sub

    ''' <summary>
    ''' RowIndex is -1 for header clicks, so those are ignored. The clicked column is compared with
    ''' the delete column's index.
    ''' </summary>
    Private Sub dgvPercepciones_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPercepciones.CellClick

        If e.RowIndex >= 0 Then

            With dgvPercepciones.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar0").ColumnIndex
                        EliminarRenglon(dgvPercepciones)
                End Select
            End With
        End If
    End Sub

    Private Sub dgvOtrospagos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOtrosPagos.CellClick

        If e.RowIndex >= 0 Then

            With dgvOtrosPagos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("EliminarOtrosPagos").ColumnIndex
                        EliminarRenglon(dgvOtrosPagos)
                End Select
            End With
        End If
    End Sub
    Private Sub dgvDeducciones_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeducciones.CellClick

        If e.RowIndex >= 0 Then

            With dgvDeducciones.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar1").ColumnIndex
                        EliminarRenglon(dgvDeducciones)
                End Select
            End With
        End If
    End Sub

    Private Sub dgvIncapacidades_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIncapacidades.CellClick

        If e.RowIndex >= 0 Then

            With dgvIncapacidades.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar2").ColumnIndex
                        EliminarRenglon(dgvIncapacidades)
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each overtime row stores in rowPercepcion the index of its linked perception row, and it is
    ''' read before deletion because the row is gone afterwards. The perception row is removed only
    ''' if the row count dropped, that is, if the user confirmed. With 3 rows, confirming leaves 2,
    ''' and the perception at filaPercepcion is then deleted.
    ''' </summary>
    Private Sub dgvHorasExtra_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHorasExtra.CellClick

        If e.RowIndex >= 0 Then

            With dgvHorasExtra.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar3").ColumnIndex
                        Dim filaPercepcion As Integer = CInt(dgvHorasExtra.Rows(e.RowIndex).Cells("rowPercepcion").Value)
                        Dim renglonesAntes As Integer = dgvHorasExtra.RowCount
                        EliminarRenglon(dgvHorasExtra)
                        If dgvHorasExtra.RowCount < renglonesAntes Then
                            EliminarRenglonIndice(dgvPercepciones, filaPercepcion)
                        End If
                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Wired to TextChanged, so it revalidates on every keystroke. An empty field keeps its last
    ''' color. The validator is disposed and a collection forced after each check.
    ''' </summary>
    Private Sub txtRFCempelado_Validated(sender As System.Object, e As System.EventArgs) Handles txtRFCempelado.TextChanged
        If txtRFCempelado.Text <> "" Then
            Dim c As New clsCliente
            If c.validar_RFC(txtRFCempelado.Text) Then
                txtRFCempelado.BackColor = Color.LightGreen
            Else
                txtRFCempelado.BackColor = Color.LightSalmon
            End If

            c.Dispose()
            GC.Collect()

        End If
    End Sub
#End Region


    ''' <summary>
    ''' Any non-numeric text, including empty, becomes "0", so the days field always holds a number
    ''' after validation.
    ''' </summary>
    Private Sub txtNumDiasPagados_Validated(sender As Object, e As EventArgs) Handles txtNumDiasPagados.Validated

        If Not IsNumeric(txtNumDiasPagados.Text) Then
            txtNumDiasPagados.Text = "0"
        End If
    End Sub

#Region "New"
    ''' <summary>
    ''' NullValue makes empty amount cells show zero in currency format with NumDecimales decimals.
    ''' Any exception during this setup is caught and ignored, so the control is still built.
    ''' </summary>
    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Try

            importeGravadoPer.DefaultCellStyle.NullValue = FormatCurrency(0, CInt(My.Settings.NumDecimales))
            importeExentoPer.DefaultCellStyle.NullValue = FormatCurrency(0, CInt(My.Settings.NumDecimales))
            importeDed.DefaultCellStyle.NullValue = FormatCurrency(0, CInt(My.Settings.NumDecimales))
            descuentoIncapacidad.DefaultCellStyle.NullValue = FormatCurrency(0, CInt(My.Settings.NumDecimales))
            importeHoras.DefaultCellStyle.NullValue = FormatCurrency(0, CInt(My.Settings.NumDecimales))
        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Wired to MouseDown, so pressing the tab while it is disabled explains what must be added
    ''' first. Nothing happens while it is enabled.
    ''' </summary>
    Private Sub stiIncapacidades_Click(sender As Object, e As EventArgs) Handles stiIncapacidades.MouseDown
        If Not stiIncapacidades.Enabled Then
            MessageBoxes.Show("Para agregar incapacidades primero debe agregarse la deducción de incapacidad clave 006.", "Agregue deducción incapacidad", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub stiHorasExtra_Click(sender As Object, e As EventArgs) Handles stiHorasExtra.MouseDown
        If Not stiHorasExtra.Enabled Then
            MessageBoxes.Show("Para agregar horas extra primero debe agregarse la percepción de horas extra clave 019.", "Agregue percepción de horas extra", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rescans the remaining rows by the formatted code text. With no "019", the overtime grid is
    ''' emptied and its tab disabled. With no "014", and unless _IncapacidadesDeduc is 2, the
    ''' incapacity grid is emptied, its tab disabled and the flag reset. Totals are recalculated in
    ''' every case.
    ''' </summary>
    Private Sub dgvPercepciones_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvPercepciones.RowsRemoved
        Dim Tiene019 As Boolean = False
        Dim Tiene014 As Boolean = False

        For Each dr As System.Windows.Forms.DataGridViewRow In dgvPercepciones.Rows
            If Not dr.IsNewRow Then
                If dr.Cells("codigoPercepcion").FormattedValue.ToString = "019" Then
                    Tiene019 = True
                End If
                If dr.Cells("codigoPercepcion").FormattedValue.ToString = "014" Then
                    Tiene014 = True
                End If
            End If
        Next
        If Not Tiene019 Then
            dgvHorasExtra.Rows.Clear()
            stiHorasExtra.Enabled = False
        End If
        If Not Tiene014 And Not _IncapacidadesDeduc = 2 Then
            _IncapacidadesDeduc = 0
            dgvIncapacidades.Rows.Clear()
            stiIncapacidades.Enabled = False
        End If
        CalculoTotales()
    End Sub

    ''' <summary>
    ''' Same rule for deduction "006": the incapacity grid is cleared unless _IncapacidadesDeduc is
    ''' 1. Totals are recalculated afterwards.
    ''' </summary>
    Private Sub dgvDeducciones_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvDeducciones.RowsRemoved
        Dim Tiene006 As Boolean = False
        For Each dr As System.Windows.Forms.DataGridViewRow In dgvDeducciones.Rows
            If Not dr.IsNewRow Then
                If dr.Cells("codigoDeduccion").FormattedValue.ToString = "006" Then
                    Tiene006 = True
                End If
            End If
        Next

        If Not Tiene006 And Not _IncapacidadesDeduc = 1 Then
            _IncapacidadesDeduc = 0
            dgvIncapacidades.Rows.Clear()
            stiIncapacidades.Enabled = False
        End If
        CalculoTotales()

    End Sub

    Private Sub dgvOtrospagos_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvOtrosPagos.RowsRemoved
        CalculoTotales()
    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace and punctuation such as the decimal point, and
    ''' swallows letters. Pasted text is not filtered here, which is why the Validated handler still
    ''' checks the value.
    ''' </summary>
    Private Sub txtNumDiasPagados_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumDiasPagados.KeyPress
        If IsNumeric(e.KeyChar) Or Char.IsControl(e.KeyChar) Or Char.IsPunctuation(e.KeyChar) Then


            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An attached DataError handler stops the grid's default error dialog. Bad cell values are
    ''' ignored silently here and in the four handlers below.
    ''' </summary>
    Private Sub dgvPercepciones_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvPercepciones.DataError

    End Sub

    Private Sub dgvDeducciones_DataError_1(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvDeducciones.DataError

    End Sub

    Private Sub dgvOtrospagos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvOtrosPagos.DataError

    End Sub

    Private Sub dgvIncapacidades_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvIncapacidades.DataError

    End Sub

    Private Sub dgvHorasExtra_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvHorasExtra.DataError

    End Sub

    Private Sub MostrarCliente(sender As Object, e As EventArgs) Handles btnCliente.Click
        MostrarEmpleado()
    End Sub

    Private Sub btnInfPago_Click(sender As Object, e As EventArgs) Handles btnInfPago.Click

    End Sub

    Private Sub txtFolio_Validated(sender As Object, e As EventArgs) Handles txtFolio.Validated

        ' A blank folio is refilled from the stored Tag if there is one, otherwise from the next
        ' number for the company and series. A company must be selected.
        If txtFolio.Text.Trim() = "" Then
            If txtFolio.Tag Is Nothing Then
                Using notaC As New clsEvlaFen
                    ' The next number comes from the selected company, the series text and the
                    ' NOMINA_WEB operation. The folio is read from FacturaOriginal after the call.
                    notaC.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, clsEmpresas.Operaciones.NOMINA_WEB)
                    txtFolio.Text = notaC.FacturaOriginal
                End Using
            Else
                txtFolio.Text = txtFolio.Tag.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any mouse press copies the folio to the clipboard: the typed text first, then the stored
    ''' Tag, and "000000" when both are absent.
    ''' </summary>
    Private Sub txtFolio_MouseDown(sender As Object, e As MouseEventArgs) Handles txtFolio.MouseDown
        If txtFolio.Text = "" Then
            If txtFolio.Tag Is Nothing Then
                Clipboard.SetText("000000")
            Else
                Clipboard.SetText(txtFolio.Tag.ToString)
            End If
        Else
            Clipboard.SetText(txtFolio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, this runs on TextChanged. Exactly eleven digits are required; ten or
    ''' twelve show the error color, and empty text resets to the neutral color.
    ''' </summary>
    Private Sub txtNumSeguridadSocial_Validated(sender As System.Object, e As System.EventArgs) Handles txtNumSeguridadSocial.TextChanged
        If txtNumSeguridadSocial.Text <> "" Then
            If Not Regex.IsMatch(txtNumSeguridadSocial.Text, "^[0-9]{11}$") Then
                txtNumSeguridadSocial.BackColor = _colError
            Else
                txtNumSeguridadSocial.BackColor = Color.LightGreen
            End If
        Else
            txtNumSeguridadSocial.BackColor = cbxEmpresa.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric salary text is blanked rather than set to "0", unlike the paid-days field.
    ''' </summary>
    Private Sub txtSalarioBase_Validated(sender As System.Object, e As System.EventArgs) Handles txtSalarioBase.Validated
        If IsNumeric(txtSalarioBase.Text) Then

        Else
            txtSalarioBase.Text = ""
        End If
    End Sub

    Private Sub txtSalarioDiario_Validated(sender As Object, e As EventArgs) Handles txtSalarioDiario.Validated
        If IsNumeric(txtSalarioDiario.Text) Then

        Else
            txtSalarioDiario.Text = ""
        End If
    End Sub

    Private Sub txtNumEmpleado_Validated(sender As Object, e As EventArgs) Handles txtNumEmpleado.Validated
    End Sub


    ''' <summary>
    ''' Enter loads the employee by number, the same path as the box's custom button.
    ''' </summary>
    Private Sub txtNumEmpleado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumEmpleado.KeyPress
        If e.KeyChar = Convert.ToChar(System.Windows.Forms.Keys.Enter) Then
            CargarEmpleadoPorNumero()
        End If

    End Sub

    Private Sub txtNumEmpleado_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtNumEmpleado.ButtonCustomClick
        CargarEmpleadoPorNumero()
    End Sub

    ''' <summary>
    ''' The branch list is enabled exactly while the box is checked.
    ''' </summary>
    Private Sub chbSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles chbSucursal.CheckedChanged
        If chbSucursal.Checked Then
            cbxSucursales.Enabled = True
        Else
            cbxSucursales.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the taxed and exempt amount columns of real rows are handled. An accepted entry such as
    ''' 1500 is rewritten as currency with NumDecimales decimals, and a rejected entry becomes a
    ''' zero currency amount, so those cells always hold formatted money text.
    ''' </summary>
    Private Sub dgvPercepciones_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPercepciones.CellEndEdit
        If Not dgvPercepciones.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex = dgvPercepciones.Columns.Item("importeGravadoPer").Index Or e.ColumnIndex = dgvPercepciones.Columns.Item("importeExentoPer").Index Then
                If valida_formato_numero(dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, False, False, False, 0) Then
                    dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(CDbl(dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), CInt(My.Settings.NumDecimales))
                Else
                    dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(0, CInt(My.Settings.NumDecimales))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same formatting rule for the other-payments amount column, importeOtr. A value that fails
    ''' valida_formato_numero becomes a zero currency amount.
    ''' </summary>
    Private Sub dgvOtrospagos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOtrosPagos.CellEndEdit
        If Not dgvOtrosPagos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex = dgvOtrosPagos.Columns.Item("importeOtr").Index Then
                If valida_formato_numero(dgvOtrosPagos.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, False, False, False, 0) Then
                    dgvOtrosPagos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(CDbl(dgvOtrosPagos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), CInt(My.Settings.NumDecimales))
                Else
                    dgvOtrosPagos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(0, CInt(My.Settings.NumDecimales))
                End If
            End If
        End If
    End Sub

End Class
