' Recomputes payroll totals and reacts to edits in five grids of the control. The CellValueChanged
' handler runs unless the _estaLlenando flag is set. It looks up a typed key in the concept
' column's DataTable and fills the concept and code cells. For certain codes it adds detail rows
' to the overtime or incapacity grids and enables their tabs. Edits to amount columns, and any
' edit in the overtime or incapacity grids, call CalculoTotales, which sums every grid through
' ValorCelda, writes currency text to the summary labels and keeps two raw sums in label Tags.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' One handler serves all five grids and branches on the sender's Name, so a grid whose Name
    ''' differs from these strings gets no handling. Within a grid the changed column picks the
    ''' work: a key column triggers a lookup, a concept column derives the code, a code column
    ''' triggers detail rows, and any other column recalculates totals.
    ''' </summary>
    Private Sub dgvs_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPercepciones.CellValueChanged, dgvDeducciones.CellValueChanged, dgvHorasExtra.CellValueChanged, dgvIncapacidades.CellValueChanged, dgvOtrosPagos.CellValueChanged
        ' _estaLlenando is set while this handler writes cells itself. The events those writes
        ' raise return here at once, so the lookup's own writes do not run the concept or code
        ' branches again.
        If Not _estaLlenando Then
            Dim dgv As DataGridViewX = New DataGridViewX()
            dgv = DirectCast(sender, DataGridViewX)
            Dim nombre As String = dgv.Name
            If nombre = "dgvPercepciones" Then
                Dim columna As Integer = e.ColumnIndex
                If columna = dgv.Columns("clavePercepcion").Index Then
                    If dgv.Item(e.ColumnIndex, e.RowIndex).FormattedValue.ToString <> "" Then
                        '////////////////////////PASOS 1, 2 Y 3//////////////
                        _estaLlenando = True
                        ' DirectCast requires the concept column's DataSource to be a DataTable
                        ' holding rep_clave and rep_codigo columns; any other source throws here.
                        Dim DTF As DataTable = DirectCast(conceptoPercepcion.DataSource, DataTable)
                        ' The key text goes into the filter unquoted. Text the DataTable expression
                        ' syntax does not accept, such as a non-number, finds no row.
                        Dim Resultados() As DataRow = {}
                        Try
                            Resultados = DTF.Select("rep_clave = " & dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
                        Catch ex As DataException
                        End Try
                        ' Only the first matching row is used. With no match, the concept and code
                        ' cells keep their previous values, so the code checks below test whatever
                        ' code the row already had.
                        If Resultados.Count > 0 Then
                            dgv("conceptoPercepcion", e.RowIndex).Value = Resultados(0)("rep_clave").ToString
                            dgv("codigoPercepcion", e.RowIndex).Value = Resultados(0)("rep_codigo").ToString
                        End If
                        ' The flag is cleared before the code checks. Setting rowPercepcion on a
                        ' new overtime row therefore reaches the overtime grid's branch, which
                        ' recalculates totals.
                        _estaLlenando = False
                        ' Code 023 only makes btnSeparacion visible; nothing in this file hides it
                        ' again.
                        If dgv.Item(dgv.Columns("codigoPercepcion").Index, e.RowIndex).FormattedValue.ToString = "023" Then
                            btnSeparacion.Visible = True
                        End If
                        ' Code 019 adds an empty overtime row whose rowPercepcion holds this
                        ' percepción's row index, linking the two grids by row position.
                        If dgv.Item(dgv.Columns("codigoPercepcion").Index, e.RowIndex).FormattedValue.ToString = "019" Then
                            dgvHorasExtra.Rows.Add(1)
                            dgvHorasExtra.Rows(dgvHorasExtra.Rows.Count - 1).Cells("rowPercepcion").Value = e.RowIndex
                            MessageBoxes.Show("No olvide agregar los detalles de las horas extra" & vbCrLf & "en la pestaña de horas extras", "Horas extra agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiHorasExtra.Enabled = True
                        End If
                        ' _IncapacidadesDeduc records which side asked for incapacity detail: 1
                        ' for percepción 014, 2 for deducción 006. A 014 adds a row unless the
                        ' value is already 2, so repeating 014 while it is 1 adds another row.
                        If dgv.Item(dgv.Columns("codigoPercepcion").Index, e.RowIndex).FormattedValue.ToString = "014" And _IncapacidadesDeduc <> 2 Then
                            dgvIncapacidades.Rows.Add(1)
                            _IncapacidadesDeduc = 1
                            MessageBoxes.Show("No olvide agregar los detalles de las incapacidades" & vbCrLf & "en la pestaña de incapacidades", "Incacapidades agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiIncapacidades.Enabled = True
                        End If
                    End If
                ElseIf columna = dgv.Columns("conceptoPercepcion").Index Then
                    ' For example, concept value 19 parses and the code cell gets "019", while
                    ' text that does not parse gives "016". That write happens with the flag
                    ' clear, so it raises this handler again and lands in the code-column branch,
                    ' which handles 019 and 014.
                    If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString.Trim <> "" Then
                        Dim reultado As Double = 16
                        ' The parse tests the displayed text, but the code is built from the
                        ' cell's Value through CDbl. Both must therefore hold the same number.
                        If Double.TryParse(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, reultado) Then
                            dgv.Rows(e.RowIndex).Cells("codigoPercepcion").Value = CDbl(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).ToString("000").Trim
                        Else
                            dgv.Rows(e.RowIndex).Cells("codigoPercepcion").Value = "016"
                        End If
                    End If
                ElseIf columna = dgv.Columns("codigoPercepcion").Index Then
                    ' Reached when the user types a code or when the concept branch writes one.
                    ' Unlike the key branch, it does not check for 023.
                    If dgv.Item(e.ColumnIndex, e.RowIndex).FormattedValue.ToString <> "" Then
                        If dgv.Item(dgv.Columns("codigoPercepcion").Index, e.RowIndex).FormattedValue.ToString = "019" Then
                            dgvHorasExtra.Rows.Add(1)
                            dgvHorasExtra.Rows(dgvHorasExtra.Rows.Count - 1).Cells("rowPercepcion").Value = e.RowIndex
                            MessageBoxes.Show("No olvide agregar los detalles de las horas extra" & vbCrLf & "en la pestaña de horas extras", "Horas extra agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiHorasExtra.Enabled = True
                        End If
                        If dgv.Item(dgv.Columns("codigoPercepcion").Index, e.RowIndex).FormattedValue.ToString = "014" And _IncapacidadesDeduc <> 2 Then
                            dgvIncapacidades.Rows.Add(1)
                            _IncapacidadesDeduc = 1
                            MessageBoxes.Show("No olvide agregar los detalles de las incapacidades" & vbCrLf & "en la pestaña de incapacidades", "Incacapidades agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiIncapacidades.Enabled = True
                        End If
                    End If
                Else
                    ' Only columns other than key, concept and code, which are the amount columns,
                    ' recalculate totals from this grid.
                    CalculoTotales()
                End If

            ElseIf nombre = "dgvDeducciones" Then
                Dim columna As Integer = e.ColumnIndex
                If columna = dgv.Columns("claveDeduccion").Index Then
                    'se seleccionó en grid la celda correcta
                    If dgv.Item(e.ColumnIndex, e.RowIndex).FormattedValue.ToString <> "" Then
                        '    ////////////////////////PASOS 1, 2 Y 3//////////////
                        _estaLlenando = True
                        ' Same lookup as for percepciones, here against red_clave and red_codigo.
                        Dim DTF As DataTable = DirectCast(conceptoDeduccion.DataSource, DataTable)
                        Dim Resultados() As DataRow = {}
                        Try
                            Resultados = DTF.Select("red_clave = " & dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
                        Catch ex As DataException
                        End Try
                        If Resultados.Count > 0 Then
                            dgv("conceptoDeduccion", e.RowIndex).Value = Resultados(0)("red_clave").ToString
                            dgv("codigoDeduccion", e.RowIndex).Value = Resultados(0)("red_codigo").ToString
                        End If
                        _estaLlenando = False
                        ' Deducción 006 adds an incapacity row unless the percepción side already
                        ' set the flag to 1, then marks it 2.
                        If dgv.Item(dgv.Columns("codigoDeduccion").Index, e.RowIndex).FormattedValue.ToString = "006" And _IncapacidadesDeduc <> 1 Then
                            dgvIncapacidades.Rows.Add(1)
                            _IncapacidadesDeduc = 2
                            MessageBoxes.Show("No olvide agregar los detalles de las incapacidades" & vbCrLf & "en la pestaña de incapacidades", "Incacapidades agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiIncapacidades.Enabled = True
                        End If
                    End If
                ElseIf columna = dgv.Columns("conceptoDeduccion").Index Then
                    If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString.Trim <> "" Then
                        Dim reultado As Double = 16
                        If Double.TryParse(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, reultado) Then
                            dgv.Rows(e.RowIndex).Cells("codigoDeduccion").Value = CDbl(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).ToString("000").Trim
                        Else
                            dgv.Rows(e.RowIndex).Cells("codigoDeduccion").Value = "016"
                        End If
                    End If
                ElseIf columna = dgv.Columns("codigoDeduccion").Index Then
                    'se seleccionó en grid la celda correcta
                    If dgv.Item(e.ColumnIndex, e.RowIndex).FormattedValue.ToString <> "" Then
                        If dgv.Item(dgv.Columns("codigoDeduccion").Index, e.RowIndex).FormattedValue.ToString = "006" And _IncapacidadesDeduc <> 1 Then
                            dgvIncapacidades.Rows.Add(1)
                            _IncapacidadesDeduc = 2
                            MessageBoxes.Show("No olvide agregar los detalles de las incapacidades" & vbCrLf & "en la pestaña de incapacidades", "Incacapidades agregadas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            stiIncapacidades.Enabled = True
                        End If
                    End If
                Else
                    CalculoTotales()
                End If
            ElseIf nombre = "dgvOtrosPagos" Then
                Dim columna As Integer = e.ColumnIndex
                If columna = dgv.Columns("claveOtrosPagos").Index Then
                    'se seleccionó en grid la celda correcta
                    If dgv.Item(e.ColumnIndex, e.RowIndex).FormattedValue.ToString <> "" Then
                        '////////////////////////PASOS 1, 2 Y 3//////////////
                        _estaLlenando = True
                        Dim DTF As DataTable = DirectCast(conceptoOtrosPagos.DataSource, DataTable)
                        Dim Resultados() As DataRow = {}
                        Try
                            ' For otros pagos the key is matched against otp_codigo and only the
                            ' concept cell is filled. There is no code column and no detail rows
                            ' here.
                            Resultados = DTF.Select("otp_codigo = " & dgv.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
                        Catch ex As DataException
                        End Try
                        If Resultados.Count > 0 Then
                            dgv("conceptoOtrosPagos", e.RowIndex).Value = Resultados(0)("otp_codigo").ToString
                        End If
                        _estaLlenando = False
                    End If
                Else
                    CalculoTotales()
                End If
            ElseIf nombre = "dgvHorasExtra" Then
                ' Any change in the overtime or incapacity grids recalculates, including cells set
                ' by the other branches.
                CalculoTotales()
            ElseIf nombre = "dgvIncapacidades" Then
                CalculoTotales()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the text is numeric and passes each enabled rule in order: not
    ''' negative, greater than zero, below 100, not above valor_limite. The first two rules show a
    ''' toast on failure. The last two return False without a message, so "100" with menor_cien
    ''' fails silently, while "-5" with es_positivo shows "Número negativo".
    ''' </summary>
    Private Function valida_formato_numero(cadena_numero As String, es_positivo As Boolean, mayor_cero As Boolean, menor_cien As Boolean, valor_limite As Double) As Boolean
        'si cadena_numero es igual a "" devuelve false
        If Not IsNumeric(cadena_numero) Then
            ToastNotification.Show(Me, "Formato no numérico." & vbCrLf & "Escriba una cantidad correcta.", My.Resources.advertencia32, 1500, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            Return False
        End If

        Dim x As Double = CDbl(cadena_numero)

        If es_positivo Then
            If x < 0 Then
                ToastNotification.Show(Me, "Número negativo." & vbCrLf & "Escriba una cantidad no negativa.", My.Resources.advertencia32, 1500, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                Return False
            End If
        End If

        If mayor_cero Then
            If x <= 0 Then
                ToastNotification.Show(Me, "Número negativo." & vbCrLf & "Escriba una cantidad no negativa mayor a cero.", My.Resources.advertencia32, 2000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                Return False
            End If
        End If

        If menor_cien Then
            If x >= 100 Then Return False
        End If

        ' A valor_limite of zero or less turns the upper bound off. With a limit of 500, the value
        ' 500 passes and 500.01 fails.
        If valor_limite > 0 Then
            If x > valor_limite Then Return False
        End If

        x = Nothing
        GC.Collect()
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds every summary label from the grids' current contents with no running state, so it
    ''' can be called after any edit, in any order.
    ''' </summary>
    Private Sub CalculoTotales()
        Dim sumaHorasExtrasClaves As Double = 0
        Dim sumaPercepcionGravada As Double = 0
        Dim sumaPercepcionExenta As Double = 0
        Dim sumaDeduccion As Double = 0
        Dim sumaIncapacidades As Double = 0
        Dim sumaOtrosPagos As Double = 0
        Dim sumaImpuestos As Double = 0

        ' Separation and retirement sums are also included in sumaPercepcionGravada. They are
        ' subtracted again only for the wages label.
        Dim sumaPerSeparacion As Double = 0
        Dim sumaPerJub As Double = 0

        ' The bound stops one row short of RowCount and leaves out the last row, which is the
        ' new-entry row when adding rows is allowed.
        For index As Integer = 0 To dgvPercepciones.RowCount - 2
            ' A blank or non-numeric amount cell counts as zero, as in the deductions, so the
            ' row's other amount still counts in every sum here.
            Try
                Dim row As DataGridViewRow = dgvPercepciones.Rows(index)

                If Not row.IsNewRow Then

                    If row.Cells("codigoPercepcion").FormattedValue.ToString = "019" Then
                        ' sumaHorasExtrasClaves collects gravado plus exento of 019 percepciones.
                        ' It feeds only the Tag and lblHorasExtra.
                        sumaHorasExtrasClaves += ValorCelda(row.Cells("importeGravadoPer")) + ValorCelda(row.Cells("importeExentoPer"))
                    End If

                    If row.Cells("codigoPercepcion").FormattedValue.ToString = "022" Or row.Cells("codigoPercepcion").FormattedValue.ToString = "023" Or row.Cells("codigoPercepcion").FormattedValue.ToString = "025" Then
                        sumaPerSeparacion += ValorCelda(row.Cells("importeGravadoPer")) + ValorCelda(row.Cells("importeExentoPer"))
                    End If

                    If row.Cells("codigoPercepcion").FormattedValue.ToString = "039" Or row.Cells("codigoPercepcion").FormattedValue.ToString = "044" Then
                        sumaPerJub += ValorCelda(row.Cells("importeGravadoPer")) + ValorCelda(row.Cells("importeExentoPer"))
                    End If

                    ' Rows with code 017 go to otros pagos. Every other code, including 019 and
                    ' the separation and retirement codes, adds gravado plus exento to
                    ' sumaPercepcionGravada, which holds both despite its name. Example: a 001 row
                    ' with 1000+0 and a 022 row with 500+200 give 1700 here and 700 in
                    ' sumaPerSeparacion.
                    If row.Cells("codigoPercepcion").FormattedValue.ToString = "017" Then
                        sumaOtrosPagos += ValorCelda(row.Cells("importeGravadoPer")) + ValorCelda(row.Cells("importeExentoPer"))
                    Else
                        sumaPercepcionGravada += ValorCelda(row.Cells("importeGravadoPer")) + ValorCelda(row.Cells("importeExentoPer"))
                    End If
                End If
                row = Nothing
            Catch
            End Try
        Next

        For index As Integer = 0 To dgvOtrosPagos.RowCount - 2
            Try
                Dim row As DataGridViewRow = dgvOtrosPagos.Rows(index)
                If Not row.IsNewRow Then

                    ' CDbl is used here instead of ValorCelda. A blank or non-numeric amount
                    ' throws, and the Try skips only that row.
                    sumaOtrosPagos += CDbl(row.Cells("importeOtr").EditedFormattedValue)

                End If
                row = Nothing
            Catch
            End Try
        Next

        ' The Tag keeps the percepción-side 019 total, while the label's Text later shows the
        ' overtime grid's sum, so both figures stay available.
        lblSumaHorasExtra.Tag = sumaHorasExtrasClaves
        ' This loop has no Try; a blank or non-numeric deduction amount counts as zero.
        For index As Integer = 0 To dgvDeducciones.RowCount - 2
            Dim row As DataGridViewRow = dgvDeducciones.Rows(index)
            If Not row.IsNewRow Then
                sumaDeduccion += ValorCelda(row.Cells("importeDed"))

                ' Code 006 deductions also count as incapacity and stay in sumaDeduccion as well.
                If dgvDeducciones.Rows(index).Cells("codigoDeduccion").FormattedValue.ToString = "006" Then
                    sumaIncapacidades += ValorCelda(row.Cells("importeDed"))
                End If

                ' Contains, not equality: any code text with "002" inside it, such as "002" or
                ' "1002", counts as tax.
                If row.Cells("codigoDeduccion").FormattedValue.ToString.Contains("002") Then
                    sumaImpuestos += ValorCelda(row.Cells("importeDed"))
                End If
            End If
            row = Nothing
        Next

        ' As with overtime, the Tag keeps the 006 deduction total, while the Text shows the
        ' incapacity grid's discounts.
        lblSumaIncapacidades.Tag = sumaIncapacidades

        Dim sumaHorasExtras As Double = 0
        ' For Each visits every row, including the new-entry row. Its blank cell adds zero through
        ' ValorCelda.
        For Each row As DataGridViewRow In dgvHorasExtra.Rows
            sumaHorasExtras += ValorCelda(row.Cells("importeHoras"))
        Next

        Dim sumaDescuentosIncapacidades As Double = 0
        For Each row As DataGridViewRow In dgvIncapacidades.Rows
            sumaDescuentosIncapacidades += ValorCelda(row.Cells("descuentoIncapacidad"))
        Next

        lblSumaDeducciones.Text = FormatCurrency(sumaDeduccion, My.Settings.NumDecimales)
        lblSumaPercepciones.Text = FormatCurrency(sumaPercepcionGravada, My.Settings.NumDecimales)
        lblSumaOtrosPagos.Text = FormatCurrency(sumaOtrosPagos, My.Settings.NumDecimales)
        lblSumaHorasExtra.Text = FormatCurrency(sumaHorasExtras, My.Settings.NumDecimales)
        lblSumaIncapacidades.Text = FormatCurrency(sumaDescuentosIncapacidades, My.Settings.NumDecimales)

        ' Wages are all non-017 percepciones minus separation and retirement. Continuing the
        ' example: 1700 − 700 − 0 = 1000.
        lblPerSueldos.Text = FormatCurrency(sumaPercepcionGravada - sumaPerSeparacion - sumaPerJub, My.Settings.NumDecimales)
        lblPerSeparacion.Text = FormatCurrency(sumaPerSeparacion, My.Settings.NumDecimales)
        lblPerJubilacion.Text = FormatCurrency(sumaPerJub, My.Settings.NumDecimales)
        lblOtrosPagos.Text = FormatCurrency(sumaOtrosPagos, My.Settings.NumDecimales)

        lblHorasExtra.Text = FormatCurrency(sumaHorasExtrasClaves, My.Settings.NumDecimales)
        lblIncapacidades.Text = FormatCurrency(sumaIncapacidades, My.Settings.NumDecimales)
        ' Other deductions are all deductions minus those counted as tax. For example, 800 in
        ' total with 300 of tax shows 500.
        lblDedOtras.Text = FormatCurrency(sumaDeduccion - sumaImpuestos, My.Settings.NumDecimales)
        lblDedImpuestos.Text = FormatCurrency(sumaImpuestos, My.Settings.NumDecimales)

        ' Total percepciones adds otros pagos, meaning the 017 rows plus the otros pagos grid,
        ' back on top. For example, 1700 plus 250 shows 1950.
        lblTotalPercepciones.Text = FormatCurrency(sumaPercepcionGravada + sumaOtrosPagos, My.Settings.NumDecimales)
        lblTotalDeducciones.Text = FormatCurrency(sumaDeduccion, My.Settings.NumDecimales)
        ' The net reads the deduction total back from the label text just written, so it subtracts
        ' that figure as rounded to NumDecimales. CDbl must be able to parse the currency text of
        ' the current culture.
        lblTotal.Text = FormatCurrency(sumaPercepcionGravada + sumaOtrosPagos - CDbl(lblTotalDeducciones.Text), My.Settings.NumDecimales)
        GC.Collect()
    End Sub

    ''' <summary>
    ''' EditedFormattedValue returns the text of a cell still being edited, so totals include
    ''' uncommitted typing. Anything IsNumeric rejects, including a blank, becomes 0.
    ''' </summary>
    Private Function ValorCelda(celda As DataGridViewCell) As Double
        If IsNumeric(celda.EditedFormattedValue) Then Return CDbl(celda.EditedFormattedValue)
        Return 0
    End Function

End Class
