' Partial code of the main form that runs its search panels, employee maintenance and
' folio/license indicator. Filter text boxes drop quote and semicolon keys and tick their
' criterion checkbox. Each criterion change reruns the matching search, guarded by the shared
' _estaLlenando flag so change events raised during a search don't start another one. Employees
' are blocked, unblocked or copied to another company, the copy through direct queries on
' rel_cli_emp. The status bar either fetches folio counts on a background worker and colors
' pgbFolios by the share left, or, below TipoDesarrollo 4, shows license days left and may warn
' near expiry.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports TimbradoRV
Imports DevComponents.DotNetBar.Metro
Imports Gma.QrCodeNet.Encoding
Imports MetroBill.cls_Busquedas
Imports MetroBill.Ticket_Termico1

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits MetroAppForm


#Region "Funciones/Subs"


#Region "Empleados"
    ''' <summary>
    ''' Toggles the block state of the first selected employee. The ColBloqEmp cell of that row only
    ''' chooses the prompt wording; the same bloquear_empleado call is made either way.
    ''' </summary>
    Private Sub bloquearEmpleado() Handles bbEmpleadoBloquear.Click, bloquearEmpleadoButton.Click
        If dgvEmpleados.RowCount > 0 Then
            Dim fila As DataGridViewRow = dgvEmpleados.SelectedRows(0)
            Dim mensaje As String = ""
            ' The cell is read as a Boolean, so a blocked row (True) gets the unblock prompt.
            If Not fila.Cells("ColBloqEmp").Value Then
                mensaje = "¿Desea bloquear este empleado?"
            Else
                mensaje = "¿Desea desbloquear este empleado?"
            End If
            If MessageBoxes.Show(mensaje, "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Dim Empleado As New clsEmpleados
                ' The company id goes to the employee object only when the company filter checkbox
                ' is ticked.
                If chbEmpresaEmp.Checked Then
                    Empleado.EmpresaID = cbxEmpresaEmp.SelectedValue.ToString
                End If
                Empleado.bloquear_empleado(fila.Cells("CLIENTEID").Value.ToString)
                ' The outcome is read from mensajeDeError. Empty text shows the "blocked" toast,
                ' the exact text "Empleado desbloqueado" counts as a successful unblock, and any
                ' other text is shown as a warning.
                If Empleado.mensajeDeError = "" Then
                    ToastNotification.Show(Me, "Empleado bloqueado" & _
                                           vbCrLf & "Se ha bloqueado el empleado con éxito", My.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
                Else
                    If Empleado.mensajeDeError = "Empleado desbloqueado" Then
                        ToastNotification.Show(Me, "Empleado desbloqueado" & _
                                           vbCrLf & "Se ha desbloqueado el empleado con éxito", My.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
                    Else
                        MessageBoxes.Show(Empleado.mensajeDeError, "Error al bloquear/desbloquear el empleado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
                ' Dispose and reload run whatever the outcome, so the grid colors and ColBloqEmp
                ' values come from the stored state again.
                Empleado.Dispose()
                GC.Collect()
                buscarEmpleados()
            End If
            fila = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies each selected employee's company link to a company chosen in frmCopiarClientes, then
    ''' reports how many copies succeeded.
    ''' </summary>
    Private Sub bbEmpleadoCopiar_Click(sender As Object, e As ClickEventArgs) Handles bbEmpleadoCopiar.Click
        If dgvEmpleados.SelectedRows.Count > 0 Then
            Dim empresaDestinoID As String = ""
            Dim mensaje As String = "¿Desea copiar estos empleados a otra empresa?"
            ' With one selected row the prompt becomes singular, giving "¿Desea copiar este
            ' empleado a otra empresa?".
            If dgvEmpleados.SelectedRows.Count = 1 Then
                mensaje = mensaje.Replace("estos", "este").Replace("empleados", "empleado")
            End If
            If MessageBoxes.Show(mensaje, "Confirmar copiado de Empleado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Using frm As New frmCopiarClientes
                    frm.Text = "Copiar empleados a otra empresa"
                    ' empresaDestinoID stays empty if the user answers No or closes the dialog
                    ' without OK, and that skips the copy loop below.
                    If frm.ShowDialog() = DialogResult.OK Then
                        empresaDestinoID = frm.cbxEmpresa.SelectedValue.ToString
                    End If
                End Using
            End If
            If empresaDestinoID <> "" Then
                Dim conts As Integer = 0
                ' Each row is copied on its own. A duplicate or error for one employee shows its
                ' own message and doesn't stop the others, and only successes are counted. For
                ' example, 3 selected rows with 1 already linked to the destination report "2
                ' Empleado(s) copiado(s)".
                For Each R As DataGridViewRow In dgvEmpleados.SelectedRows
                    If copiarEmpleados(R.Cells("CLIENTEID").FormattedValue.ToString, empresaDestinoID) Then
                        conts += 1
                    End If
                Next
                ' The grid is reloaded only when at least one copy succeeded.
                If conts > 0 Then
                    ToastNotification.Show(Me, "Empleados copiados con éxito" & vbCrLf & conts.ToString & " Empleado(s) copiado(s) a la empresa seleccionada.", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
                    buscarEmpleados()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when, after the insert, the employee can be found linked to the
    ''' destination company. Empty, "0" or non-numeric ids return False before any query runs.
    ''' </summary>
    Private Function copiarEmpleados(ByVal EmpleadoID As String, ByVal empresaDestinoID As String) As Boolean
        If EmpleadoID <> "" And empresaDestinoID <> "" And EmpleadoID <> "0" And empresaDestinoID <> "0" Then
            Dim idEmpleado As Long
            Dim idEmpresaDestino As Long
            ' Parsing both ids to Long means only digits end up in the SQL text built below.
            If Not Long.TryParse(EmpleadoID, idEmpleado) Or Not Long.TryParse(empresaDestinoID, idEmpresaDestino) Then
                Return False
            End If
            Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Try
                    ' Qselect looks for the employee already linked to the destination company. It
                    ' is run again after the insert to confirm the copy.
                    Dim Qselect As String = "SELECT cli_razonsocial FROM rel_cli_emp, cat_clientes WHERE cli_ID = rce_clienteID AND rce_clienteID = " & idEmpleado.ToString & " AND rce_empresaID = " & idEmpresaDestino.ToString & ""
                    Dim EmpresaEncontrada As String = conector.ejecutar_escalar(Qselect)
                    ' A lookup error is only shown; execution goes on with whatever value
                    ' EmpresaEncontrada received.
                    If conector.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conector.mensaje_de_error, "Error en busqueda de datos del empleado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ' An empty result means no link exists yet, so the copy can't create a
                    ' duplicate.
                    If EmpresaEncontrada = "" Then
                        Dim idEmpresaOrigen As Long
                        ' The source company comes from cbxEmpresaEmp whether or not its filter
                        ' checkbox is ticked.
                        If Not Long.TryParse(cbxEmpresaEmp.SelectedValue.ToString, idEmpresaOrigen) Then
                            Return False
                        End If
                        ' The INSERT ... SELECT duplicates the employee's link rows of the source
                        ' company. Client type, description and blocked flag are kept; only the
                        ' company id is replaced by the destination.
                        Dim Query As String = "INSERT INTO rel_cli_emp SELECT " & idEmpresaDestino.ToString & " AS rce_empresaID, rce_clienteID, rce_tipoClienteID, rce_descripcion,rce_bloqueado FROM rel_cli_emp WHERE rce_clienteID = " & idEmpleado.ToString & " AND rce_empresaID = " & idEmpresaOrigen.ToString & ""
                        conector.ejecutar_escalar(Query)
                        If conector.mensaje_de_error <> "" Then
                            MessageBoxes.Show(conector.mensaje_de_error, "Error en la insercción de datos del Empleado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If
                        ' Copied only when the link now exists: the source company may hold none to copy.
                        Return conector.ejecutar_escalar(Qselect) <> ""
                    Else
                        ' An existing link is reported with the employee's razón social, and the
                        ' function falls through to return False.
                        MessageBoxes.Show("Ya existe el empleado: " & EmpresaEncontrada & " para la empresa seleccionada." & vbCrLf, "No se puede copiar este Empleado porque crearía duplicidad.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Catch ex As Exception
                    ' Any exception is shown and also ends in False.
                    MessageBoxes.Show(ex.Message, "Error al copiar Empleados a otra empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End If
        Return False
    End Function
    ''' <summary>
    ''' Paints a cell Bisque when its row's ColBloqEmp value is True, so every cell of a blocked
    ''' employee row is highlighted. Empty grids and grids without that column are skipped.
    ''' </summary>
    Private Sub dgvEmpleados_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvEmpleados.CellFormatting
        If dgvEmpleados.RowCount > 0 Then
            If dgvEmpleados.Columns.Contains("ColBloqEmp") Then
                If dgvEmpleados.Rows(e.RowIndex).Cells("ColBloqEmp").Value Then
                    e.CellStyle.BackColor = Color.Bisque
                End If
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Sesion"

    ''' <summary>
    ''' Refreshes the folio/license indicator. With TipoDesarrollo 4 or more, backgroundWorker1
    ''' fetches the folio counts while "Actualizando..." is shown. Otherwise the bar shows the days
    ''' left until FechaVencimiento.
    ''' </summary>
    Private Sub actualizar_folios_paralelo()

        If Not My.Settings.TipoDesarrollo < 4 Then

            ' A worker that is still busy isn't restarted, so clicking pgbFolios during a fetch
            ' changes nothing.
            If Not backgroundWorker1.IsBusy Then
                lblFolios1.Text = "Folios:"
                lblFoliosResumen1.Text = "Actualizando..."
                backgroundWorker1.RunWorkerAsync()
            End If
        Else
            lblFolios1.Text = "Vigencia:"
            ' Equal start and end dates skip the countdown, leaving only the "Vigencia:" caption.
            If My.Settings.FechaInicio <> My.Settings.FechaVencimiento Then
                ' TimeSpan.Days truncates toward zero. For example, 10.8 days left gives 10, and
                ' half a day past the deadline gives 0.
                Dim DiasRestantes As Integer = CType((CDate(My.Settings.FechaVencimiento) - Date.Now), TimeSpan).Days
                lblFoliosResumen1.Text = DiasRestantes.ToString & " días"
                lblFolios1.Refresh()
                Me.Refresh()

                CargaBarraVigencia(DiasRestantes)
                pgbFolios.Visible = True
                lblFolios1.Visible = True
                lblFoliosResumen1.Visible = True

                ' The dialog appears only at 10 days or fewer, and only while
                ' _MostrarAdvertenciaVigencia is still True.
                If _MostrarAdvertenciaVigencia = True And DiasRestantes <= 10 Then
                    Dim config As New TaskDialogInfo
                    config.TopMost = True
                    config.TaskDialogIcon = eTaskDialogIcon.Exclamation
                    config.DialogButtons = eTaskDialogButton.Ok

                    config.CheckBoxCommand = New Command
                    config.CheckBoxCommand.Checked = False
                    config.CheckBoxCommand.Text = "Dejar de mostrar esta notificación."
                    config.CheckBoxCommand.Visible = True

                    config.Title = "Notificación del sistema"

                    ' Zero or negative days pick the expired wording, so a last partial day, which
                    ' truncates to 0, is already reported as expired.
                    If DiasRestantes > 0 Then
                        config.Text = "<font size=""+2"">Su licencia está próxima a vencer, le recomendamos realizar los trámites de renovación de su licencia con anticipación con su proveedor correspondiente.</font>" & vbCrLf & " "
                        config.Header = "Le quedan " & DiasRestantes.ToString & " días de facturación."
                    Else
                        config.Text = "<font size=""+2"">Su licencia ha caducado desde el día " & CType(My.Settings.FechaVencimiento, Date).ToString("dd 'de' MMMM") & ".<br/>Contacte a su proveedor del sistema para renovar su licencia y continuar facturando.</font>" & vbCrLf & " "
                        config.Header = "Licencia caducada."
                    End If

                    Dim result As eTaskDialogResult = TaskDialog.Show(config)

                    ' Ticking the checkbox clears _MostrarAdvertenciaVigencia, so later calls skip
                    ' the dialog. The button result isn't used.
                    If config.CheckBoxCommand.Checked Then
                        _MostrarAdvertenciaVigencia = False
                    End If
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Queries contracted, emitted and cancelled folio counts for the configured RFC. It stores
    ''' them in the _int fields that the RunWorkerCompleted handler reads, then shows available over
    ''' contracted.
    ''' </summary>
    Private Sub actualizar_folios()
        Dim consultar_folios As New clsConsultasWeb

        ' For two specific RFC values the call is timed, and a reply slower than 7 seconds
        ' produces a warning with the elapsed seconds. Other RFCs call the same service without
        ' timing.
        If My.Settings.RFCEmisor = "AAD990814BP7" Or My.Settings.RFCEmisor = "AAA010101AAA" Then
            Dim crono As New Stopwatch
            crono.Start()
            consultar_folios.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosConsulta)
            crono.Stop()

            If crono.ElapsedMilliseconds > 7000 Then
                MessageBoxes.Show("Parece que no hay conexión a internet o ha tardado demasiado en esperar una respuesta." & vbCrLf & "Tiempo de espera del servicio web: " & crono.ElapsedMilliseconds / 1000 & " segundos.", "Consulta de folios indisponible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            consultar_folios.consultar_folios_DORRILIA(My.Settings.RFCEmisor, My.Settings.URLFoliosConsulta)
        End If

        _intContratados = CInt(consultar_folios.FoliosContratados)
        _intEmitidos = CInt(consultar_folios.FoliosEmitidos)
        _intCancelados = CInt(consultar_folios.FoliosCancelados)

        ' For example, 500 contracted and 120 emitted display "380/500"; cancelled folios are
        ' stored but not subtracted here.
        Me.cambiarTextoLblFoliosResumen((_intContratados - _intEmitidos).ToString & "/" & _intContratados.ToString)
        consultar_folios.Dispose()
    End Sub

    ''' <summary>
    ''' Updates lblFoliosResumen1 from any thread. Off the UI thread it calls itself again through a
    ''' DelLBLFoliosResumen delegate with Me.Invoke, which waits until the UI thread has set the
    ''' text.
    ''' </summary>
    Public Sub cambiarTextoLblFoliosResumen(ByVal texto As String)
        If lblFoliosResumen1.InvokeRequired Then
            Dim d As New DelLBLFoliosResumen(AddressOf cambiarTextoLblFoliosResumen)
            Me.Invoke(d, New Object() {texto})
        Else
            lblFoliosResumen1.Text = texto
        End If

    End Sub

    Private Sub refrescar_etiqueta()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clicking the bar starts a new refresh of folios or license days.
    ''' </summary>
    Private Sub pgbFolios_Click(sender As Object, e As EventArgs) Handles pgbFolios.Click
        actualizar_folios_paralelo()
        Me.Refresh()
    End Sub

#Region "ProgressBar"

    ' Sets the Color of the ProgressBar to given Value
    Private Sub ChangeProgBarColor( _
     ByVal progressBar As System.Windows.Forms.ProgressBar, _
     ByVal ProgressBar_Color As ProgressBarColor)
        ' Sends the message to the bar's native window, passing the ProgressBarColor value as
        ' wParam and 0 as lParam. Reading Handle creates the native handle if the control has none
        ' yet.
        SendMessage(progressBar.Handle, &H410, ProgressBar_Color, 0)
    End Sub


    ''' <summary>
    ''' Draws the bar from the counts stored by actualizar_folios. BackgroundWorker raises this
    ''' event on the starting thread's synchronization context, so the controls are set directly.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted( _
            ByVal sender As Object, _
            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
            Handles backgroundWorker1.RunWorkerCompleted

        CargaBarra(_intContratados - _intEmitidos, _intContratados)
    End Sub

    ''' <summary>
    ''' Colors the bar by share left: half or more is green, a quarter up to half is yellow, below a
    ''' quarter is red. With 200 total, 120 left is green, 60 is yellow (50 ≤ 60 &lt; 100) and 30 is
    ''' red. Value must stay within 0..Maximum, so available folios must lie between 0 and the
    ''' total.
    ''' </summary>
    Private Sub CargaBarra(foliosDisponibles As Integer, totalFolios As Integer)
        pgbFolios.Maximum = totalFolios
        pgbFolios.Value = foliosDisponibles

        ' The divisions are floating point, so with 7 total, 4 left is green because 4 ≥ 3.5.
        If foliosDisponibles >= totalFolios / 2 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)
        ElseIf foliosDisponibles >= totalFolios / 4 And foliosDisponibles < totalFolios / 2 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)
        ElseIf foliosDisponibles < totalFolios / 4 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)
        End If
    End Sub

    ''' <summary>
    ''' Maps days left onto a 0–100 bar measured against one year, which is 366 days in a leap year.
    ''' Days are first clamped to 0..year length so Value stays in range.
    ''' </summary>
    Private Sub CargaBarraVigencia(diasDisponibles As Integer)
        Dim diasDeAño As Integer = 365
        pgbFolios.Maximum = 100
        Dim d As DateTime = Now
        If Date.IsLeapYear(d.Year) Then
            diasDeAño = 366
        End If
        If diasDisponibles > diasDeAño Then diasDisponibles = diasDeAño
        If diasDisponibles < 0 Then diasDisponibles = 0

        ' In a 365-day year, 73 days gives 73/365*100 = 20. CType rounds the Double to the nearest
        ' integer, with ties going to even.
        pgbFolios.Value = CType(diasDisponibles / diasDeAño * 100, Integer)


        ' The thresholds are a third and a tenth of the year. With 365 days, 122 or more is green,
        ' 37 to 121 is yellow and 36 or fewer is red, so the 73-day example is yellow.
        If diasDisponibles >= diasDeAño / 3 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Green)
        ElseIf diasDisponibles >= diasDeAño / 10 And diasDisponibles < diasDeAño / 3 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Yellow)
        ElseIf diasDisponibles < diasDeAño / 10 Then
            ChangeProgBarColor(pgbFolios, ProgressBarColor.Red)
        End If
        pgbFolios.Refresh()
    End Sub

#End Region

#End Region

#Region "BubbleBarTabs"

    ''' <summary>
    ''' The button is disabled before the command runs, so further clicks are ignored while it stays
    ''' disabled. TipoVersion 1 or more runs InvoiceCommands.New; lower values run
    ''' GenerarNominaCommands.New.
    ''' </summary>
    Private Sub bbFacturaNueva_Click(sender As Object, e As ClickEventArgs) Handles bbFacturaNueva.Click
        If bbFacturaNueva.Enabled Then
            bbFacturaNueva.Enabled = False
            If My.Settings.TipoVersion >= 1 Then
                _Commands.InvoiceCommands.[New].Execute()
            Else
                _Commands.GenerarNominaCommands.[New].Execute()
            End If
        End If
    End Sub

#End Region

#Region "Facturas"

    ''' <summary>
    ''' Hovering shows the caption in #1F49EE, and MouseLeave and Click restore #1F497D. The word
    ''' depends on which bubble tab is selected.
    ''' </summary>
    Private Sub lblAvanzadas_MouseHover(sender As Object, e As EventArgs) Handles lblAvanzadas.MouseHover
        If BubbleBarTab1.IsSelected Then
            lblAvanzadas.Text = "<b><font color=""#1F49EE"">MÁS</font></b>"
        Else
            lblAvanzadas.Text = "<b><font color=""#1F49EE"">ANTERIORES</font></b>"
        End If
    End Sub

    ''' <summary>
    ''' Switches BubbleBarFacturas between its two tabs.
    ''' </summary>
    Private Sub lblAvanzadas_Click(sender As Object, e As EventArgs) Handles lblAvanzadas.Click
        If BubbleBarTab1.IsSelected Then
            BubbleBarFacturas.SelectedTab = BubbleBarTab2
            lblAvanzadas.Text = "<b><font color=""#1F497D"">MÁS</font></b>"
        Else
            BubbleBarFacturas.SelectedTab = BubbleBarTab1
            lblAvanzadas.Text = "<b><font color=""#1F497D"">ANTERIORES</font></b>"
        End If
    End Sub

    Private Sub lblAvanzadas_MouseLeave(sender As Object, e As EventArgs) Handles lblAvanzadas.MouseLeave
        If BubbleBarTab1.IsSelected Then
            lblAvanzadas.Text = "<b><font color=""#1F497D"">MÁS</font></b>"

        Else
            lblAvanzadas.Text = "<b><font color=""#1F497D"">ANTERIORES</font></b>"

        End If
    End Sub

    ''' <summary>
    ''' Widens the tab from 25 to 45 pixels while keeping its right edge on the form's edge. X is
    ''' computed while the 25-pixel width is still set, so on an 800-wide form it moves to 755 and
    ''' reaches 800. The 102-pixel height stays centered vertically.
    ''' </summary>
    Private Sub lblRegresar_MouseHover(sender As Object, e As EventArgs) Handles lblRegresar.MouseHover
        lblRegresar.Location = New Point(Me.Width - lblRegresar.Width - 20, CInt((Me.Height / 2) - (lblRegresar.Height / 2)))
        lblRegresar.Size = New Size(45, 102)
    End Sub

    ''' <summary>
    ''' Reverses the hover by restoring the 25-pixel width before computing X, e.g. 775 on an
    ''' 800-wide form.
    ''' </summary>
    Private Sub lblRegresar_MouseLeave(sender As Object, e As EventArgs) Handles lblRegresar.MouseLeave
        lblRegresar.Size = New Size(25, 102)
        lblRegresar.Location = New Point(Me.Width - lblRegresar.Width, CInt((Me.Height / 2) - (lblRegresar.Height / 2)))
    End Sub

    ''' <summary>
    ''' Toggles _StartControl open or closed.
    ''' </summary>
    Private Sub lblRegresar_Click(sender As Object, e As EventArgs) Handles lblRegresar.Click
        _StartControl.IsOpen = Not _StartControl.IsOpen
        If _StartControl.IsOpen Then
            lblRegresar.Visible = False
            lblRegresar.Hide()
        Else
            lblRegresar.Visible = False
            lblRegresar.Show()
        End If
    End Sub
#End Region

#Region "Clientes"

    ''' <summary>
    ''' Quote, double-quote and semicolon keys are discarded. Any other key, including Backspace,
    ''' ticks chbNombre, so typing switches that criterion on.
    ''' </summary>
    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbNombre.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter; typing ticks chbCodigoCliente, whose change reruns the client search.
    ''' </summary>
    Private Sub txtCodigoCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoCliente.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCodigoCliente.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' Same key filter, ticking chbRFCCliente.
    ''' </summary>
    Private Sub txtRFCCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRFCCliente.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbRFCCliente.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbNombreCliente.
    ''' </summary>
    Private Sub txtNombreCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreCliente.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbNombreCliente.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbCorreoCliente.
    ''' </summary>
    Private Sub txtCorreoCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCorreoCliente.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCorreoCliente.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Reruns buscarClientes when any client criterion or company filter changes. _estaLlenando
    ''' stays set while the search runs, so change events raised meanwhile return at once. The flag
    ''' is shared with the product and employee searches.
    ''' </summary>
    Private Sub criterios_busqueda_cliente(sender As Object, e As EventArgs) Handles txtNombreCliente.TextChanged, chbNombreCliente.CheckedChanged, txtRFCCliente.TextChanged, chbRFCCliente.CheckedChanged, txtCorreoCliente.TextChanged, chbCorreoCliente.CheckedChanged, txtCodigoCliente.TextChanged, chbCodigoCliente.CheckedChanged, cbxEmpresaCli.SelectedIndexChanged, chbEmpresaCli.CheckedChanged
        If Not _estaLlenando Then
            _estaLlenando = True
            buscarClientes()
            _estaLlenando = False
        End If
    End Sub

#End Region

#Region "Productos"

    ''' <summary>
    ''' Same guarded rerun for buscarProductos, also triggered by the price inputs' ValueChanged and
    ''' their checkboxes.
    ''' </summary>
    Private Sub criterios_busqueda_productos(sender As Object, e As EventArgs) Handles txtCodigoProducto.TextChanged, chbCodigoProducto.CheckedChanged, txtDescripcionProducto.TextChanged, chbDescripcionProducto.CheckedChanged, txtPrecioMinimo.ValueChanged, chbMinimo.CheckedChanged, txtPrecioMaximo.ValueChanged, chbMaximo.CheckedChanged
        If Not _estaLlenando Then
            _estaLlenando = True
            buscarProductos()
            _estaLlenando = False
        End If
    End Sub

#End Region

#Region "Proveedores"

    ''' <summary>
    ''' Same key filter, ticking chbCodigoProveedor.
    ''' </summary>
    Private Sub txtCodigoproveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoProveedor.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCodigoProveedor.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbRFCProveedor.
    ''' </summary>
    Private Sub txtRFCproveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRFCProveedor.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbRFCProveedor.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbNombreProveedor.
    ''' </summary>
    Private Sub txtNombreproveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreProveedor.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbNombreProveedor.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbCorreoProveedor.
    ''' </summary>
    Private Sub txtCorreoProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCorreoProveedor.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCorreoProveedor.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Reads _estaLlenando without setting it. It skips while another panel's search runs, but
    ''' change events raised during buscarProveedores itself aren't held back.
    ''' </summary>
    Private Sub criterios_busqueda_Proveedor(sender As Object, e As EventArgs) Handles txtNombreProveedor.TextChanged, chbNombreProveedor.CheckedChanged, txtCodigoProveedor.TextChanged, chbCodigoProveedor.CheckedChanged, txtRFCProveedor.TextChanged, chbRFCProveedor.CheckedChanged, txtCorreoProveedor.TextChanged, chbCorreoProveedor.CheckedChanged
        If Not _estaLlenando Then
            buscarProveedores()
        End If
    End Sub

#End Region

#Region "Productos2"

    ''' <summary>
    ''' Same key filter, ticking chbCodigoProducto.
    ''' </summary>
    Private Sub txtCodigoProducto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoProducto.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCodigoProducto.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbDescripcionProducto.
    ''' </summary>
    Private Sub txtDescripcionProducto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcionProducto.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbDescripcionProducto.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter on the minimum price input, ticking chbMinimo.
    ''' </summary>
    Private Sub txtPrecioMinimo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioMinimo.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbMinimo.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter on the maximum price input, ticking chbMaximo.
    ''' </summary>
    Private Sub txtPrecioMaximo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioMaximo.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbMaximo.Checked = True
        End If
    End Sub

#End Region

#Region "EMPLEADO"

    ''' <summary>
    ''' Same guarded rerun for buscarEmpleados. It also reacts to cbxEmpresaEmp and chbEmpresaEmp,
    ''' which bloquearEmpleado and copiarEmpleados read too.
    ''' </summary>
    Private Sub criterios_busqueda_empleado(sender As Object, e As EventArgs) Handles txtNumeroEmpleado.TextChanged, chbNumeroEmpleado.CheckedChanged, txtRFCEmpleado.TextChanged, chbRFCEmpleado.CheckedChanged, txtNombreEmpleado.TextChanged, chbNombreEmpleado.CheckedChanged, txtCURPEmpleado.TextChanged, chbCURP.CheckedChanged, cbxEmpresaEmp.SelectedIndexChanged, chbEmpresaEmp.CheckedChanged
        If Not _estaLlenando Then
            _estaLlenando = True
            buscarEmpleados()
            _estaLlenando = False
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbNumeroEmpleado.
    ''' </summary>
    Private Sub txtNumeroEmpleado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumeroEmpleado.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbNumeroEmpleado.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbRFCEmpleado.
    ''' </summary>
    Private Sub txtRFCEmpleado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRFCEmpleado.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbRFCEmpleado.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbNombreEmpleado.
    ''' </summary>
    Private Sub txtNombreEmpleado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreEmpleado.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbNombreEmpleado.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter, ticking chbCURP.
    ''' </summary>
    Private Sub txtCURPEmpleado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCURPEmpleado.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        Else
            chbCURP.Checked = True
        End If
    End Sub

#End Region

#Region "Cliente"

    ''' <summary>
    ''' Same disable-then-execute pattern, running ClientCommands.New.
    ''' </summary>
    Private Sub bbClienteNuevo_Click(sender As Object, e As ClickEventArgs) Handles bbClienteNuevo.Click
        If bbClienteNuevo.Enabled Then
            bbClienteNuevo.Enabled = False
            _Commands.ClientCommands.[New].Execute()
        End If
    End Sub

    ''' <summary>
    ''' Declared without a Handles clause. It checks and disables bbEmpresaEditar, then runs
    ''' EnterpriseCommands.New.
    ''' </summary>
    Private Sub bbEmpresaNueva_Click(sender As Object, e As ClickEventArgs)
        If bbEmpresaEditar.Enabled Then
            bbEmpresaEditar.Enabled = False
            _Commands.EnterpriseCommands.[New].Execute()
        End If
    End Sub

    ''' <summary>
    ''' Same disable-then-execute pattern, running ProveedoresCommands.New.
    ''' </summary>
    Private Sub bbProveedorNuevo_Click(sender As Object, e As ClickEventArgs) Handles bbProveedorNuevo.Click
        If bbProveedorNuevo.Enabled Then
            bbProveedorNuevo.Enabled = False
            _Commands.ProveedoresCommands.[New].Execute()
        End If
    End Sub

#End Region

#Region "Producto"

    ''' <summary>
    ''' Same disable-then-execute pattern, running ProductCommands.New.
    ''' </summary>
    Private Sub bbProductoNuevo_Click(sender As Object, e As ClickEventArgs) Handles bbProductoNuevo.Click
        If bbProductoNuevo.Enabled Then
            bbProductoNuevo.Enabled = False
            _Commands.ProductCommands.[New].Execute()
        End If
    End Sub

#End Region

#Region "EMPLEADO"

    ''' <summary>
    ''' Same disable-then-execute pattern, running EmpleadosCommands.New.
    ''' </summary>
    Private Sub bbEmpleadoNuevo_Click(sender As Object, e As ClickEventArgs) Handles bbEmpleadoNuevo.Click
        If bbEmpleadoNuevo.Enabled Then
            bbEmpleadoNuevo.Enabled = False
            _Commands.EmpleadosCommands.[New].Execute()
        End If
    End Sub

#End Region

#Region "SelectionChanged"
    ''' <summary>
    ''' Sets bbProductoBloquear to match the current row. A True BORRA value marks the product as
    ''' blocked, so the button shows the undo arrow and offers to unblock; otherwise the cross
    ''' offers to block. With no current row the button is left unchanged.
    ''' </summary>
    Private Sub dgvProductos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvProductos.SelectionChanged
        If dgvProductos.CurrentRow IsNot Nothing Then
            If Not dgvProductos.CurrentRow.Cells("BORRA").Value Then
                bbProductoBloquear.Image = My.Resources.cross
                bbProductoBloquear.ImageLarge = My.Resources.cross
                bbProductoBloquear.TooltipText = "Bloquear producto"
            Else
                bbProductoBloquear.Image = My.Resources.arrow_undo
                bbProductoBloquear.ImageLarge = My.Resources.arrow_undo
                bbProductoBloquear.TooltipText = "Desbloquear producto"
            End If
            Me.Refresh()
        End If
    End Sub
#End Region
End Class
End Namespace
