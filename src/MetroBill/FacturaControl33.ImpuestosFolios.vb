' Drives part of an invoice-entry control: tip entry, local taxes, tax-column toggles, company
' selection, addenda and complement dialogs, and a progress bar showing remaining folios or
' remaining validity days. Local-tax rows feed CalculoLinea and CalculoTotales, so editing a rate
' or amount there recalculates the whole invoice. Choosing a company reloads series, clients and
' branches, then calls actualizar_folios_paralelo. That method either starts backgroundWorker1,
' whose completion handler paints the bar from _intContratados and _intEmitidos, or directly shows
' days until My.Settings.FechaVencimiento. Label text from other threads goes through
' cambiarTextoLblFoliosResumen, which moves the update onto the UI thread.
Imports System.Net.NetworkInformation
Imports System.Environment
Imports System.ComponentModel
Imports MetroBill
Imports System.Xml.Schema
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shows the printer combo's full text in a tooltip below the control for three seconds, so
    ''' long printer names can be read when the combo is too narrow.
    ''' </summary>
    Private Sub cbxImpresora_MouseHover(sender As System.Object, e As System.EventArgs) Handles cbxImpresora.MouseHover
        ToolTip1.SetToolTip(cbxImpresora, cbxImpresora.Text)
        ToolTip1.ReshowDelay = 0

        ToolTip1.Show(cbxImpresora.Text, cbxImpresora, 5, 20, 3000)
    End Sub

    Private Sub txtCorreoCliente_MouseHover(sender As System.Object, e As System.EventArgs) Handles txtCorreoCliente.MouseHover

        TooltipAutocompletar(txtCorreoCliente)

    End Sub
    ''' <summary>
    ''' Shared tooltip helper: ReshowDelay 0 lets the tip reappear at once on repeated hovers, and
    ''' Show places it 5,20 pixels inside the control for 3000 ms.
    ''' </summary>
    Private Sub TooltipAutocompletar(ByVal control As System.Windows.Forms.Control)
        ToolTip1.SetToolTip(control, control.Text)
        ToolTip1.ReshowDelay = 0

        ToolTip1.Show(control.Text, control, 5, 20, 3000)
    End Sub

    ''' <summary>
    ''' One button both adds and removes the tip, using _incluyePropina to pick the mode. When
    ''' adding in percent mode the value must be strictly between 0 and 100. In amount mode it must
    ''' be above 0 and below txtSubtotal. Non-numeric input just clears the box.
    ''' </summary>
    Private Sub btnAgregarPropina_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregarPropina.Click

        If IsNumeric(txtPropina.Text) Then
            If Not _incluyePropina Then
                If Not IsNothing(txtPropina.Text) And txtPropina.Text <> "" Then

                    Dim PorcPropina As Double = 0.0
                    PorcPropina = CDbl(txtPropina.Text)
                    If chbPropinasPorcentaje.Checked Then
                        If PorcPropina < 100 And PorcPropina > 0 Then
                            mostrarPropinas(True)
                            btnAgregarPropina.Text = "Quitar propina"
                        Else
                            MessageBoxes.Show("El porcentaje no es valido", "Advertecia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Else
                        If PorcPropina < CDbl(txtSubtotal.Text) And PorcPropina > 0 Then
                            mostrarPropinas(True)
                            btnAgregarPropina.Text = "Quitar propina"
                        Else
                            MessageBoxes.Show("La propina no puede ser mayor al total o igual a $0.00.", "Advertecia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                End If
            Else
                ' Removing the tip resets slot 1 of complemento_OF_FOLIO to "0"; slot 0 is written
                ' by the donatarias dialog.
                complemento_OF_FOLIO(1) = "0"
                btnAgregarPropina.Text = "Agregar propina"
                mostrarPropinas(False)
            End If
        Else
            txtPropina.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' The parameter sets _incluyePropina and the visibility of the tip total, and the amount is
    ''' recomputed either way. In percent mode the percentage applies to txtTotal, e.g. total 200
    ''' and 10 gives 20.00; otherwise the entered amount is formatted with My.Settings.NumDecimales
    ''' decimals.
    ''' </summary>
    Private Sub mostrarPropinas(ocultar As Boolean)
        If IsNumeric(txtPropina.Text) Then
            _incluyePropina = ocultar
            If chbPropinasPorcentaje.Checked Then
                txtPropinas.Text = FormatCurrency((CDbl(txtTotal.Text) * (CDbl(txtPropina.Text) / 100)), My.Settings.NumDecimales)
            Else
                txtPropinas.Text = FormatCurrency(CDbl(txtPropina.Text), My.Settings.NumDecimales)
            End If
            txtPropinas.Visible = ocultar
            lblPropinas.Visible = ocultar

        Else

            txtPropina.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Recalculates the shown tip only while a tip is included, so a changed value never makes a
    ''' removed tip reappear.
    ''' </summary>
    Private Sub dbiPropina_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _incluyePropina Then
            mostrarPropinas(True)
        End If
    End Sub

    ''' <summary>
    ''' Switches the entry between a plain number (percent mode) and a currency string (amount
    ''' mode). Anything CDbl cannot convert empties the box instead of raising an error.
    ''' </summary>
    Private Sub chbPropinasPorcentaje_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbPropinasPorcentaje.CheckedChanged
        Try
            If chbPropinasPorcentaje.Checked Then
                txtPropina.Text = CDbl(txtPropina.Text).ToString()
            Else
                txtPropina.Text = FormatCurrency(CDbl(txtPropina.Text), My.Settings.NumDecimales)
            End If

        Catch ex As Exception
            txtPropina.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' The dialog is created on first use and kept, so its fields keep their earlier values when it
    ''' is opened again. Only an OK result stores its key in slot 0 of complemento_OF_FOLIO.
    ''' </summary>
    Private Sub btnDonatarias_Click(sender As System.Object, e As System.EventArgs)

        If _frmDonatarias Is Nothing Then
            _frmDonatarias = New frmCFDIDonatarias()
        End If
        _frmDonatarias.ShowDialog()
        If _frmDonatarias.DialogResult = DialogResult.OK Then
            complemento_OF_FOLIO(0) = _frmDonatarias.claveDonatarias
        End If

    End Sub
    ''' <summary>
    ''' Asks for confirmation before removing the current row and never removes the grid's new-row
    ''' placeholder. Totals are recalculated even when nothing is deleted.
    ''' </summary>
    Private Sub EliminarRenglonImpuestosLocales()

        If Not dgvImpuestosLocales.RowCount < 1 Then
            If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este impuesto local?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvImpuestosLocales.Rows.RemoveAt(dgvImpuestosLocales.CurrentRow.Index)
                End If

            End If
        End If
        CalculoTotales()

    End Sub
    ''' <summary>
    ''' Recomputes every local tax that has a non-empty rate; rows with a blank or DBNull rate keep
    ''' their manually entered amount.
    ''' </summary>
    Private Sub calcular_impuestos_locales()
        For Each row As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not row.IsNewRow Then
                If Not IsDBNull(row.Cells("loc_tasa").Value) AndAlso Not IsNothing(row.Cells("loc_tasa").Value) AndAlso row.Cells("loc_tasa").Value.ToString <> "" Then
                    calcular_impuesto_local(row.Index)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only the quitarImpLoc column reacts. On the placeholder row it adds taxes from the catalog,
    ''' and on a real row it deletes that row.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvImpuestosLocales.CellMouseClick
        If e.RowIndex >= 0 Then
            Dim fila As DataGridViewRow = dgvImpuestosLocales.Rows(e.RowIndex)

            Select Case e.ColumnIndex
                Case fila.Cells("quitarImpLoc").ColumnIndex

                    If dgvImpuestosLocales.Rows(e.RowIndex).IsNewRow Then
                        AgregarImpuestosLocalesCatalogo()
                    Else
                        EliminarRenglonImpuestosLocales()
                    End If
            End Select
            fila = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rows named "ISH" add up colImporteISH across all product lines. Every line is recalculated
    ''' first so that column reflects the current rate. Any other tax is a percentage of
    ''' txtSubtotalNeto, e.g. net 1000 at rate 3 gives 30. Lines and totals are then recalculated
    ''' again so the new amount flows into the invoice totals.
    ''' </summary>
    Private Sub calcular_impuesto_local(ByVal fila As Integer)

        If Not dgvImpuestosLocales.Rows(fila).IsNewRow Then
            If Not IsDBNull(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value) AndAlso Not IsNothing(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value) AndAlso dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value.ToString <> "" Then
                If dgvImpuestosLocales.Rows(fila).Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                    Dim Importe As Double = 0

                    For Each rowPro As DataGridViewRow In dgvProductos.Rows
                        If Not rowPro.IsNewRow Then
                            CalculoLinea(rowPro.Index, False)
                        End If
                    Next
                    For Each rowPro As DataGridViewRow In dgvProductos.Rows
                        If Not rowPro.IsNewRow Then
                            Importe += CDbl(rowPro.Cells("colImporteISH").FormattedValue.ToString)
                        End If
                    Next
                    dgvImpuestosLocales.Rows(fila).Cells("ric_importe").Value = Importe


                Else
                    dgvImpuestosLocales.Rows(fila).Cells("ric_importe").Value = CDbl(txtSubtotalNeto.Text) * (CDbl(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").EditedFormattedValue) / 100)
                End If

            End If

            For Each rowPro As DataGridViewRow In dgvProductos.Rows
                If Not rowPro.IsNewRow Then
                    CalculoLinea(rowPro.Index, False)
                End If
            Next
            CalculoTotales()
        End If
    End Sub
    ''' <summary>
    ''' Setting e.Cancel keeps the focus in the invalid cell until it is corrected, and a toast
    ''' explains why. The name must not be empty. Rate and amount go through valida_formato_numero,
    ''' with 100 passed for the rate and 0 for the amount.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvImpuestosLocales.CellValidating
        If dgvImpuestosLocales.CurrentRow.IsNewRow Then Exit Sub
        Select Case e.ColumnIndex
            Case dgvImpuestosLocales.Columns("loc_nombre").Index
                If dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString = "" Then
                    e.Cancel = True
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine &
                                                                       "La descripción del impuesto local es obligatoria.",
                                                                                    My.Resources.advertencia32, 5000,
                                                                                    DevComponents.DotNetBar.eToastGlowColor.Red,
                                                                                    DevComponents.DotNetBar.eToastPosition.BottomRight)

                End If
            Case dgvImpuestosLocales.Columns("loc_tasa").Index
                If Not valida_formato_numero(dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, True, 100) Then
                    e.Cancel = True
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine &
                                                                       "La tasa introducida del impuesto local no es válida.",
                                                                                    My.Resources.advertencia32, 5000,
                                                                                    DevComponents.DotNetBar.eToastGlowColor.Red,
                                                                                    DevComponents.DotNetBar.eToastPosition.BottomRight)

                End If

            Case dgvImpuestosLocales.Columns("ric_importe").Index
                If Not valida_formato_numero(dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, False, 0) Then
                    e.Cancel = True
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine &
                                                                       "El importe introducido del impuesto local no es válido.",
                                                                                    My.Resources.advertencia32, 5000,
                                                                                    DevComponents.DotNetBar.eToastGlowColor.Red,
                                                                                    DevComponents.DotNetBar.eToastPosition.BottomRight)

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Runs only after CellValidating has accepted the value. A rate change recalculates that row,
    ''' while a typed amount only refreshes the totals.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidated(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellValidated
        If dgvImpuestosLocales.CurrentRow.IsNewRow Then Exit Sub

        Select Case e.ColumnIndex

            Case dgvImpuestosLocales.Columns("loc_tasa").Index
                If dgvImpuestosLocales.Rows(e.RowIndex).Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                    ' For the ISH row the rate is stored in _tasaISH before
                    ' calcular_impuesto_local runs, so the line recalculation that follows sees
                    ' the new value in the field.
                    _tasaISH = dgvImpuestosLocales.Rows(e.RowIndex).Cells("loc_tasa").FormattedValue.ToString
                End If
                calcular_impuesto_local(e.RowIndex)
            Case dgvImpuestosLocales.Columns("ric_importe").Index
                CalculoTotales()
        End Select

    End Sub
    Private WithEvents backgroundWorker1 As BackgroundWorker

    ''' <summary>
    ''' With TipoDesarrollo 4 or higher, folio counts are refreshed on backgroundWorker1, and a
    ''' second request is ignored while one is running. Otherwise the bar shows validity days,
    ''' computed here on the UI thread.
    ''' </summary>
    Private Sub actualizar_folios_paralelo()

        lblFolios1.Visible = True
        lblFoliosResumen1.Visible = True
        pgbFolios.Visible = True
        ArreglarColoresControles()
        If My.Settings.TipoDesarrollo >= 4 Then

            If backgroundWorker1.IsBusy <> True Then
                backgroundWorker1.RunWorkerAsync()
            End If
        Else
            lblFolios1.Text = "Vigencia:"
            Dim dias As Integer

            ' Whole days from now until the stored expiry date; the result is negative once the
            ' date has passed.
            dias = (CDate(My.Settings.FechaVencimiento) - Now).Days

            lblFoliosResumen1.Text = dias.ToString() & " días"
            CargaBarraVigencia(dias)

            pgbFolios.Visible = True
            lblFolios1.Visible = True
            lblFoliosResumen1.Visible = True
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' For two specific RFCEmisor values the web query is timed, and if it takes over 7000 ms a
    ''' warning shows the elapsed seconds. The label then shows available over contracted, e.g. 100
    ''' contracted and 40 emitted gives "60/100".
    ''' </summary>
    Private Sub actualizar_folios()
        Dim web As New clsConsultasWeb
        If My.Settings.RFCEmisor = "AAD990814BP7" Or My.Settings.RFCEmisor = "AAA010101AAA" Then
            Dim temporizador As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch()
            temporizador.Start()
            web.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosTicketSacReal)
            temporizador.Stop()
            If temporizador.ElapsedMilliseconds > 7000 Then
                MessageBoxes.Show("Parece que no hay conexión a internet o ha tardado demasiado en esperar una respuesta." & vbNewLine &
                         "Tiempo de espera del servicio web: " & CDbl(temporizador.ElapsedMilliseconds / 1000) & " segundos.", "Consulta de folios indisponible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            web.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosTicketSacReal)
        End If

        _intContratados = CInt(web.FoliosContratados)
        _intEmitidos = CInt(web.FoliosEmitidos)
        _intCancelados = CInt(web.FoliosCancelados)
        cambiarTextoLblFoliosResumen((_intContratados - _intEmitidos).ToString & "/" & _intContratados.ToString)
        web.Dispose()

    End Sub

    ''' <summary>
    ''' When called from a thread other than the one that created the label, the call re-enters
    ''' itself through Me.Invoke, because the label may only be changed on its own UI thread.
    ''' </summary>
    Public Sub cambiarTextoLblFoliosResumen(ByVal texto As String)

        If lblFoliosResumen1.InvokeRequired = True Then

            Dim MyDelegate As DelLBLFoliosResumen

            MyDelegate = New DelLBLFoliosResumen(AddressOf cambiarTextoLblFoliosResumen)
            Me.Invoke(MyDelegate, New Object() {texto})

        Else

            lblFoliosResumen1.Text = texto

        End If
    End Sub

    Private Sub refrescar_etiqueta()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clicking the bar triggers a manual refresh and shows a placeholder text until the new values
    ''' arrive.
    ''' </summary>
    Private Sub pgbFolios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgbFolios.Click
        lblFoliosResumen1.Text = "Actualizando..."
        actualizar_folios_paralelo()
    End Sub

    ''' <summary>
    ''' Sends window message &amp;H410 to the native progress bar handle, passing the colour value
    ''' as the message's first parameter.
    ''' </summary>
    Private Sub ChangeProgBarColor(ByVal progressBar As ProgressBar, ByVal ProgressBar_Color As ProgressBarColor)
        SendMessage(progressBar.Handle, &H410, ProgressBar_Color, 0)
    End Sub

    ''' <summary>
    ''' The bar is painted only if no cancellation was requested and the control still exists. This
    ''' avoids touching a control that was closed while the query ran.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted

        If Not backgroundWorker1.CancellationPending And Not Me.IsDisposed Then
            CargaBarra(_intContratados - _intEmitidos, _intContratados)

        End If

    End Sub

    ''' <summary>
    ''' Requests cancellation and disposes the worker only while it is busy. The completion handler
    ''' then checks CancellationPending and skips painting the bar.
    ''' </summary>
    Public Sub backgroundWorker1_CANCEL()

        If backgroundWorker1.IsBusy = True Then
            backgroundWorker1.CancelAsync()
            backgroundWorker1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Colours by the fraction of folios left. With 100 total, 60 left is green (at least half), 30
    ''' left is yellow (a quarter up to half) and 20 left is red.
    ''' </summary>
    Private Sub CargaBarra(ByVal foliosDisponibles As Integer, ByVal totalFolios As Integer)

        pgbFolios.Maximum = totalFolios
        pgbFolios.Value = foliosDisponibles

        If foliosDisponibles >= totalFolios / 2 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)

        ElseIf foliosDisponibles >= totalFolios / 4 And foliosDisponibles < totalFolios / 2 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)

        ElseIf foliosDisponibles < totalFolios / 4 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)

        End If
    End Sub

    ''' <summary>
    ''' Scales remaining days against a 365- or 366-day year, depending on the current year, and
    ''' clamps the value to that range first. For example 100 of 365 days gives a bar value of 27
    ''' and is yellow, because it is at least 36.5 but below 121.67. At least a third of the year is
    ''' green and under a tenth is red.
    ''' </summary>
    Private Sub CargaBarraVigencia(ByVal diasDisponibles As Integer)

        Dim diasTotalVigencia As Integer = 365
        pgbFolios.Maximum = 100
        Dim FechaActual As Date = Now()
        If DateTime.IsLeapYear(FechaActual.Year) Then
            diasTotalVigencia = 366
        End If
        If diasDisponibles > diasTotalVigencia Then
            diasDisponibles = diasTotalVigencia
        End If

        If diasDisponibles < 0 Then
            diasDisponibles = 0
        End If
        pgbFolios.Value = CInt((diasDisponibles / diasTotalVigencia) * 100)
        If diasDisponibles >= diasTotalVigencia / 3 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)

        ElseIf diasDisponibles >= diasTotalVigencia / 10 And diasDisponibles < diasTotalVigencia / 3 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)

        ElseIf diasDisponibles < diasTotalVigencia / 10 Then

            ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)

        End If

        pgbFolios.[Refresh]()

    End Sub

    ''' <summary>
    ''' _estaLlenando suppresses this handler while the combo is being filled. Series are reloaded
    ''' for the chosen company and current comprobante type. Below TipoDesarrollo 4 the company data
    ''' is loaded only when ListaRFC has rows. Saving stays disabled while loading reports an error
    ''' message.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxEmpresa.SelectedIndexChanged

        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then
            If Not IsNothing(cbxEmpresa.SelectedValue) And cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then
                Using empresas As New clsEmpresas
                    empresas.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, CInt(cbxTipoDeComprobante.SelectedValue))
                    If My.Settings.TipoDesarrollo < 4 Then
                        If Not My.Settings.ListaRFC Is Nothing Then
                            If My.Settings.ListaRFC.Rows.Count > 0 Then
                                empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)

                                If empresas.mensajeDeError <> "" Then
                                    saveButton.Enabled = False
                                Else
                                    saveButton.Enabled = True

                                End If
                                Me.ParentForm.Refresh()
                            End If
                        End If
                    Else
                        empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)

                        If empresas.mensajeDeError <> "" Then
                            saveButton.Enabled = False
                        Else
                            saveButton.Enabled = True

                        End If
                        Me.ParentForm.Refresh()
                    End If


                End Using

                cargar_clientes()
            End If

            Using sucursales As New clsSucursales
                sucursales.colocar_sucursales(cbxSucursales, CInt(cbxEmpresa.SelectedValue))
            End Using


            ' Branches and the folio display are refreshed for the new company whenever a valid
            ' index is selected.
            actualizar_folios_paralelo()
            GC.Collect()

        End If
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog; the exception is
    ''' not otherwise acted on.
    ''' </summary>
    Private Sub dgvProductos_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvProductos.DataError
        If e.Exception.Message = "" Then
            Return
        End If
    End Sub

    ''' <summary>
    ''' The indeterminate state turns on the exempt-IVA column. Leaving that state clears every
    ''' line's exempt flag and unlocks its IVA rate and amount cells again.
    ''' </summary>
    Private Sub chbIVA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbIVA.CheckedChanged
        VerIVA(chbIVA.Checked)
        txtIVA.Visible = chbIVA.Checked
        If chbIVA.CheckState = CheckState.Indeterminate Then
            chbIVA.Text = "IVA y exentos"
            ColIvaExento.Visible = True
        Else
            ColIvaExento.Visible = False
            For Each row As DataGridViewRow In dgvProductos.Rows
                If Not row.IsNewRow Then
                    row.Cells("ColIvaExento").Value = False
                    row.Cells("ColTasaIVA").ReadOnly = False
                    row.Cells("ColImporteIVA").ReadOnly = False
                    row.Cells("ColTasaIVA").Style.ForeColor = Color.Black
                    row.Cells("ColImporteIVA").Style.ForeColor = Color.Black
                End If
            Next
        End If

    End Sub

    Private Sub chbIEPS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbIEPS.CheckedChanged
        VerIEPS(chbIEPS.Checked)

        txtIEPS.Visible = chbIEPS.Checked

    End Sub

    ''' <summary>
    ''' The checkbox state is also kept in forzar_iva_ret before the retained-IVA column is shown or
    ''' hidden.
    ''' </summary>
    Private Sub chbIVARet_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbIVARet.CheckedChanged
        forzar_iva_ret = chbIVARet.Checked
        VerIVAretenido(forzar_iva_ret)
        txtIVARetenido.Visible = chbIVARet.Checked

    End Sub

    Private Sub chbISRRet_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbISRRet.CheckedChanged

        VerISRRetenido(chbISRRet.Checked)
        txtISRRetenido.Visible = chbISRRet.Checked

    End Sub

    ''' <summary>
    ''' Works as a toggle button, flipping its own checked state together with the visibility of
    ''' ColumnAgregar.
    ''' </summary>
    Private Sub btnCIEDU_Click(sender As System.Object, e As System.EventArgs) Handles btnCIEDU.Click

        If btnCIEDU.Checked Then
            btnCIEDU.Checked = False
            ColumnAgregar.Visible = False
        Else
            btnCIEDU.Checked = True
            ColumnAgregar.Visible = True

        End If

    End Sub

    Private Sub chbSucursal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbSucursal.CheckedChanged
        If chbSucursal.Checked Then
            cbxSucursales.Enabled = True
        Else
            cbxSucursales.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The complement collection is replaced only when the dialog returns OK; cancelling keeps the
    ''' previous one.
    ''' </summary>
    Private Sub btnComplementos_Click(sender As System.Object, e As System.EventArgs) Handles btnComplementos.Click
        Dim formComplementos As New frmComplementos(_Complementos)
        If formComplementos.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            _Complementos = formComplementos._CollectionForm
        End If
        formComplementos.Dispose()
    End Sub

    ''' <summary>
    ''' Sending by email forces PDF generation on, but unchecking it leaves the PDF option as it
    ''' was.
    ''' </summary>
    Private Sub chbEnviarCorreo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbEnviarCorreo.CheckedChanged
        If chbEnviarCorreo.Checked Then
            chbGenerarPDF.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' _strAddendas holds the addenda text, then "|", then its type. For "A|B" the dialog is
    ''' prefilled with addenda A and type B. OK saves both and sets _Addendas. Cancel clears the
    ''' flag but keeps the stored text.
    ''' </summary>
    Private Sub btnADO_Click(sender As System.Object, e As System.EventArgs) Handles btnADO.Click
        Dim formADO As New frmAddendaADO
        If _strAddendas <> "" Then
            formADO.txtTipoAddenda.Text = _strAddendas.Split({"|"c})(1)
            formADO.txtAddenda.Text = _strAddendas.Split({"|"c})(0)
        End If
        If formADO.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            _strAddendas = formADO.txtAddenda.Text & "|" & formADO.txtTipoAddenda.Text
            _Addendas = True
        Else
            _Addendas = False

        End If

        formADO.Dispose()
    End Sub

End Class
End Namespace
