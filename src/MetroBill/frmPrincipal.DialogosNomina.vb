' Drives the slide-in panels of the main form for payroll catalogs, employees, payroll generation,
' database and XML imports, users, permissions, scripts and login. Each New handler builds its
' control, hands it the shared _Commands object, records its field name in _controlActual, resizes
' it, slides it in from the left and calls CambioDeEstilo(False). Cancel handlers assert the panel
' exists and call the matching Close routine, and Save handlers close only when the control's save
' call returns True. Close routines undo New: restore style and the start control's slide-out
' button, re-enable the New command, slide the panel out, detach Commands, dispose and clear the
' field. A cleared field is the precondition every New asserts, so a panel must be closed before
' its New can run again.
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    ''' <summary>
    ''' Opens the units-of-measure panel. The field must be Nothing on entry; it is set back to
    ''' Nothing only by CloseUnidadesMedidaDialog.
    ''' </summary>
    Private Sub NewUnidadesMedidaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_UnidadesMedidaControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.UnidadesMedidaCommands.New.Enabled = False

        ' Commands is assigned right after construction, so the control holds the shared command
        ' set before it is ever shown.
        _UnidadesMedidaControl = New UnidadesMedidaControl
        _UnidadesMedidaControl.Commands = _Commands

        ' The field's name is stored as text and set before RedimensionarControlActual runs, so
        ' that call sees this panel as the current one.
        _controlActual = "_UnidadesMedidaControl"
        RedimensionarControlActual()

        ' Slides in from the left; the Close routine slides it out on the same side.
        ShowModalPanel(_UnidadesMedidaControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        ' The slide-out button is hidden only while the start control is hidden; the Close routine
        ' makes it visible again under the same test.
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        ' Style is switched after the panel is on screen; the Close routine switches it back as
        ' its first step.
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards the panel without saving; the assert documents that the panel must currently be
    ''' open.
    ''' </summary>
    Private Sub CancelUnidadesMedidaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_UnidadesMedidaControl IsNot Nothing)

        CloseUnidadesMedidaDialog()

    End Sub
    ''' <summary>
    ''' Tears down in reverse order of NewUnidadesMedidaExecuted and is shared by Cancel and by a
    ''' successful Save.
    ''' </summary>
    Private Sub CloseUnidadesMedidaDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.UnidadesMedidaCommands.New.Enabled = True

        ' Must run while the field still refers to the control, before it is disposed and cleared
        ' below.
        CloseModalPanel(_UnidadesMedidaControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        ' Commands is detached before Dispose so the disposed control keeps no link to the shared
        ' _Commands; clearing the field restores the precondition NewUnidadesMedidaExecuted
        ' asserts.
        _UnidadesMedidaControl.Commands = Nothing
        _UnidadesMedidaControl.Dispose()
        _UnidadesMedidaControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only when Guardar returns True; on False the panel stays open with its data and the
    ''' New command stays disabled.
    ''' </summary>
    Private Sub SaveUnidadesMedidaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _UnidadesMedidaControl.Guardar = True Then
            CloseUnidadesMedidaDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the payroll generation panel. Unlike the other panels it adjusts DPI scaling, sets the
    ''' shell's settings button and repaints, and it does not call CambioDeEstilo(False), although
    ''' CloseGenerarNomina calls CambioDeEstilo(True).
    ''' </summary>
    Private Sub NewGenerarNominaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim vMostrarConfiguracion As Boolean = False

        ' The field must be Nothing; CloseGenerarNomina clears it.
        Debug.Assert(_GeneraNomina Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.GenerarNominaCommands.New.Enabled = False

        _GeneraNomina = New NominaControl
        _GeneraNomina.Commands = _Commands

        ' Set before RedimensionarControlActual; the DPI settings below are applied only after
        ' that resize call.
        _controlActual = "_GeneraNomina"
        RedimensionarControlActual()

        ' The horizontal DPI is read through a temporary Graphics that Using disposes as soon as
        ' the value is taken.
        Dim vDpiX As Single
        Using vGraficos As System.Drawing.Graphics = Me.CreateGraphics
            vDpiX = vGraficos.DpiX
        End Using
        ' At exactly 96 DPI nothing changes. At 120 DPI, for example, the control declares 96 as
        ' its design base in Dpi mode, so WinForms scales it by 120/96 = 1.25, and GrowAndShrink
        ' lets its size follow the scaled content.
        If Not vDpiX = 96 Then
            _GeneraNomina.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            _GeneraNomina.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
            _GeneraNomina.AutoSize = True
            _GeneraNomina.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        End If

        ' Shown only after the scaling settings are in place, so the control appears at its scaled
        ' size.
        ShowModalPanel(_GeneraNomina, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        ' vMostrarConfiguracion is always False here, so SettingsButtonVisible always ends up False,
        ' whatever the shell's Tag holds. And does not short-circuit, so CBool still converts the Tag: Nothing
        ' converts to False, and a value that cannot convert to Boolean throws
        ' InvalidCastException before the property is set.
        Me.metroShell1.SettingsButtonVisible = vMostrarConfiguracion And CBool(CType(Me.metroShell1, Control).Tag)

        ' Forces an immediate repaint after the panel, shell button and start control changes.
        Refresh()

    End Sub


    ''' <summary>
    ''' Discards payroll generation; the panel must be open.
    ''' </summary>
    Private Sub CancelGenerarNominaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_GeneraNomina IsNot Nothing)

        CloseGenerarNomina()

    End Sub

    ''' <summary>
    ''' Besides the shared teardown, this re-enables bbFacturaNueva, forces a garbage collection and
    ''' reloads invoices. It runs after a cancel and after a successful generation alike.
    ''' </summary>
    Private Sub CloseGenerarNomina()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.GenerarNominaCommands.New.Enabled = True

        CloseModalPanel(_GeneraNomina, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _GeneraNomina.Commands = Nothing
        _GeneraNomina.Dispose()
        _GeneraNomina = Nothing
        ' Nothing in this file disables bbFacturaNueva; it is re-enabled whenever the payroll
        ' panel closes.
        Me.bbFacturaNueva.Enabled = True

        ' Runs after the control is disposed and its field cleared, so the released control holds
        ' no reference from this form when collection runs; the invoice search then reloads with
        ' True.
        GC.Collect()
        buscarFacturas(True)

    End Sub
    ''' <summary>
    ''' Uses Generar instead of Guardar. True closes the panel and reloads invoices; False leaves
    ''' the panel open.
    ''' </summary>
    Private Sub SaveGenerarNominaExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _GeneraNomina.Generar = True Then
            CloseGenerarNomina()
        End If

    End Sub

    ''' <summary>
    ''' Opens the employee panel, an EmpleadoNuevoControl, using the shared New sequence.
    ''' </summary>
    Private Sub NewEmpleadosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The field must be Nothing; CloseEmpleadosDialog clears it.
        Debug.Assert(_EmpleadosControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.EmpleadosCommands.New.Enabled = False

        _EmpleadosControl = New EmpleadoNuevoControl
        _EmpleadosControl.Commands = _Commands

        _controlActual = "_EmpleadosControl"
        RedimensionarControlActual()

        ShowModalPanel(_EmpleadosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards the employee entry; the panel must be open.
    ''' </summary>
    Private Sub CancelEmpleadosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_EmpleadosControl IsNot Nothing)

        CloseEmpleadosDialog()

    End Sub
    ''' <summary>
    ''' Besides the shared teardown, this re-enables the new-employee and edit-employee buttons and
    ''' reloads the employee list after the control is disposed. It runs on both cancel and save.
    ''' </summary>
    Private Sub CloseEmpleadosDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.EmpleadosCommands.New.Enabled = True

        CloseModalPanel(_EmpleadosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _EmpleadosControl.Commands = Nothing
        _EmpleadosControl.Dispose()
        _EmpleadosControl = Nothing

        bbEmpleadoNuevo.Enabled = True
        bbEmpleadoEditar.Enabled = True

        ' Runs last, once the panel is gone, so the list reflects any employee just saved.
        buscarEmpleados()

    End Sub
    Private Sub SaveEmpleadosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Guardar_Empleado is called with True; only a True result closes the panel and triggers
        ' the employee reload.
        If _EmpleadosControl.Guardar_Empleado(True) = True Then
            CloseEmpleadosDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the employee regime panel, a RegimenEmpleadosControl, with the shared New sequence.
    ''' </summary>
    Private Sub NewRegimenEmpleadoExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_RegimenEmpleadoControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.RegimenEmpleadoCommands.New.Enabled = False

        _RegimenEmpleadoControl = New RegimenEmpleadosControl
        _RegimenEmpleadoControl.Commands = _Commands

        _controlActual = "_RegimenEmpleadoControl"
        RedimensionarControlActual()

        ShowModalPanel(_RegimenEmpleadoControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards regime edits; the panel must be open.
    ''' </summary>
    Private Sub CancelRegimenEmpleadoExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_RegimenEmpleadoControl IsNot Nothing)

        CloseRegimenEmpleadoDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the regime panel, with no data refresh in the main form.
    ''' </summary>
    Private Sub CloseRegimenEmpleadoDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.RegimenEmpleadoCommands.New.Enabled = True

        CloseModalPanel(_RegimenEmpleadoControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _RegimenEmpleadoControl.Commands = Nothing
        _RegimenEmpleadoControl.Dispose()
        _RegimenEmpleadoControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only when Guardar returns True; otherwise the panel stays open.
    ''' </summary>
    Private Sub SaveRegimenEmpleadoExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _RegimenEmpleadoControl.Guardar = True Then
            CloseRegimenEmpleadoDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the bank catalog panel, a BancoControl, with the shared New sequence.
    ''' </summary>
    Private Sub NewBancosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_BancosControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.BancosCommands.New.Enabled = False

        _BancosControl = New BancoControl
        _BancosControl.Commands = _Commands

        _controlActual = "_BancosControl"
        RedimensionarControlActual()

        ShowModalPanel(_BancosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards bank edits; the panel must be open.
    ''' </summary>
    Private Sub CancelBancosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_BancosControl IsNot Nothing)

        CloseBancosDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the bank panel; clearing the field lets NewBancosExecuted run again.
    ''' </summary>
    Private Sub CloseBancosDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.BancosCommands.New.Enabled = True

        CloseModalPanel(_BancosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _BancosControl.Commands = Nothing
        _BancosControl.Dispose()
        _BancosControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveBancosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _BancosControl.Guardar = True Then
            CloseBancosDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the perceptions panel and, once it is shown, filters its data by the current company.
    ''' </summary>
    Private Sub NewPercepcionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PercepcionesControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.PercepcionesCommands.New.Enabled = False

        _PercepcionesControl = New PercepcionesControl
        _PercepcionesControl.Commands = _Commands

        _controlActual = "_PercepcionesControl"
        RedimensionarControlActual()

        ShowModalPanel(_PercepcionesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        ' Filtering runs after ShowModalPanel, against a control already on screen. The company id
        ' from My.Settings is passed as text.
        _PercepcionesControl.filtrarPercepcionesEmpresa(My.Settings.EmpresaID.ToString)

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards perception edits; the panel must be open.
    ''' </summary>
    Private Sub CancelPercepcionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PercepcionesControl IsNot Nothing)

        ClosePercepcionesDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the perceptions panel.
    ''' </summary>
    Private Sub ClosePercepcionesDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.PercepcionesCommands.New.Enabled = True

        CloseModalPanel(_PercepcionesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _PercepcionesControl.Commands = Nothing
        _PercepcionesControl.Dispose()
        _PercepcionesControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SavePercepcionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _PercepcionesControl.Guardar = True Then
            ClosePercepcionesDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the deductions panel and filters it by the current company after it is shown.
    ''' </summary>
    Private Sub NewDeduccionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_DeduccionesControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.DeduccionesCommands.New.Enabled = False

        _DeduccionesControl = New DeduccionesControl
        _DeduccionesControl.Commands = _Commands

        _controlActual = "_DeduccionesControl"
        RedimensionarControlActual()

        ShowModalPanel(_DeduccionesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        ' Same company filter as the perceptions panel, with the settings id converted to text and
        ' applied after the panel is displayed.
        _DeduccionesControl.filtrarDeduccionesEmpresa(My.Settings.EmpresaID.ToString)

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Discards deduction edits; the panel must be open.
    ''' </summary>
    Private Sub CancelDeduccionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_DeduccionesControl IsNot Nothing)

        CloseDeduccionesDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the deductions panel.
    ''' </summary>
    Private Sub CloseDeduccionesDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.DeduccionesCommands.New.Enabled = True

        CloseModalPanel(_DeduccionesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _DeduccionesControl.Commands = Nothing
        _DeduccionesControl.Dispose()
        _DeduccionesControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveDeduccionesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _DeduccionesControl.Guardar = True Then
            CloseDeduccionesDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the other-payments panel and filters it by the current company after it is shown.
    ''' </summary>
    Private Sub NewOtrospagosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_OtrospagosControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.OtrospagosCommands.New.Enabled = False

        _OtrospagosControl = New OtrospagosControl
        _OtrospagosControl.Commands = _Commands

        _controlActual = "_OtrospagosControl"
        RedimensionarControlActual()

        ShowModalPanel(_OtrospagosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        ' Applies the company filter, using the settings id as text, after the start control's
        ' button has been handled.
        _OtrospagosControl.filtrarOtrospagosEmpresa(My.Settings.EmpresaID.ToString)

        CambioDeEstilo(False)


    End Sub
    ''' <summary>
    ''' Discards other-payment edits; the panel must be open.
    ''' </summary>
    Private Sub CancelOtrospagosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_OtrospagosControl IsNot Nothing)

        CloseOtrospagosDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the other-payments panel.
    ''' </summary>
    Private Sub CloseOtrospagosDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.OtrospagosCommands.New.Enabled = True

        CloseModalPanel(_OtrospagosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _OtrospagosControl.Commands = Nothing
        _OtrospagosControl.Dispose()
        _OtrospagosControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveOtrospagosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _OtrospagosControl.Guardar = True Then
            CloseOtrospagosDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the disability panel with the shared New sequence; no company filter is applied here.
    ''' </summary>
    Private Sub NewIncapacidadesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_IncapacidadesControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.IncapacidadesCommands.New.Enabled = False

        _IncapacidadesControl = New IncapacidadesControl
        _IncapacidadesControl.Commands = _Commands

        _controlActual = "_IncapacidadesControl"
        RedimensionarControlActual()

        ShowModalPanel(_IncapacidadesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards disability edits; the panel must be open.
    ''' </summary>
    Private Sub CancelIncapacidadesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_IncapacidadesControl IsNot Nothing)

        CloseIncapacidadesDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the disability panel.
    ''' </summary>
    Private Sub CloseIncapacidadesDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.IncapacidadesCommands.New.Enabled = True

        CloseModalPanel(_IncapacidadesControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _IncapacidadesControl.Commands = Nothing
        _IncapacidadesControl.Dispose()
        _IncapacidadesControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveIncapacidadesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _IncapacidadesControl.Guardar = True Then
            CloseIncapacidadesDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the departments panel with the shared New sequence.
    ''' </summary>
    Private Sub NewDepartamentosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_DepartamentosControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.DepartamentosCommands.New.Enabled = False

        _DepartamentosControl = New DepartamentosControl
        _DepartamentosControl.Commands = _Commands

        _controlActual = "_DepartamentosControl"
        RedimensionarControlActual()

        ShowModalPanel(_DepartamentosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards department edits; the panel must be open.
    ''' </summary>
    Private Sub CancelDepartamentosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_DepartamentosControl IsNot Nothing)

        CloseDepartamentosDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the departments panel.
    ''' </summary>
    Private Sub CloseDepartamentosDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.DepartamentosCommands.New.Enabled = True

        CloseModalPanel(_DepartamentosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _DepartamentosControl.Commands = Nothing
        _DepartamentosControl.Dispose()
        _DepartamentosControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveDepartamentosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _DepartamentosControl.Guardar = True Then
            CloseDepartamentosDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens the positions panel with the shared New sequence.
    ''' </summary>
    Private Sub NewPuestosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PuestosControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.PuestosCommands.New.Enabled = False

        _PuestosControl = New PuestosControl
        _PuestosControl.Commands = _Commands

        _controlActual = "_PuestosControl"
        RedimensionarControlActual()

        ShowModalPanel(_PuestosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards position edits; the panel must be open.
    ''' </summary>
    Private Sub CancelPuestosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PuestosControl IsNot Nothing)

        ClosePuestosDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the positions panel.
    ''' </summary>
    Private Sub ClosePuestosDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.PuestosCommands.New.Enabled = True

        CloseModalPanel(_PuestosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _PuestosControl.Commands = Nothing
        _PuestosControl.Dispose()
        _PuestosControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SavePuestosExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _PuestosControl.Guardar = True Then
            ClosePuestosDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the work-shift panel with the shared New sequence.
    ''' </summary>
    Private Sub NewJornadasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_JornadasControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.JornadasCommands.New.Enabled = False

        _JornadasControl = New JornadasControl
        _JornadasControl.Commands = _Commands

        _controlActual = "_JornadasControl"
        RedimensionarControlActual()

        ShowModalPanel(_JornadasControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards shift edits; the panel must be open.
    ''' </summary>
    Private Sub CancelJornadasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_JornadasControl IsNot Nothing)

        CloseJornadasDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the shift panel.
    ''' </summary>
    Private Sub CloseJornadasDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.JornadasCommands.New.Enabled = True

        CloseModalPanel(_JornadasControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _JornadasControl.Commands = Nothing
        _JornadasControl.Dispose()
        _JornadasControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveJornadasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _JornadasControl.Guardar = True Then
            CloseJornadasDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the periodicity panel with the shared New sequence.
    ''' </summary>
    Private Sub NewPeriodicidadExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PeriodicidadControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.PeriodicidadCommands.New.Enabled = False

        _PeriodicidadControl = New PeriodicidadControl
        _PeriodicidadControl.Commands = _Commands

        _controlActual = "_PeriodicidadControl"
        RedimensionarControlActual()

        ShowModalPanel(_PeriodicidadControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards periodicity edits; the panel must be open.
    ''' </summary>
    Private Sub CancelPeriodicidadExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PeriodicidadControl IsNot Nothing)

        ClosePeriodicidadDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the periodicity panel.
    ''' </summary>
    Private Sub ClosePeriodicidadDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.PeriodicidadCommands.New.Enabled = True

        CloseModalPanel(_PeriodicidadControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _PeriodicidadControl.Commands = Nothing
        _PeriodicidadControl.Dispose()
        _PeriodicidadControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SavePeriodicidadExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _PeriodicidadControl.Guardar = True Then
            ClosePeriodicidadDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the users panel; the field _UsersControl holds a UsuariosControl.
    ''' </summary>
    Private Sub NewUsersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_UsersControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.UsersCommands.New.Enabled = False

        _UsersControl = New UsuariosControl
        _UsersControl.Commands = _Commands

        _controlActual = "_UsersControl"
        RedimensionarControlActual()

        ShowModalPanel(_UsersControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards user edits; the panel must be open.
    ''' </summary>
    Private Sub CancelUsersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_UsersControl IsNot Nothing)

        CloseUsersDialog()

    End Sub
    ''' <summary>
    ''' Shared teardown for the users panel.
    ''' </summary>
    Private Sub CloseUsersDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.UsersCommands.New.Enabled = True

        CloseModalPanel(_UsersControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _UsersControl.Commands = Nothing
        _UsersControl.Dispose()
        _UsersControl = Nothing

    End Sub
    ''' <summary>
    ''' Closes only on a True result from Guardar.
    ''' </summary>
    Private Sub SaveUsersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _UsersControl.Guardar = True Then
            CloseUsersDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the database import panel only when the freshly built control reports _exito as False.
    ''' </summary>
    Private Sub NewImportBDExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert(_ImportBDControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.ImportBDCommands.New.Enabled = False

        _ImportBDControl = New ImportacionBDControl
        _ImportBDControl.Commands = _Commands

        ' _exito is read right after construction, before the panel is ever shown; False takes the
        ' normal show path.
        If _ImportBDControl._exito = False Then
            _controlActual = "_ImportBDControl"
            RedimensionarControlActual()
            ShowModalPanel(_ImportBDControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
            If _StartControl.Visible = False Then
                _StartControl.SlideOutButtonVisible = False
            End If
            CambioDeEstilo(False)
        Else
            ' With _exito already True, the panel was never shown, so this branch skips
            ' CloseModalPanel and both style calls. It only re-enables New, detaches Commands and
            ' disposes, leaving the field Nothing for the next New.
            Debug.Assert(_ImportBDControl IsNot Nothing)

            ' Re enable new button
            _Commands.ImportBDCommands.New.Enabled = True

            _ImportBDControl.Commands = Nothing
            _ImportBDControl.Dispose()
            _ImportBDControl = Nothing

        End If

    End Sub
    ''' <summary>
    ''' Discards the import; the panel must be open.
    ''' </summary>
    Private Sub CancelImportBDExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_ImportBDControl IsNot Nothing)

        CloseImportBDDialog()

    End Sub
    ''' <summary>
    ''' Besides the shared teardown, this reloads both company combo boxes, because an import can
    ''' change the list of companies.
    ''' </summary>
    Private Sub CloseImportBDDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.ImportBDCommands.New.Enabled = True

        CloseModalPanel(_ImportBDControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        ' The combos are refilled after the panel slides out but before the control is disposed.
        ' Using disposes the clsEmpresas helper once both lists are filled.
        Using vEmpresas As New clsEmpresas
            vEmpresas.colocar_empresas(Me.cbxEmpresa)
            vEmpresas.colocar_empresas(Me.cbxEmpresaEnt)
        End Using
        _ImportBDControl.Commands = Nothing
        _ImportBDControl.Dispose()
        _ImportBDControl = Nothing

    End Sub
    ''' <summary>
    ''' When mainImportar returns True, the panel closes first, which refills the company lists, and
    ''' then invoices are reloaded with True. On False the panel stays open and nothing is
    ''' refreshed.
    ''' </summary>
    Private Sub SaveImportBDExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _ImportBDControl.mainImportar Then
            CloseImportBDDialog()
            buscarFacturas(True)
        End If

    End Sub


    ''' <summary>
    ''' Opens the XML import panel with the shared New sequence.
    ''' </summary>
    Private Sub NewImportacionXmlsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_ImportacionXmlsControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.ImportacionXmlsCommands.New.Enabled = False

        _ImportacionXmlsControl = New ImportacionXmlsControl
        _ImportacionXmlsControl.Commands = _Commands

        _controlActual = "_ImportacionXmlsControl"
        RedimensionarControlActual()

        ShowModalPanel(_ImportacionXmlsControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Closes the XML import panel; it must be open.
    ''' </summary>
    Private Sub CancelImportacionXmlsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_ImportacionXmlsControl IsNot Nothing)

        CloseImportacionXmlsDialog()

    End Sub
    ''' <summary>
    ''' Like the database import close, this refills both company combo boxes before disposing the
    ''' control.
    ''' </summary>
    Private Sub CloseImportacionXmlsDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.ImportacionXmlsCommands.New.Enabled = True

        CloseModalPanel(_ImportacionXmlsControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        ' Using disposes the clsEmpresas helper after it fills both combos.
        Using vEmpresas As New clsEmpresas
            vEmpresas.colocar_empresas(Me.cbxEmpresa)
            vEmpresas.colocar_empresas(Me.cbxEmpresaEnt)
        End Using
        _ImportacionXmlsControl.Commands = Nothing
        _ImportacionXmlsControl.Dispose()
        _ImportacionXmlsControl = Nothing

    End Sub

    ''' <summary>
    ''' Opens the permissions panel, a PermisosControl, with the shared New sequence.
    ''' </summary>
    Private Sub NewPermissionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PermissionsControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.PermissionsCommands.New.Enabled = False

        _PermissionsControl = New PermisosControl
        _PermissionsControl.Commands = _Commands

        _controlActual = "_PermissionsControl"
        RedimensionarControlActual()

        ShowModalPanel(_PermissionsControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Discards permission edits; the panel must be open.
    ''' </summary>
    Private Sub CancelPermissionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_PermissionsControl IsNot Nothing)

        ClosePermissionsDialog()

    End Sub
    ''' <summary>
    ''' Besides the shared teardown, this calls delimitaVersiones once the control is released, on
    ''' both cancel and save.
    ''' </summary>
    Private Sub ClosePermissionsDialog()

        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.PermissionsCommands.New.Enabled = True

        CloseModalPanel(_PermissionsControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _PermissionsControl.Commands = Nothing
        _PermissionsControl.Dispose()
        _PermissionsControl = Nothing
        ' Runs after the field is cleared, so it always follows the full teardown of the
        ' permissions panel.
        delimitaVersiones()

    End Sub
    ''' <summary>
    ''' Closes, and so triggers delimitaVersiones, only on a True result from Guardar.
    ''' </summary>
    Private Sub SavePermissionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _PermissionsControl.Guardar = True Then
            ClosePermissionsDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the script panel with the shared New sequence; this panel closes only through Cancel.
    ''' </summary>
    Private Sub NewScriptExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_ScriptControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.ScriptCommands.New.Enabled = False

        _ScriptControl = New ScriptControl
        _ScriptControl.Commands = _Commands

        _controlActual = "_ScriptControl"
        RedimensionarControlActual()

        ShowModalPanel(_ScriptControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Closes the script panel; it must be open.
    ''' </summary>
    Private Sub CancelScriptExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert(_ScriptControl IsNot Nothing)
        CloseScriptDialog()
    End Sub
    ''' <summary>
    ''' Shared teardown for the script panel.
    ''' </summary>
    Private Sub CloseScriptDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = True
        End If

        ' Re enable new button
        _Commands.ScriptCommands.New.Enabled = True

        CloseModalPanel(_ScriptControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

        _ScriptControl.Commands = Nothing
        _ScriptControl.Dispose()
        _ScriptControl = Nothing

    End Sub

    ''' <summary>
    ''' Opens the login panel with the shared New sequence.
    ''' </summary>
    Private Sub NewLoginExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The field must be Nothing before a new LoginControl is built.
        Debug.Assert(_LoginControl Is Nothing)

        ' Disable add button to prevent nested clicks
        _Commands.LoginCommands.New.Enabled = False

        _LoginControl = New LoginControl
        _LoginControl.Commands = _Commands

        _controlActual = "_LoginControl"
        RedimensionarControlActual()

        ShowModalPanel(_LoginControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
        If _StartControl.Visible = False Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Closes the login panel through CloseLoginDialog; the panel must be open.
    ''' </summary>
    Private Sub CancelLoginExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        Debug.Assert(_LoginControl IsNot Nothing)

        CloseLoginDialog()

    End Sub


End Class
End Namespace
