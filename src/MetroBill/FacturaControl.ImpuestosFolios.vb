' Handles the tax, tip, folio-balance and company events of the invoice control, keeping the
' on-screen totals and the folio indicator in step with what the user edits. Local-tax edits go
' through cell validation, then calcular_impuesto_local, which runs CalculoLinea on every product
' row before calling CalculoTotales. A change to txtSubtotalNeto repeats that for every row that
' has a rate. For the folio bar, actualizar_folios_paralelo either shows license validity in days
' or starts backgroundWorker1. RunWorkerCompleted then colors the bar from _intContratados and
' _intEmitidos, which actualizar_folios fills. Tips, donee key, complements and addenda are kept
' in shared fields (_incluyePropina, complemento_OF_FOLIO, _Complementos, _strAddendas) for the
' rest of the class to read.
Imports System.Linq
Imports System.Web.Mail
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports MySql.Data.MySqlClient
Imports RVF.Catalogs
Imports System.Runtime.InteropServices
Imports Ticket_Termico1.Ticket
Imports System.Security.Cryptography
Imports System.Threading
Imports DevComponents.DotNetBar
Namespace MetroBill
Partial Public Class FacturaControl
    Inherits UserControl

    ' Eventos
    Private Sub cbxImpresora_MouseHover(sender As Object, e As System.EventArgs) Handles cbxImpresora.MouseHover
        ' Registers the full combo text as the tooltip and shows it right away for three seconds,
        ' offset 5,20 pixels from the control's corner.
        ToolTip1.SetToolTip(cbxImpresora, cbxImpresora.Text)
        ToolTip1.ReshowDelay = 0
        ToolTip1.Show(cbxImpresora.Text, cbxImpresora, 5, 20, 3000)
    End Sub

    Private Sub txtCorreoCliente_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorreoCliente.MouseHover
        TooltipAutocompletar(txtCorreoCliente)
    End Sub

    ''' <summary>
    ''' Shared by hover handlers: shows the control's current text next to it for 3000 ms with no
    ''' reshow delay.
    ''' </summary>
    Private Sub TooltipAutocompletar(control As Control)
        ToolTip1.SetToolTip(control, control.Text)
        ToolTip1.ReshowDelay = 0
        ToolTip1.Show(control.Text, control, 5, 20, 3000)
    End Sub


    ''' <summary>
    ''' Acts as a toggle. When no tip is included it validates the amount and shows it; when one is
    ''' included it clears slot 1 of complemento_OF_FOLIO to "0" and hides the tip. Non-numeric
    ''' input only empties the box, even when the user meant to remove the tip.
    ''' </summary>
    Private Sub btnAgregarPropina_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregarPropina.Click
        If IsNumeric(txtPropina.Text) Then
            If Not _incluyePropina Then

                If txtPropina.Text IsNot Nothing And txtPropina.Text <> "" Then
                    Dim total As Double = 0.0
                    total = CDbl(txtPropina.Text)

                    ' The percentage must be strictly between 0 and 100: 15 passes, while 0 and
                    ' 100 are rejected.
                    If chbPropinasPorcentaje.Checked Then
                        If total < 100 And total > 0 Then
                            mostrarPropinas(True)
                            btnAgregarPropina.Text = "Quitar propina"
                        Else
                            MessageBoxes.Show("El porcentaje no es valido", "Advertecia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        ' A fixed tip must be positive and below the subtotal. With a subtotal of
                        ' 500, a tip of 499.99 passes and 500 is rejected.
                        If total < CDbl(txtSubtotal.Text) And total > 0 Then
                            mostrarPropinas(True)
                            btnAgregarPropina.Text = "Quitar propina"
                        Else
                            MessageBoxes.Show("La propina no puede ser mayor al total o igual a $0.00.", "Advertecia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            Else
                complemento_OF_FOLIO(1) = "0"
                btnAgregarPropina.Text = "Agregar propina"
                mostrarPropinas(False)
            End If
        Else
            txtPropina.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The ocultar flag both records whether a tip is included and sets the visibility of the tip
    ''' total, so True means shown. A percentage applies to txtTotal: a total of 1,160 at 10 gives
    ''' 116, formatted with NumDecimales decimals.
    ''' </summary>
    Private Sub mostrarPropinas(ocultar As Boolean)
        Dim r As Boolean = IsNumeric(txtPropina.Text)
        If r Then
            _incluyePropina = ocultar
            If chbPropinasPorcentaje.Checked Then
                txtPropinas.Text = FormatCurrency(CDbl(txtTotal.Text) * (CDbl(txtPropina.Text) / 100), My.Settings.NumDecimales)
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
    ''' Recalculates the displayed tip only while a tip is already included, so typing before
    ''' pressing the button shows nothing.
    ''' </summary>
    Private Sub dbiPropina_ValueChanged(sender As System.Object, e As System.EventArgs)
        If _incluyePropina Then mostrarPropinas(True)
    End Sub

    ''' <summary>
    ''' Switching modes reformats the entry: percentage mode gets a plain number and fixed mode gets
    ''' currency text. Anything CDbl cannot convert empties the box.
    ''' </summary>
    Private Sub chbPropinasPorcentaje_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbPropinasPorcentaje.CheckedChanged

        Try
            If chbPropinasPorcentaje.Checked Then
                txtPropina.Text = CDbl(txtPropina.Text).ToString
            Else
                txtPropina.Text = FormatCurrency(CDbl(txtPropina.Text), My.Settings.NumDecimales)
            End If
        Catch ex As Exception
            txtPropina.Text = ""
        End Try

    End Sub


    ''' <summary>
    ''' The donee form is created once and reused, so its field values carry over between openings.
    ''' Only an OK result stores its key in slot 0 of complemento_OF_FOLIO.
    ''' </summary>
    Private Sub btnDonatarias_Click(sender As System.Object, e As System.EventArgs)
        If _frmDonatarias Is Nothing Then _frmDonatarias = New frmCFDIDonatarias()

        _frmDonatarias.ShowDialog()
        If _frmDonatarias.DialogResult = System.Windows.Forms.DialogResult.OK Then
            complemento_OF_FOLIO(0) = _frmDonatarias.claveDonatarias
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation before removing the current row and never removes the grid's new-row
    ''' placeholder. Totals are recalculated even when nothing was removed.
    ''' </summary>
    Private Sub EliminarRenglonImpuestosLocales()
        Dim respuesta As Integer
        If Not dgvImpuestosLocales.RowCount < 1 Then
            If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
                respuesta = MessageBoxes.Show("¿Desea eliminar este impuesto local?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If respuesta = System.Windows.Forms.DialogResult.OK Then
                    dgvImpuestosLocales.Rows.RemoveAt(dgvImpuestosLocales.CurrentRow.Index)
                End If
            End If
        End If
        CalculoTotales()
    End Sub

    ''' <summary>
    ''' Hooked to txtSubtotalNeto.TextChanged, so every change of the net subtotal recomputes each
    ''' local tax whose rate cell is neither DBNull, Nothing nor empty.
    ''' </summary>
    Private Sub calcular_impuestos_locales() Handles txtSubtotalNeto.TextChanged
        Dim todo_bien As Boolean

        For Each row As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not row.IsNewRow Then
                todo_bien = Not IsDBNull(row.Cells("loc_tasa").Value) AndAlso Not IsNothing(row.Cells("loc_tasa").Value) AndAlso row.Cells("loc_tasa").Value.ToString <> ""
                If todo_bien Then
                    calcular_impuesto_local(row.Index)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The quitarImpLoc column works both ways: on the placeholder row it adds a tax from the
    ''' catalog, and on a real row it deletes it. Header clicks arrive with RowIndex -1 and are
    ''' ignored.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvImpuestosLocales.CellMouseClick
        If e.RowIndex < 0 Then Exit Sub
        With Me.dgvImpuestosLocales.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                Case .Cells("quitarImpLoc").ColumnIndex
                    If dgvImpuestosLocales.Rows(e.RowIndex).IsNewRow Then
                        AgregarImpuestosLocalesCatalogo()
                    Else
                        EliminarRenglonImpuestosLocales()
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' An ISH row's amount is the sum of every product's colImporteISH. Any other row's amount is
    ''' the net subtotal times the rate: 1,000 at 2 gives 20. Rows without a rate keep their amount,
    ''' but product lines and totals are still recalculated.
    ''' </summary>
    Private Sub calcular_impuesto_local(fila As Int32)
        If Not dgvImpuestosLocales.Rows(fila).IsNewRow Then
            If Not IsDBNull(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value) AndAlso Not IsNothing(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value) AndAlso dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").Value.ToString <> "" Then
                ' Only the exact displayed name "ISH" takes the per-product path; other spellings
                ' fall to the subtotal rate.
                If dgvImpuestosLocales.Rows(fila).Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                    ' retener impuesto(s) dentro de del subtotal, así no afecta los impuestos.
                    Dim ish_cobrado As Double = 0.0
                    ' ajuste de subtotales del producto/servicio
                    For Each row As DataGridViewRow In dgvProductos.Rows
                        If Not row.IsNewRow Then
                            ' First pass, so that every product's colImporteISH is current before
                            ' it is summed.
                            CalculoLinea(row.Index, False)
                        End If
                    Next row
                    For Each row As DataGridViewRow In dgvProductos.Rows
                        If Not row.IsNewRow Then
                            ' Reads the formatted text of each product's ISH cell and converts it
                            ' with CDbl.
                            ish_cobrado += CDbl(row.Cells("colImporteISH").FormattedValue.ToString)
                        End If
                    Next row
                    ' se cuenta el ish cobrado dentro del subtotal.
                    dgvImpuestosLocales.Rows(fila).Cells("ric_importe").Value = ish_cobrado

                Else
                    ' impuesto local calculado sobre subtotal neto
                    dgvImpuestosLocales.Rows(fila).Cells("ric_importe").Value = CDbl(txtSubtotalNeto.Text) * (CDbl(dgvImpuestosLocales.Rows(fila).Cells("loc_tasa").EditedFormattedValue) / 100)
                End If
            End If

            ' retener impuesto(s) dentro de del subtotal, así no afecta los impuestos.
            For Each row As DataGridViewRow In dgvProductos.Rows
                ' Second pass runs after this row's amount may have changed, so product lines
                ' reflect the new local tax before CalculoTotales.
                If Not row.IsNewRow Then
                    CalculoLinea(row.Index, False)
                End If
            Next row

            ' calcular el monto nuevo de los impuestos.
            CalculoTotales()
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the cell until the value passes. The name is required, the
    ''' rate is checked by valida_formato_numero with a limit argument of 100, and the amount is
    ''' checked with 0 as that argument.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvImpuestosLocales.CellValidating
        If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
            ' descripción del impuesto obligatorio
            With dgvImpuestosLocales
                Select Case e.ColumnIndex
                    Case .Columns("loc_nombre").Index
                        If dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString = "" Then
                            e.Cancel = True
                            ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La descripción del impuesto local es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                        End If
                    Case .Columns("loc_tasa").Index
                        If Not valida_formato_numero(dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, True, 100) Then
                            e.Cancel = True
                            ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La tasa introducida del impuesto local no es válida.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                        End If
                    Case .Columns("ric_importe").Index
                        If Not valida_formato_numero(dgvImpuestosLocales.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, False, 0) Then
                            e.Cancel = True
                            ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "El importe introducido del impuesto local no es válido.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                        End If
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs only after validation has accepted the value. For an ISH row the rate text is stored in
    ''' _tasaISH before calcular_impuesto_local, so anything reading it during that recalculation
    ''' sees the new rate. An edited amount only refreshes totals.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidated(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellValidated
        If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
            With dgvImpuestosLocales
                Select Case e.ColumnIndex
                    Case .Columns("loc_tasa").Index
                        If dgvImpuestosLocales.Rows(e.RowIndex).Cells("loc_nombre").FormattedValue.ToString = "ISH" Then
                            _tasaISH = dgvImpuestosLocales.Rows(e.RowIndex).Cells("loc_tasa").FormattedValue.ToString
                        End If
                        calcular_impuesto_local(e.RowIndex)
                    Case .Columns("ric_importe").Index
                        CalculoTotales()
                End Select
            End With
        End If
    End Sub


    ''' <summary>
    ''' Declared WithEvents so the RunWorkerCompleted handler below can attach through its Handles
    ''' clause.
    ''' </summary>
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker


    ''' <summary>
    ''' When TipoDesarrollo is below 4 the bar shows remaining license days instead of folios.
    ''' Otherwise the worker is started only when idle, since RunWorkerAsync on a busy
    ''' BackgroundWorker throws.
    ''' </summary>
    Private Sub actualizar_folios_paralelo()
        lblFolios1.Visible = True
        lblFoliosResumen1.Visible = True
        pgbFolios.Visible = True
        ArreglarColoresControles()
        If My.Settings.TipoDesarrollo < 4 Then
            lblFolios1.Text = "Vigencia:"
            ' TimeSpan.Days truncates, so 10.9 days left shows 10, and an expiry date in the past
            ' gives a negative count.
            Dim vigencia As Integer = (CDate(My.Settings.FechaVencimiento) - Date.Now).Days
            lblFoliosResumen1.Text = vigencia.ToString + " días"
            CargaBarraVigencia(vigencia)
            pgbFolios.Visible = True
            lblFolios1.Visible = True
            lblFoliosResumen1.Visible = True
            Me.Refresh()
        Else
            If Not backgroundWorker1.IsBusy Then backgroundWorker1.RunWorkerAsync()
        End If

    End Sub
    ''' <summary>
    ''' Queries the folio service and stores contracted, issued and cancelled counts. Only for the
    ''' two listed RFC values is the call timed, with a warning when it takes over 7 seconds. The
    ''' label shows remaining over contracted: 500 contracted and 120 issued give "380/500".
    ''' </summary>
    Private Sub actualizar_folios()
        Dim conexion_web As New clsConsultasWeb()
        If My.Settings.RFCEmisor = "AAD990814BP7" Or My.Settings.RFCEmisor = "AAA010101AAA" Then
            Dim crono As Stopwatch = New Stopwatch
            crono.Start()
            conexion_web.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosFolios)
            crono.Stop()
            If crono.ElapsedMilliseconds > 7000 Then
                MessageBoxes.Show("Parece que no hay conexión a internet o ha tardado demasiado en esperar una respuesta." & vbCrLf & "Tiempo de espera del servicio web: " & CStr(crono.ElapsedMilliseconds / 1000) & " segundos.", "Consulta de folios indisponible", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            conexion_web.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosFolios)
        End If

        _intContratados = CInt(conexion_web.FoliosContratados)
        _intEmitidos = CInt(conexion_web.FoliosEmitidos)
        _intCancelados = CInt(conexion_web.FoliosCancelados)

        ' Goes through cambiarTextoLblFoliosResumen so the label is updated on the UI thread when
        ' this runs from another thread.
        Me.cambiarTextoLblFoliosResumen((_intContratados - _intEmitidos).ToString + "/" + _intContratados.ToString)
        conexion_web.Dispose()
    End Sub

    ''' <summary>
    ''' When called off the UI thread, Invoke blocks until the same method re-runs on the control's
    ''' thread, where the Else branch sets the text.
    ''' </summary>
    Public Sub cambiarTextoLblFoliosResumen(texto As String)

        If Me.lblFoliosResumen1.InvokeRequired = True Then
            ' Llamamos al delegado e invocamos el método para el Thread creador (el Thread padre)
            Dim d As New DelLBLFoliosResumen(AddressOf cambiarTextoLblFoliosResumen)
            Me.Invoke(d, New Object() {texto})
        Else
            ' Este sector del código pertenece al Thread padre
            lblFoliosResumen1.Text = texto
        End If

    End Sub


    Private Sub refrescar_etiqueta()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Shows "Actualizando..." first, then refreshes through the same path used when a company is
    ''' selected.
    ''' </summary>
    Private Sub pgbFolios_Click(sender As System.Object, e As System.EventArgs) Handles pgbFolios.Click
        lblFoliosResumen1.Text = "Actualizando..."
        actualizar_folios_paralelo()

    End Sub

    ''' <summary>
    ''' Sends window message &amp;H410 to the progress bar's native handle, with the
    ''' ProgressBarColor value as wParam.
    ''' </summary>
    Private Sub ChangeProgBarColor(ByVal progressBar As ProgressBar, ByVal ProgressBar_Color As ProgressBarColor)
        SendMessage(progressBar.Handle, &H410, CInt(ProgressBar_Color), 0)
    End Sub

    ''' <summary>
    ''' Skips the bar update when cancellation was requested or the control is already disposed.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        If Not backgroundWorker1.CancellationPending And Me.IsDisposed = False Then
            CargaBarra(_intContratados - _intEmitidos, _intContratados)
        End If

    End Sub

    ''' <summary>
    ''' Cancellation is only requested; RunWorkerCompleted checks CancellationPending so a cancelled
    ''' run leaves the bar alone. An idle worker is neither cancelled nor disposed.
    ''' </summary>
    Public Sub backgroundWorker1_CANCEL()
        If backgroundWorker1.IsBusy Then
            backgroundWorker1.CancelAsync()
            backgroundWorker1.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Maximum is set before Value so the new value fits the new range. Green is at least half
    ''' left, yellow at least a quarter, red below that. With 400 contracted: 250 is green, 150
    ''' yellow, 50 red; with 0 contracted and 0 left it is green.
    ''' </summary>
    Private Sub CargaBarra(foliosDisponibles As Integer, totalFolios As Integer)
        pgbFolios.Maximum = totalFolios
        pgbFolios.Value = foliosDisponibles
        If foliosDisponibles >= (totalFolios / 2) Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)
        ElseIf foliosDisponibles >= (totalFolios / 4) And foliosDisponibles < (totalFolios / 2) Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)
        ElseIf foliosDisponibles < (totalFolios / 4) Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)
        End If
    End Sub
    ''' <summary>
    ''' The bar is a percentage of a year of 365 or 366 days, depending on the current year. Days
    ''' are clamped to 0 through that year length. Green is at least a third, yellow at least a
    ''' tenth, red below.
    ''' </summary>
    Private Sub CargaBarraVigencia(diasDisponibles As Integer)
        Dim diasPosibles As Integer = 365
        pgbFolios.Maximum = 100

        If DateTime.IsLeapYear(Now.Year) Then
            diasPosibles = 366
        End If
        If diasDisponibles > diasPosibles Then
            diasDisponibles = diasPosibles
        End If
        If diasDisponibles < 0 Then
            diasDisponibles = 0
        End If
        ' With 365 days, 200 left gives 54.79, which CInt rounds to 55 (green, since 200 ≥
        ' 121.67). 60 left is yellow, 20 is red.
        pgbFolios.Value = CInt(diasDisponibles / diasPosibles * 100)
        If diasDisponibles >= diasPosibles / 3 Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)
        ElseIf diasDisponibles >= diasPosibles / 10 And diasDisponibles < diasPosibles / 3 Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)
        ElseIf diasDisponibles < diasPosibles / 10 Then
            Me.ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)
        End If
        pgbFolios.Refresh()
    End Sub

    ''' <summary>
    ''' Ignored while _estaLlenando is set, so filling the combo does not trigger reloads. Series
    ''' are loaded for the company and the current voucher type, then the company itself. Saving is
    ''' disabled whenever mensajeDeError is not empty. Clients, branches and the folio bar follow.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then
            If cbxEmpresa.SelectedValue IsNot Nothing And cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then
                Using objEmpresas As New clsEmpresas
                    objEmpresas.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, CInt(cbxTipoDeComprobante.SelectedValue))
                    ' In this mode the company is reloaded only when ListaRFC exists and has rows;
                    ' otherwise saveButton keeps its previous state.
                    If My.Settings.TipoDesarrollo < 4 Then
                        If Not My.Settings.ListaRFC Is Nothing Then
                            If My.Settings.ListaRFC.Rows.Count > 0 Then
                                objEmpresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                                If objEmpresas.mensajeDeError <> "" Then
                                    saveButton.Enabled = False
                                Else
                                    saveButton.Enabled = True
                                End If

                                Me.ParentForm.Refresh()
                            End If
                        End If
                    Else
                        objEmpresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                        If objEmpresas.mensajeDeError <> "" Then
                            saveButton.Enabled = False
                        Else
                            saveButton.Enabled = True
                        End If

                        Me.ParentForm.Refresh()

                    End If
                End Using

                cargar_clientes()
            End If
            Using _objSucursales As New clsSucursales
                _objSucursales.colocar_sucursales(Me.cbxSucursales, CInt(cbxEmpresa.SelectedValue))
            End Using
            actualizar_folios_paralelo()

            GC.Collect()

        End If
    End Sub

    ''' <summary>
    ''' Having a handler stops DataGridView from showing its default error dialog; the body takes no
    ''' further action in either branch.
    ''' </summary>
    Private Sub dgvProductos_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvProductos.DataError

        If e.Exception.Message = "" Then Exit Sub

    End Sub

    ''' <summary>
    ''' In WinForms, Checked is True for the Indeterminate state too, so IVA stays visible there and
    ''' the exempt column is shown. Any other state hides that column and resets every product row
    ''' to not exempt, with editable IVA cells in black.
    ''' </summary>
    Private Sub chbIVA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbIVA.CheckedChanged
        VerIVA(chbIVA.Checked)
        txtIVA.Visible = chbIVA.Checked
        If chbIVA.CheckState = CheckState.Indeterminate Then
            chbIVA.Text = "IVA y exentos"
            ColIvaExento.Visible = True
        Else

            ColIvaExento.Visible = False
            For Each row As DataGridViewRow In Me.dgvProductos.Rows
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
    ''' forzar_iva_ret is set before VerIVAretenido runs, so that call and later calculations see
    ''' the forced retention flag.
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
    ''' Toggles the button's checked state by hand and shows the add column only while it is
    ''' checked.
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
    ''' The dialog receives the current collection and returns it on OK. With a Divisas complement,
    ''' a Compra operation sets the voucher type to egreso and a Venta operation to ingreso. Without
    ''' one, the type is taken again from the voucher combo.
    ''' </summary>
    Private Sub btnComplementos_Click(sender As System.Object, e As System.EventArgs) Handles btnComplementos.Click
        Dim form As New frmComplementos(_Complementos)

        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _Complementos = form._CollectionForm
            If _Complementos.ContainsKey("Divisas") Then
                Dim frm As frmdivisas = _Complementos("Divisas")
                If (frm.cbxTipoOperacion.Text = "Compra") Then
                    _STRTIPOCOMPROBANTE = "egreso"
                End If
                If (frm.cbxTipoOperacion.Text = "Venta") Then
                    _STRTIPOCOMPROBANTE = "ingreso"
                End If
            Else
                cambiar_tipo_comprobante(cbxTipoDeComprobante.Text)
            End If
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Sending email forces PDF generation on; unchecking email leaves the PDF option as it is.
    ''' </summary>
    Private Sub chbEnviarCorreo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbEnviarCorreo.CheckedChanged
        If chbEnviarCorreo.Checked Then
            chbGenerarPDF.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The addenda is kept as "addenda text|type" in _strAddendas and split back into the two
    ''' fields when reopening. Cancel clears _Addendas but keeps the stored text for the next
    ''' opening.
    ''' </summary>
    Private Sub btnADO_Click(sender As System.Object, e As System.EventArgs) Handles btnADO.Click
        Dim frmAddenda As New frmAddendaADO()
        If _strAddendas <> "" Then
            frmAddenda.txtTipoAddenda.Text = _strAddendas.Split("|"c)(1)
            frmAddenda.txtAddenda.Text = _strAddendas.Split("|"c)(0)
        End If

        If frmAddenda.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _strAddendas = frmAddenda.txtAddenda.Text + "|" + frmAddenda.txtTipoAddenda.Text
            _Addendas = True
        Else
            _Addendas = False
        End If
        frmAddenda.Dispose()
    End Sub


End Class
End Namespace
