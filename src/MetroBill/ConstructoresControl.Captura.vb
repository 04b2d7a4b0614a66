' Drives a capture screen for billing construction work. On load it fills the company, series,
' branch and printer lists, sets a starting folio, checks whether the company may save, reads
' configuration and limits the date pickers. The shared flag _estaLlenando is raised while code
' writes into controls, so TraerSeries and the subtotal/IVA handler can tell these writes from
' user input. Two grids, deductions and other expenses, validate cells while editing, turn
' non-numeric entries into zero and call CalculaDeducciones and CalculoTotales when values change.
' Amount boxes keep a raw number in Tag and show a currency string in Text.
Imports System.Xml.Serialization
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Order matters here. The flag stays raised while the lists are filled, and TraerSeries does
    ''' nothing while it is set. The folio is therefore fetched once, at the end, for the final
    ''' company and series. The save button is only ever disabled here, never re-enabled.
    ''' </summary>
    Private Sub ConstructoresControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim facturas As New clsEvlaFen
        Dim implocal As New clsImpLocales
        Dim fn As New clsFunciones

        _estaLlenando = True

        _objEmpresa.colocar_empresas(cbxEmpresa)

        ' The series list depends on the selected company, so it must be filled after
        ' colocar_empresas. The 8 is the same value passed to obtener_numero_factura in
        ' TraerSeries and txtFolio_Validated.
        _objEmpresa.colocar_series(CInt(cbxEmpresa.SelectedValue), cbxSerie, 8)

        Using sucu As New clsSucursales

            sucu.colocar_sucursales(cbxSucursales, CInt(cbxEmpresa.SelectedValue))

        End Using

        fn.colocar_impresoras(cbxImpresora)

        _estaLlenando = False

        ' With no series for the company, the series combo accepts typed text and the folio is
        ' left editable starting at "1". Otherwise the next folio is fetched.
        If cbxSerie.Items.Count = 0 Then

            cbxSerie.DropDownStyle = ComboBoxStyle.DropDown
            txtFolio.ReadOnly = False
            txtFolio.Text = "1"

        Else

            TraerSeries()

        End If

        Dim objE As New clsEmpresas

        ' If no company is selected, SelectedValue is Nothing and ToString throws, which lands in
        ' the Catch and shows the no-company message.
        Try

            objE.cumple_condiciones(cbxEmpresa.SelectedValue.ToString, True)

            ' A non-empty mensajeDeError from cumple_condiciones disables saving and appends that
            ' message to the error box.
            If objE.mensajeDeError <> "" Then
                MessageBoxes.Show("Esta empresa no cuenta con los datos necesarios para realizar esta acción." + vbNewLine + objE.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                saveButton.Enabled = False
            Else
                ' When the conditions pass, saving is still disabled if
                ' verificarManifiestoSinFirmar returns True and today is past a fixed cutoff date.
                If objE.verificarManifiestoSinFirmar(cbxEmpresa.SelectedValue.ToString, True) And Now.Date > CDate("2014-10-15") Then
                    saveButton.Enabled = False
                End If
            End If

        Catch

            MessageBoxes.Show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        cargar_clientes()
        ' cargarConfiguracion must run before the amounts are formatted below, because it sets
        ' NumDecimales. delimitaVersiones runs after it, so in version 1 it overrides the print
        ' and mail check boxes that the configuration may have checked.
        cargarConfiguracion()
        dtpFecha.Value = Now
        ' The date can be picked from three days back up to the current moment.
        dtpFecha.MinDate = Now.AddDays(-3)
        dtpFecha.MaxDate = Now
        dtpHora.Value = Now
        delimitaVersiones()

        facturas.Dispose()
        implocal.Dispose()

        Dim pr As New clsProductos
        _ID_obra = pr.obtener_id_obra()


        ' The amounts start at zero, shown as currency with the configured number of decimals.
        txtEstimacion.Text = FormatCurrency("0", My.Settings.NumDecimales)
        txtAmortizacion.Text = FormatCurrency("0", My.Settings.NumDecimales)
        txtTotalObra.Text = FormatCurrency("0", My.Settings.NumDecimales)

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Version 1 locks the series, company, branch, mail, print and printer controls, and unchecks
    ''' printing and mail. Versions 2 and 3 enable only series, company and branch, leaving the
    ''' other controls as they are. Any other value changes nothing.
    ''' </summary>
    Private Sub delimitaVersiones()

        Select Case My.Settings.TipoVersion
            Case 1
                cbxSerie.Enabled = False
                cbxEmpresa.Enabled = False
                chbSucursal.Enabled = False
                chbEnviarCorreoElectronico.Enabled = False
                chbEnviarCorreoElectronico.Checked = False
                chbImprimir.Enabled = False
                chbImprimir.Checked = False
                cbxImpresora.Enabled = False

            Case 2

                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True

            Case 3

                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Reads stored settings into the screen. Any exception is swallowed, so the settings after the
    ''' failing read keep their previous values. The tasaIVA read here is the rate later used by the
    ''' IVA check boxes.
    ''' </summary>
    Private Sub cargarConfiguracion()
        Try
            tasaIVA = clsConfiguracion.LeerVariable("TASA_IVA")
            My.Settings.NumDecimales = clsConfiguracion.LeerVariable("DECIMALES_TOTAL")
            chbImprimir.Checked = clsConfiguracion.LeerVariable("AUTO_IMPRIMIR")
            chbEnviarCorreoElectronico.Checked = clsConfiguracion.LeerVariable("AUTO_MAIL")
            Dim IMPRESORA_PREDETERMINADA As String = clsConfiguracion.LeerVariable("IMPRESORA")
            ' A printer is selected when its name with spaces removed equals the stored name. If
            ' several match, the last one wins. If none match, the selection is left unchanged.
            For Each item As String In cbxImpresora.Items
                Dim impCOMPARAR As String = item
                If impCOMPARAR.Replace(" ", "") = IMPRESORA_PREDETERMINADA Then
                    cbxImpresora.SelectedItem = item
                End If
            Next

            ' Builds a format such as "C2" when two decimals are configured, so the grid amounts
            ' match the text boxes.
            ColImporte.DefaultCellStyle.Format = "C" & My.Settings.NumDecimales.ToString
            ColImporteGastos.DefaultCellStyle.Format = "C" & My.Settings.NumDecimales.ToString
            lbIVA.Text = "IVA " & tasaIVA.ToString & "%"

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Fetches the next folio for the selected company and series. A copy is kept in Tag so
    ''' txtFolio_Validated can put it back if the user clears the box.
    ''' </summary>
    Private Sub TraerSeries()

        If _estaLlenando = False Then

            Dim facturas As New clsEvlaFen

            facturas.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, 8)
            txtFolio.Text = facturas.FacturaOriginal
            txtFolio.Tag = txtFolio.Text
            facturas.Dispose()

            GC.Collect()

        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, control keys such as backspace, and a single decimal point. For ".", the
    ''' current text is taken from sender.ToString with the control type prefix stripped. If it
    ''' already holds a point, the key is rejected. Example: "12.5" followed by "." is refused.
    ''' </summary>
    Private Sub ValidaSoloNumeros(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtEstimacion.KeyPress

        Dim AuxTextBox As String

        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." Then

            If e.KeyChar = "." Then
                AuxTextBox = sender.ToString.Replace("DevComponents.DotNetBar.Controls.TextBoxX, Text: ", "")
                If AuxTextBox.IndexOf(".") > -1 Then
                    e.Handled = True
                Else : e.Handled = False
                End If
            End If

        Else
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Runs when either amount box is left. The flag is raised while the text is rewritten, as
    ''' other writers in this class do.
    ''' </summary>
    Private Sub FormatoMoneda(sender As Object, e As System.EventArgs) Handles txtEstimacion.Validated, _
         txtAmortizacion.Validated

        _estaLlenando = True

        Dim recuadro As Windows.Forms.Control = CType(sender, Windows.Forms.TextBox)

        ' Blank or non-numeric text becomes zero first, so the formatting call that follows always
        ' receives a value.
        If recuadro.Text = "" Or Not IsNumeric(recuadro.Text) Then
            recuadro.Text = FormatCurrency("0", My.Settings.NumDecimales)
        End If

        recuadro.Text = FormatCurrency(recuadro.Text, My.Settings.NumDecimales)

        _estaLlenando = False

    End Sub

    ''' <summary>
    ''' Only existing rows are checked, since the new row works as an add button. Setting Cancel
    ''' keeps the user in the cell until the value passes, and a toast explains the reason.
    ''' </summary>
    Private Sub dgvDeducciones_CellValidating(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
                                                Handles dgvDeducciones.CellValidating
        '' una vez que el usuario salga de la edición verificamos que esté ya llena esa columna

        If Not dgvDeducciones.CurrentRow.IsNewRow Then

            Select Case e.ColumnIndex

                Case dgvDeducciones.Columns("ColImpuesto").Index
                    If dgvDeducciones(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString = "" Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La descripción del impuesto local es obligatoria.",
                                               My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If

                Case dgvDeducciones.Columns("Coltasa").Index
                    ' The arguments mean: not negative, zero allowed, below 100, limit 100. A rate
                    ' of 16 passes, while 100 or -1 is rejected.
                    If valida_formato_numero(dgvDeducciones(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, True, 100) = False Then

                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La tasa introducida del impuesto local no es válida.",
                                               My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If

                Case dgvDeducciones.Columns("Colimporte").Index
                    ' The amount must be numeric and not negative, with no upper limit because the
                    ' limit is 0.
                    If valida_formato_numero(dgvDeducciones(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, False, 0) = False Then

                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "El importe introducido del impuesto local no es válido.",
                                               My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Unlike the deductions grid, this grid checks e.FormattedValue and does not skip the new row.
    ''' An expense amount must be numeric and not negative.
    ''' </summary>
    Private Sub dgvOtrosGastos_CellValidating(ByVal sender As Object, _
                                                  ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
                                                  Handles dgvOtrosGastos.CellValidating


        With dgvOtrosGastos.Rows(e.RowIndex)


            Select Case e.ColumnIndex
                Case .Cells("ColImporteGastos").ColumnIndex
                    e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, False, False, 0)
            End Select

        End With

    End Sub

    ''' <summary>
    ''' The checks run in order, and the first that fails returns False. A valor_limite of zero or
    ''' less disables the upper bound. Example: "-5" with es_positivo fails, and "0" with mayor_cero
    ''' fails.
    ''' </summary>
    Private Function valida_formato_numero(ByVal cadena_numero As String, _
                                           ByVal es_positivo As Boolean, _
                                           ByVal mayor_cero As Boolean, _
                                           ByVal menor_cien As Boolean, _
                                           ByVal valor_limite As Double) As Boolean

        'funcion validadora, para saber si el número que está intentando meter es válido
        If IsNumeric(cadena_numero) = False Then
            Return False
        End If

        Dim numeroEvaluado As Double = CDbl(cadena_numero)

        If es_positivo Then
            If numeroEvaluado < 0 Then
                Return False
            End If
        End If

        If mayor_cero Then
            If numeroEvaluado <= 0 Then
                Return False
            End If
        End If


        If menor_cien Then
            If numeroEvaluado >= 100 Then
                Return False
            End If
        End If


        ' The limit itself is allowed. With menor_cien also set, the earlier check has already
        ' rejected 100.
        If valor_limite > 0 Then
            If numeroEvaluado > valor_limite Then
                Return False
            End If
        End If

        numeroEvaluado = Nothing
        GC.Collect()
        Return True

    End Function

    ''' <summary>
    ''' Row index -1 is the header and is ignored. Only a rate change recalculates deductions and
    ''' then totals, in that order.
    ''' </summary>
    Private Sub dgvDeducciones_CellValueChanged(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeducciones.CellValueChanged


        If e.RowIndex > -1 Then
            ' When this call writes 0 into a cell, CellValueChanged fires again for the same cell.
            ' That second pass finds a numeric value and changes nothing.
            FormateaDatosDeducciones(e.RowIndex, e.ColumnIndex)
            With Me.dgvDeducciones.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Coltasa").ColumnIndex
                        CalculaDeducciones()
                        CalculoTotales()
                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Values are normalised first. A change to the amount column then recalculates the totals.
    ''' </summary>
    Private Sub dgvOtrosGastos_CellValueChanged(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOtrosGastos.CellValueChanged
        If e.RowIndex > -1 Then

            FormateaDatosOtrosGastos(e.RowIndex, e.ColumnIndex)

            With Me.dgvOtrosGastos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("ColImporteGastos").ColumnIndex
                        CalculoTotales()
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Replaces a non-numeric amount or rate with 0 so the later calculations can read it as a
    ''' number. Any error is shown in a message box, and the flag is lowered afterwards either way.
    ''' </summary>
    Private Sub FormateaDatosDeducciones(ByVal renglon As Integer, ByVal columna As Integer)

        _estaLlenando = True

        Try

            With dgvDeducciones.Rows(renglon)


                Dim datoCapturado As String = .Cells(columna).FormattedValue.ToString.Trim

                Select Case columna
                    Case .Cells("Colimporte").ColumnIndex, .Cells("Coltasa").ColumnIndex

                        If IsNumeric(datoCapturado) = False Then
                            .Cells(columna).Value = 0
                        End If

                End Select
            End With

        Catch ex As Exception

            MessageBoxes.Show("Ocurrió un error al colocar los datos" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        _estaLlenando = False

    End Sub


    ''' <summary>
    ''' Same normalisation as for deductions, applied only to the expense amount column.
    ''' </summary>
    Private Sub FormateaDatosOtrosGastos(ByVal renglon As Integer, ByVal columna As Integer)

        _estaLlenando = True

        Try

            With dgvOtrosGastos.Rows(renglon)


                Dim datoCapturado As String = .Cells(columna).FormattedValue.ToString.Trim


                Select Case columna
                    Case .Cells("ColImporteGastos").ColumnIndex

                        If IsNumeric(datoCapturado) = False Then
                            .Cells(columna).Value = 0
                        End If

                End Select
            End With

        Catch ex As Exception

            MessageBoxes.Show("Ocurrió un error al colocar los datos" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        _estaLlenando = False

    End Sub

    ''' <summary>
    ''' On entering an amount box, a numeric Tag is shown as the raw number for editing. Otherwise
    ''' only "$" is removed from the text. Example: Tag 1000 with Text "$1,000.00" shows "1000".
    ''' </summary>
    Private Sub txtAmortizacion_Enter(sender As Object, e As System.EventArgs) Handles txtAmortizacion.Enter, txtEstimacion.Enter

        Dim caja_texto As Windows.Forms.TextBox = sender

        If caja_texto.Tag IsNot Nothing Then

            If IsNumeric(caja_texto.Tag) Then

                Dim valor_sin_iva As String = caja_texto.Tag.ToString
                caja_texto.Text = valor_sin_iva

            Else

                caja_texto.Text = caja_texto.Text.Replace("$", "")

            End If
        Else

            caja_texto.Text = caja_texto.Text.Replace("$", "")

        End If


    End Sub

    ''' <summary>
    ''' Both check boxes share this handler, but only the print check box decides whether the
    ''' printer can be chosen.
    ''' </summary>
    Private Sub chbImprimir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbImprimir.CheckedChanged, chbEnviarCorreoElectronico.CheckedChanged
        If Me.chbImprimir.Checked = True Then
            cbxImpresora.Enabled = True
        Else
            Me.cbxImpresora.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking divides the Tag by 1 + rate/100, and unchecking multiplies by the same factor.
    ''' Example: with rate 16, Tag 116 becomes 100 when checked and 116 again when unchecked. The
    ''' text is then reformatted from the new Tag.
    ''' </summary>
    Private Sub chbEstimacion_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbEstimacion.CheckedChanged

        _estaLlenando = True

        If chbEstimacion.Checked = True Then

            chbEstimacion.Text = "Con IVA"

            Dim valor_sin_iva As Double = txtEstimacion.Tag
            txtEstimacion.Tag = valor_sin_iva / (1 + (tasaIVA / 100))

            txtEstimacion.Text = FormatCurrency(txtEstimacion.Tag, My.Settings.NumDecimales)

        Else

            chbEstimacion.Text = "Sin IVA"

            Dim valor_sin_iva As Double = txtEstimacion.Tag
            txtEstimacion.Tag = valor_sin_iva * (1 + (tasaIVA / 100))

            txtEstimacion.Text = FormatCurrency(txtEstimacion.Tag, My.Settings.NumDecimales)

        End If

        _estaLlenando = False

    End Sub

    ''' <summary>
    ''' Same conversion as the estimation box, applied to the amortization amount and its Tag.
    ''' </summary>
    Private Sub chbAnticipoSinIVA_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbAnticipoSinIVA.CheckedChanged

        _estaLlenando = True

        If chbAnticipoSinIVA.Checked Then

            chbAnticipoSinIVA.Text = "Amortización del anticipo (Sin IVA)"

            Dim valor_sin_iva As Double = txtAmortizacion.Tag
            txtAmortizacion.Tag = valor_sin_iva / (1 + (tasaIVA / 100))

            txtAmortizacion.Text = FormatCurrency(txtAmortizacion.Tag, My.Settings.NumDecimales)

        Else

            chbAnticipoSinIVA.Text = "Amortización del anticipo (Con IVA)"

            Dim valor_sin_iva As Double = txtAmortizacion.Tag
            txtAmortizacion.Tag = valor_sin_iva * (1 + (tasaIVA / 100))

            txtAmortizacion.Text = FormatCurrency(txtAmortizacion.Tag, My.Settings.NumDecimales)

        End If

        _estaLlenando = False

    End Sub


    ''' <summary>
    ''' The ColQuitar cell works as a button. On the new row it adds a deduction, and on any other
    ''' row it deletes one, matching the icons set by cambiar_imagen_deducciones.
    ''' </summary>
    Private Sub dgvDeducciones_CellClick(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeducciones.CellClick

        '' verificamos si se dese agregar o eliminar la fila

        If e.RowIndex > -1 Then
            With Me.dgvDeducciones.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("ColQuitar").ColumnIndex
                        If (dgvDeducciones.Rows(e.RowIndex).IsNewRow = True) Then
                            AgregarDeduccion()
                        Else
                            EliminarDeduccion()
                        End If
                End Select
            End With
        End If


    End Sub

    ''' <summary>
    ''' Clicking the Eliminar cell removes an expense. Header clicks, with row index -1, are
    ''' ignored.
    ''' </summary>
    Private Sub dgvOtrosGastos_CellClick(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOtrosGastos.CellClick

        '' verificamos si se desea eliminar la fila

        If e.RowIndex > -1 Then
            With Me.dgvOtrosGastos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarOtroGasto()
                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Icons are refreshed on every insert, because the row that used to be the new row now needs
    ''' the delete icon.
    ''' </summary>
    Private Sub dgvDeducciones_RowsAdded(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvDeducciones.RowsAdded
        'pintamos imágenes de operación
        cambiar_imagen_deducciones()

    End Sub

    ''' <summary>
    ''' The first cell of the new row gets the add image, and every other row gets the delete image.
    ''' </summary>
    Private Sub cambiar_imagen_deducciones()
        ''cambiamos las imagenes
        For Each r As DataGridViewRow In dgvDeducciones.Rows
            If r.IsNewRow = True Then
                r.Cells(0).Value = My.Resources.add
            Else
                r.Cells(0).Value = My.Resources.Eliminar
            End If
        Next
    End Sub

    ''' <summary>
    ''' The folio accepts digits, control keys and separator characters such as a space. Everything
    ''' else is blocked.
    ''' </summary>
    Private Sub txtFolio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        If Char.IsDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The new row is never edited directly. Rows are added only through AgregarDeduccion when the
    ''' add cell is clicked.
    ''' </summary>
    Private Sub dgvDeducciones_CellBeginEdit(ByVal sender As Object,
                                            ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDeducciones.CellBeginEdit
        'cancelamos la edición si la fila es igual a la del "add"

        If dgvDeducciones.CurrentRow.IsNewRow Then
            dgvDeducciones.CancelEdit()
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' A blank folio is restored from Tag. If there is no Tag, a fresh folio is fetched, and the
    ''' Finally disposes the helper even when the fetch throws.
    ''' </summary>
    Private Sub txtFolio_Validated(sender As Object, e As System.EventArgs) Handles txtFolio.Validated

        If txtFolio.Text.Trim = "" Then

            If txtFolio.Tag Is Nothing Then
                Dim facturas As New clsEvlaFen

                Try
                    facturas.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, 8)
                    txtFolio.Text = facturas.FacturaOriginal
                Finally
                    If Not facturas Is Nothing Then
                        facturas.Dispose()
                    End If
                End Try

            Else

                txtFolio.Text = txtFolio.Tag.ToString

            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the folio to the clipboard on click: the text, else the stored Tag, else "000000".
    ''' </summary>
    Private Sub txtFolio_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtFolio.MouseDown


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
    ''' Despite its name, this runs on TextChanged and acts only while the flag is set, so user
    ''' typing is ignored. Numeric text is saved in Tag and shown as currency. The other box is then
    ''' set to the total Tag minus this value. Example: total 116 and subtotal 100 give IVA 16.
    ''' </summary>
    Private Sub txtSubtotal_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtSubtotal.TextChanged, txtImporteIVA.TextChanged

        If _estaLlenando Then

            Dim recuadro As DevComponents.DotNetBar.Controls.TextBoxX = sender

            If IsNumeric(recuadro.Text) Then

                recuadro.Tag = recuadro.Text
                recuadro.Text = FormatCurrency(recuadro.Tag, My.Settings.NumDecimales)

                If recuadro.Name = "txtSubtotal" Then
                    txtImporteIVA.Text = FormatCurrency(CDbl(txtTotal.Tag) - CDbl(recuadro.Text), My.Settings.NumDecimales)
                Else
                    txtSubtotal.Text = FormatCurrency(CDbl(txtTotal.Tag) - CDbl(recuadro.Text), My.Settings.NumDecimales)
                End If

            Else

                ' Non-numeric text is replaced by the last stored value, or by zero when nothing
                ' is stored yet.
                If recuadro.Tag IsNot Nothing Then
                    recuadro.Text = FormatCurrency(CDbl(recuadro.Tag), My.Settings.NumDecimales)
                Else
                    recuadro.Text = FormatCurrency(0, My.Settings.NumDecimales)
                    recuadro.Tag = 0
                End If

            End If

        End If

    End Sub

End Class
End Namespace
