' Configures the main form at startup and runs the modal panels that open over it. Settings read
' through clsConfiguracion set the decimal count and the saved Metro theme.
' My.Settings.TipoVersion and TipoDesarrollo decide which tabs and folio indicators show, and
' establecerPermisos turns the current profile's permission string into Enabled and Tag values on
' tabs and buttons. metroShell1.Tag is read again on every style change to decide whether the
' settings button shows. Each New...Executed handler creates one control, stores it in its field,
' shows it with ShowModalPanel and switches the style; the matching Close... routine undoes those
' steps, disposes the control and sets the field back to Nothing so the handler's Debug.Assert
' holds on the next open.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Metro.ColorTables

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits MetroAppForm

    ''' <summary>
    ''' Reads DECIMALES_TOTAL into My.Settings.NumDecimales. If the read or the CInt conversion
    ''' fails, for example on a non-numeric value, the error is logged and the setting keeps its
    ''' previous value.
    ''' </summary>
    Private Sub cargarConfiguracion()
        Try
            My.Settings.NumDecimales = CInt(clsConfiguracion.LeerVariable("DECIMALES_TOTAL"))
        Catch ex As Exception
            MessageBoxes.Log("Error al cargar variables globales.", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts the form in three steps: by TipoVersion, then by TipoDesarrollo, then through
    ''' establecerPermisos, which runs last for every version. Version 1 limits the form to the
    ''' basic tabs, versions 2 and 3 apply permissions inside the Select, and any other value skips
    ''' the Select. For version 1, the tabs hidden by PestanasBasico stay invisible, but their
    ''' Enabled value is set again by the final establecerPermisos.
    ''' </summary>
    Private Sub delimitaVersiones()
        Dim todosPermisos As Boolean = False
        Select Case My.Settings.TipoVersion
            Case 1

                'INTEGRAL
                Me.PestanasBasico()
                Me.dgvComprobantes.MultiSelect = False
                metroShell1.SettingsButtonVisible = todosPermisos And CBool(Me.metroShell1.Tag) And CBool(Me.metroShell1.Tag)

                'SOLO LICENCIA
                Me.colorThemeButton.Visible = False

            Case 2

                'NOMINA
                establecerPermisos()
            Case 3
                establecerPermisos()
        End Select

        ' A TipoDesarrollo of 4 or more shows the folio progress bar and both folio labels. A
        ' value of 3 or less hides them.
        If My.Settings.TipoDesarrollo >= 4 Then
            Me.pgbFolios.Visible = True
            Me.lblFolios1.Visible = True
            Me.lblFoliosResumen1.Visible = True
        Else
            Me.pgbFolios.Visible = False
            Me.lblFolios1.Visible = False
            Me.lblFoliosResumen1.Visible = False
        End If

        establecerPermisos()
    End Sub

    ''' <summary>
    ''' Looks up the theme name saved under ESTILO among the predefined themes. Each theme name is
    ''' compared both with its spaces removed and as it stands, so a theme named "A B" matches a
    ''' saved "A B" or "AB".
    ''' </summary>
    Private Sub cargarTemaGuardado()

        Dim themeName As String = clsConfiguracion.LeerVariable("ESTILO")
        Dim selectedTheme As MetroColorGeneratorParameters = New Metro.ColorTables.MetroColorGeneratorParameters
        Dim themes As MetroColorGeneratorParameters() = MetroColorGeneratorParameters.GetAllPredefinedThemes

        For Each theme As MetroColorGeneratorParameters In themes
            If (theme.ThemeName.Replace(" ", "") = themeName OrElse theme.ThemeName = themeName) Then
                selectedTheme = theme
                Exit For
            End If
        Next


        ' If no predefined name matched, selectedTheme is still the newly constructed parameter
        ' object, and that object is applied.
        StyleManager.MetroColorGeneratorParameters = selectedTheme
    End Sub

    ''' <summary>
    ''' Creates a frmProgreso with the current theme's base color and the value 100, starts it with
    ''' Correr, and shows it without blocking the caller.
    ''' </summary>
    Private Sub hilo_progres()
        Dim progreso As New frmProgreso(StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
        progreso.Correr()
        progreso.Show()
    End Sub


#Region "ESTABLECER PERMISOS"
    ''' <summary>
    ''' Limits the form to its basic tabs. The three company selectors are disabled, and the
    ''' provider, employee and entries tabs are disabled and hidden. Tag is set to False on the
    ''' client and employee company combos as well as their Enabled value.
    ''' </summary>
    Private Sub PestanasBasico()
        Me.cbxEmpresa.Enabled = False
        Me.cbxEmpresaEnt.Enabled = False
        Me.cbxEmpresaCli.Enabled = False
        Me.cbxEmpresaCli.Tag = False
        Me.cbxEmpresaEmp.Enabled = False
        Me.cbxEmpresaEmp.Tag = False
        Me.tabProveedores.Enabled = False
        Me.tabProveedores.Visible = False
        Me.tabEmpleados.Enabled = False
        Me.tabEmpleados.Visible = False
        Me.tabEntradas.Enabled = False
        Me.tabEntradas.Visible = False
    End Sub
    ''' <summary>
    ''' Disables every item in metroShell1.Items. The loop variable is typed, so each item must be a
    ''' MetroTabItem.
    ''' </summary>
    Private Sub InhabilitaPestanas()

        For Each metroTabItem As MetroTabItem In metroShell1.Items
            metroTabItem.Enabled = False
        Next
    End Sub
    ''' <summary>
    ''' Searches only two levels deep: direct MetroTabPanel children of the shell, then their direct
    ''' MetroToolbar children. Each toolbar item is taken as a ButtonItem and disabled, and toolbars
    ''' nested deeper are not reached.
    ''' </summary>
    Private Sub InhabilitaBotones()
        Dim control As Control
        Dim toolBar As ButtonItem
        For Each control In metroShell1.Controls
            If TypeOf control Is MetroTabPanel Then
                For Each toolBarControl As Control In control.Controls
                    If TypeOf toolBarControl Is MetroToolbar Then
                        For Each toolBar In CType(toolBarControl, MetroToolbar).Items()
                            toolBar.Enabled = False
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub establecerPermisos()

        Dim todosPermisos As Boolean = True

        Dim tempPerfiles As New clsUsuario
        Dim permisos As String = tempPerfiles.obtener_permisos(My.Settings.UsuarioPerfilID)
        If permisos <> "TODOS" Then


            ' Each tab or button receives the same value in Tag as in Enabled. Tag keeps the
            ' granted state available to code that reads it after Enabled changes.
            If permisos.Contains("CFDIConsulta") Or permisos.Contains("CFDIs") Then
                Me.tabCFDI.Enabled = True
                Me.tabCFDI.Tag = True
            Else
                Me.tabCFDI.Enabled = False
                Me.tabCFDI.Tag = False
            End If
            If permisos.Contains("CFDICreacion") Or permisos.Contains("CFDIs") Then
                Me.bbFacturaNueva.Enabled = True
                Me.bbFacturaNueva.Tag = True
            Else
                Me.bbFacturaNueva.Enabled = False
                Me.bbFacturaNueva.Tag = False
            End If
            If permisos.Contains("CFDICancelacion") Or permisos.Contains("CFDIs") Then
                Me.bbFacturaCancelar.Enabled = True
                Me.bbFacturaCancelar.Tag = True
            Else
                Me.bbFacturaCancelar.Enabled = False
                Me.bbFacturaCancelar.Tag = False
            End If

            If permisos.Contains("CliConsulta") Or permisos.Contains("Clientes") Then
                Me.tabClientes.Enabled = True
                Me.tabClientes.Tag = True
            Else
                Me.tabClientes.Enabled = False
                Me.tabClientes.Tag = False
            End If
            If permisos.Contains("CliCreacion") Or permisos.Contains("Clientes") Then
                Me.bbClienteNuevo.Enabled = True
                Me.bbClienteNuevo.Tag = True
            Else
                Me.bbClienteNuevo.Enabled = False
                Me.bbClienteNuevo.Tag = False
            End If
            If permisos.Contains("CliModificacion") Or permisos.Contains("Clientes") Then
                Me.bbClienteEditar.Enabled = True
                Me.bbClienteEditar.Tag = True
            Else
                Me.bbClienteEditar.Enabled = False
                Me.bbClienteEditar.Tag = False
            End If
            If permisos.Contains("CliBloqueo") Or permisos.Contains("Clientes") Then
                ' Enabled and Tag are both set to True, as for the other client rights.
                Me.bbClienteBloquear.Enabled = True
                Me.bbClienteBloquear.Tag = True
            Else
                Me.bbClienteBloquear.Enabled = False
                Me.bbClienteBloquear.Tag = False
            End If


            If permisos.Contains("ProdConsulta") Or permisos.Contains("Productos") Then
                Me.tabProductos.Enabled = True
                Me.tabProductos.Tag = True
            Else
                Me.tabProductos.Enabled = False
                Me.tabProductos.Tag = False
            End If
            If permisos.Contains("ProdCreacion") Or permisos.Contains("Productos") Then
                Me.bbProductoNuevo.Enabled = True
                Me.bbProductoNuevo.Tag = True
            Else
                Me.bbProductoNuevo.Enabled = False
                Me.bbProductoNuevo.Tag = False
            End If
            If permisos.Contains("ProdModificacion") Or permisos.Contains("Productos") Then
                Me.bbProductoEditar.Enabled = True
                Me.bbProductoEditar.Tag = True
            Else
                Me.bbProductoEditar.Enabled = False
                Me.bbProductoEditar.Tag = False
            End If
            If permisos.Contains("ProdBloqueo") Or permisos.Contains("Productos") Then
                Me.bbProductoBloquear.Enabled = True
                Me.bbProductoBloquear.Tag = True
            Else
                Me.bbProductoBloquear.Enabled = False
                Me.bbProductoBloquear.Tag = False
            End If

            If permisos.Contains("EmpConsulta") Or permisos.Contains("Empresas") Then
                Me.tabEmpresas.Enabled = True
                Me.tabEmpresas.Tag = True
            Else
                Me.tabEmpresas.Enabled = False
                Me.tabEmpresas.Tag = False
            End If
            If permisos.Contains("EmpCreacion") Or permisos.Contains("Empresas") Then
                Me.bbEmpresaNueva.Enabled = True
                Me.bbEmpresaNueva.Tag = True
            Else
                Me.bbEmpresaNueva.Enabled = False
                Me.bbEmpresaNueva.Tag = False
            End If
            If permisos.Contains("EmpModificacion") Or permisos.Contains("Empresas") Then
                Me.bbEmpresaEditar.Enabled = True
                Me.bbEmpresaEditar.Tag = True
            Else
                Me.bbEmpresaEditar.Enabled = False
                Me.bbEmpresaEditar.Tag = False
            End If
            If permisos.Contains("EmpBloqueo") Or permisos.Contains("Empresas") Then
                Me.bbEmpresaEliminar.Enabled = True
                Me.bbEmpresaEliminar.Tag = True
            Else
                Me.bbEmpresaEliminar.Enabled = False
                Me.bbEmpresaEliminar.Tag = False
            End If

            If permisos.Contains("ProvConsulta") Or permisos.Contains("Proveedores") Then
                Me.tabProveedores.Enabled = True
                Me.tabProveedores.Tag = True
            Else
                Me.tabProveedores.Enabled = False
                Me.tabProveedores.Tag = False
            End If
            If permisos.Contains("ProvCreacion") Or permisos.Contains("Proveedores") Then
                Me.bbProveedorNuevo.Enabled = True
                Me.bbProveedorNuevo.Tag = True
            Else
                Me.bbProveedorNuevo.Enabled = False
                Me.bbProveedorNuevo.Tag = False
            End If
            If permisos.Contains("ProvModificacion") Or permisos.Contains("Proveedores") Then
                Me.bbProveedorEditar.Enabled = True
                Me.bbProveedorEditar.Tag = True
            Else
                Me.bbProveedorEditar.Enabled = False
                Me.bbProveedorEditar.Tag = False
            End If
            If permisos.Contains("ProvBloqueo") Or permisos.Contains("Proveedores") Then
                Me.bbProveedorBloquear.Enabled = True
                Me.bbProveedorBloquear.Tag = True
            Else
                Me.bbProveedorBloquear.Enabled = False
                Me.bbProveedorBloquear.Tag = False
            End If


            If permisos.Contains("NomConsulta") Or permisos.Contains("Nomina") Then
                Me.tabEmpleados.Enabled = True
                Me.tabEmpleados.Tag = True
            Else
                Me.tabEmpleados.Enabled = False
                Me.tabEmpleados.Tag = False
            End If
            If permisos.Contains("NomCreacion") Or permisos.Contains("Nomina") Then
                Me.bbEmpleadoNuevo.Enabled = True
                Me.bbEmpleadoNuevo.Tag = True
            Else
                Me.bbEmpleadoNuevo.Enabled = False
                Me.bbEmpleadoNuevo.Tag = False
            End If
            If permisos.Contains("NomModificacion") Or permisos.Contains("Nomina") Then
                Me.bbEmpleadoEditar.Enabled = True
                Me.bbEmpleadoEditar.Tag = True
            Else
                Me.bbEmpleadoEditar.Enabled = False
                Me.bbEmpleadoEditar.Tag = False
            End If
            If permisos.Contains("NomBloqueo") Or permisos.Contains("Nomina") Then
                Me.bbEmpleadoBloquear.Enabled = True
                Me.bbEmpleadoBloquear.Tag = True
            Else
                Me.bbEmpleadoBloquear.Enabled = False
                Me.bbEmpleadoBloquear.Tag = False
            End If

            ' The entries tab depends on the single key "Validador" and receives no Tag, unlike
            ' the other tabs.
            If permisos.Contains("Validador") Then
                Me.tabEntradas.Enabled = True
            Else
                Me.tabEntradas.Enabled = False
            End If

            ' A Boolean stored here is read through CBool by delimitaVersiones, CambioDeEstilo and
            ' both Close dialogs to decide whether the settings button shows.
            Me.metroShell1.Tag = permisos.Contains("Configuraciones")
        Else

            '''' SE habilitan los permisos de facturacion
            Me.tabCFDI.Enabled = True
            Me.tabCFDI.Tag = True
            Me.bbFacturaNueva.Enabled = True
            Me.bbFacturaNueva.Tag = True
            Me.bbFacturaCancelar.Enabled = True
            Me.bbFacturaCancelar.Tag = True
            Me.tabClientes.Enabled = True
            Me.tabClientes.Tag = True
            Me.bbClienteNuevo.Enabled = True
            Me.bbClienteNuevo.Tag = True
            Me.bbClienteEditar.Enabled = True
            Me.bbClienteEditar.Tag = True
            Me.bbClienteBloquear.Enabled = True
            Me.bbClienteBloquear.Tag = True
            Me.tabProductos.Enabled = True
            Me.tabProductos.Tag = True
            Me.bbProductoNuevo.Enabled = True
            Me.bbProductoNuevo.Tag = True
            Me.bbProductoEditar.Enabled = True
            Me.bbProductoEditar.Tag = True
            Me.bbProductoBloquear.Enabled = True
            Me.bbProductoBloquear.Tag = True
            Me.tabEmpresas.Enabled = True
            Me.tabEmpresas.Tag = True
            Me.bbEmpresaNueva.Enabled = True
            Me.bbEmpresaNueva.Tag = True
            Me.bbEmpresaEditar.Enabled = True
            Me.bbEmpresaEditar.Tag = True
            Me.bbEmpresaEliminar.Enabled = True
            Me.bbEmpresaEliminar.Tag = True
            Me.tabProveedores.Enabled = True
            Me.tabProveedores.Tag = True
            Me.bbProveedorNuevo.Enabled = True
            Me.bbProveedorNuevo.Tag = True
            Me.bbProveedorEditar.Enabled = True
            Me.bbProveedorEditar.Tag = True
            Me.bbProveedorBloquear.Enabled = True
            Me.bbProveedorBloquear.Tag = True
            Me.tabEmpleados.Enabled = True
            Me.tabEmpleados.Tag = True
            Me.bbEmpleadoNuevo.Enabled = True
            Me.bbEmpleadoNuevo.Tag = True
            Me.bbEmpleadoEditar.Enabled = True
            Me.bbEmpleadoEditar.Tag = True
            Me.bbEmpleadoBloquear.Enabled = True
            Me.bbEmpleadoBloquear.Tag = True
            Me.tabEntradas.Enabled = True


            ''''' se habilitan configuraciones y herramientas
            Me.metroShell1.Tag = True

        End If

        ' The profile object is needed only to fetch the permission string, so it is disposed once
        ' all controls are set.
        tempPerfiles.Dispose()

        GC.Collect()
    End Sub
#End Region

#Region "CONTROL DE INICIO"

    ''' <summary>
    ''' Opens a web page with Process.Start, which hands the address to the system's default
    ''' handler.
    ''' </summary>
    Private Sub GettingStartedExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("http://www.devcomponents.com/kb2/?p=1160")
    End Sub

    Private Sub NotImplementedExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        MessageBoxes.Show("Placeholder for real action. This command is not implemented.", "Metro Bill", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DevComponentsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("http://www.devcomponents.com/dotnetbar/")
    End Sub

    ''' <summary>
    ''' The command source's CommandParameter must be a MetroColorGeneratorParameters, or DirectCast
    ''' throws InvalidCastException. The theme is applied, the form's controls are recolored, and
    ''' the theme is saved for cargarTemaGuardado to restore later.
    ''' </summary>
    Private Sub ChangeMetroThemeExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cs As ICommandSource = DirectCast(sender, ICommandSource)
        Dim selectedTheme As MetroColorGeneratorParameters = DirectCast(cs.CommandParameter, MetroColorGeneratorParameters)


        StyleManager.MetroColorGeneratorParameters = selectedTheme
        arregla_colores_controles()

        ' The name is saved as ThemeName, spaces included. cargarTemaGuardado matches it against
        ' the predefined names with or without spaces.
        guardarTema(selectedTheme.ThemeName)

    End Sub

    Private Sub guardarTema(ByVal tema As String)
        clsConfiguracion.GuardarVariable("ESTILO", tema)
    End Sub

    ''' <summary>
    ''' configuracionInvoice holds "atributo:valor|" entries. A missing attribute is appended as a
    ''' new entry; an existing one has the text between its colon and the next "|" replaced. For
    ''' example, with "A:1|B:22|", atributo "B" and valor "5", the colon search finds index 4,
    ''' posicion becomes 6, the next "|" is at 8, and removing 2 characters and inserting "5" gives
    ''' "A:1|B:5|".
    ''' </summary>
    Private Sub escribirValorConfig(ByVal atributo As String, ByVal valor As String)

        Dim config As String = My.Settings.configuracionInvoice
        Dim posicion As Integer = config.ToString.IndexOf(atributo + ":")
        If posicion < 0 Then
            config = config & atributo & ":" & valor & "|"
        Else
            posicion = posicion + atributo.Length + 1
            ' Every existing entry must end with "|", since the end of its value is found by
            ' searching for the next "|" after the colon.
            Dim limiteSuperior As Integer = config.ToString.IndexOf("|", posicion)
            Dim tamaño As Integer = (limiteSuperior - posicion)
            config = config.Remove(posicion, tamaño)
            config = config.Insert(posicion, valor)
        End If

        My.Settings.configuracionInvoice = config

    End Sub

    ''' <summary>
    ''' Toggles the start control. Once it is open, lblRegresar ends up hidden; once it is closed,
    ''' Show makes the label visible again after the line before it.
    ''' </summary>
    Private Sub ToggleStartControlExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        _StartControl.IsOpen = Not _StartControl.IsOpen
        If _StartControl.IsOpen Then
            Me.lblRegresar.Visible = False
            Me.lblRegresar.Hide()
        Else
            Me.lblRegresar.Visible = False
            Me.lblRegresar.Show()
        End If
    End Sub

#End Region

#Region "CAMBIO DE ESTILO DE CONTROLES"
    Private Sub CambioDeEstilo(ByVal esMenuPrincipal As Boolean)

        Dim todosPermisos As Boolean = False
        Dim generales As Boolean = True

        If esMenuPrincipal Then
            If _InvoiceControl IsNot Nothing Then
                StyleManager.Style = eStyle.Windows7Blue
                metroShell1.SettingsButtonVisible = todosPermisos And CBool(Me.metroShell1.Tag)
            Else
                StyleManager.Style = eStyle.Metro
                If My.Settings.TipoVersion <> 1 Then
                    metroShell1.SettingsButtonVisible = generales And CBool(Me.metroShell1.Tag)
                End If
            End If
        Else
            StyleManager.Style = eStyle.Windows7Blue
            metroShell1.SettingsButtonVisible = todosPermisos And CBool(Me.metroShell1.Tag)
        End If
        arregla_colores_controles()
    End Sub
#End Region

#Region "CONTROL DE FACTURACION"

    ''' <summary>
    ''' Checks the company selected in cbxEmpresa with cumple_condiciones; an empty mensajeDeError
    ''' means the checks passed. A company must be selected, because SelectedValue is converted with
    ''' ToString.
    ''' </summary>
    Private Sub NewInvoiceExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        'Se crea la nueva instancia del formulario de factura
        Dim emp As New clsEmpresas
        Dim idLic As String = Me.cbxEmpresa.SelectedValue.ToString
        emp.cumple_condiciones(idLic, True)
        If emp.mensajeDeError = "" Then
            'Se crea la nueva instancia del formulario de factura
            Debug.Assert(_InvoiceControl Is Nothing)
            ' Disabling the New command keeps a second invoice panel from opening until
            ' CloseInvoiceDialog enables it again.
            _Commands.InvoiceCommands.New.Enabled = False
            _InvoiceControl = New FacturaControl
            _InvoiceControl.Commands = _Commands
            ' Records which field holds the open panel, as a string that matches the field's name,
            ' before RedimensionarControlActual runs.
            _controlActual = "_InvoiceControl"

            RedimensionarControlActual()

            Using g As System.Drawing.Graphics = Me.CreateGraphics
                If g.DpiX <> 96 Then
                End If
            End Using
            ShowModalPanel(_InvoiceControl)
            If Not _StartControl.Visible Then
                _StartControl.SlideOutButtonVisible = False
            End If

            ' The form switches to Windows7Blue with the settings button hidden, and then the
            ' invoice control recolors its own controls for that style.
            CambioDeEstilo(False)
            _InvoiceControl.ArreglarColoresControles()
        Else
            Dim resp_objecrar As Boolean = MessageBoxes.Show("No ha configurado todos los datos necesarios para timbrar." & vbNewLine & _
                                                   emp.mensajeDeError & vbNewLine & _
                                                   "¿Desea configurar la información faltante de su empresa?", "Error",
                                                   MessageBoxButtons.YesNo,
                                                   MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes
            If resp_objecrar Then
                Try
                    ' Any exception from opening the company editor is logged and shown, and the
                    ' invoice panel is not opened.
                    editarEmpresaButton_Click(Nothing, Nothing)
                Catch ex As Exception
                    MessageBoxes.Show("Error al abrir la edición de la empresa." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
            ' Runs on every failed check, whether or not the company editor opened.
            bbFacturaNueva.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When the invoice information is complete, generar_CFDI(False) runs first, and a failure
    ''' keeps the panel open. When the information is incomplete, the panel closes without
    ''' generating. The background work is cancelled before the dialog closes.
    ''' </summary>
    Private Sub CancelInvoiceExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim allow_close As Boolean = True
        If _InvoiceControl.esInformacionCompleta(False) Then
            If Not _InvoiceControl.generar_CFDI(False) Then
                allow_close = False
            End If
        End If
        If allow_close Then
            _InvoiceControl.backgroundWorker1_CANCEL()
            Debug.Assert((Not _InvoiceControl Is Nothing))
            CloseInvoiceDialog()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Undoes NewInvoiceExecuted in order: it restores the slide-out button, the Metro style and
    ''' the settings button for versions other than 1, re-enables the New command, closes and
    ''' disposes the panel, and sets the field to Nothing so the next open passes its assert. The
    ''' invoice list is then reloaded through buscarFacturas(True).
    ''' </summary>
    Private Sub CloseInvoiceDialog()
        Dim todosPermisos As Boolean = True
        'Return to current style
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If

        StyleManager.Style = eStyle.Metro
        If My.Settings.TipoVersion <> 1 Then
            metroShell1.SettingsButtonVisible = todosPermisos And CBool(Me.metroShell1.Tag)
        End If
        arregla_colores_controles()

        'Enable the new invoice link
        _Commands.InvoiceCommands.New.Enabled = True

        ' Close the dialog
        CloseModalPanel(_InvoiceControl)

        ' Dispose of the control
        _InvoiceControl.Commands = Nothing
        _InvoiceControl.Dispose()
        _InvoiceControl = Nothing
        bbFacturaNueva.Enabled = True
        buscarFacturas(True)
    End Sub

    ''' <summary>
    ''' The dialog closes only when Generar returns True; otherwise the panel stays open with its
    ''' data.
    ''' </summary>
    Private Sub SaveInvoiceExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        If _InvoiceControl.Generar() Then
            ' Close the dialog
            CloseInvoiceDialog()
        End If
    End Sub

#Region "FACTURACION VERSION 33"

    ''' <summary>
    ''' Follows the same flow as NewInvoiceExecuted, but uses _InvoiceControl33 and its own command.
    ''' On the failure path it does not set bbFacturaNueva.
    ''' </summary>
    Private Sub NewInvoiceExecuted33(ByVal sender As Object, ByVal e As System.EventArgs)
        'Se crea la nueva instancia del formulario de factura
        Dim emp As New clsEmpresas

        Dim idLic As String = Me.cbxEmpresa.SelectedValue.ToString
        emp.cumple_condiciones(idLic, True)
        If emp.mensajeDeError = "" Then
            'Se crea la nueva instancia del formulario de factura
            Debug.Assert(_InvoiceControl33 Is Nothing)
            _Commands.NewInvoive33Commands.New.Enabled = False
            _InvoiceControl33 = New FacturaControl33
            _InvoiceControl33.Commands = _Commands
            _controlActual = "_InvoiceControl33"
            RedimensionarControlActual()

            Using g As System.Drawing.Graphics = Me.CreateGraphics
                If g.DpiX <> 96 Then
                End If
            End Using
            ShowModalPanel(_InvoiceControl33)

            If Not _StartControl.Visible Then
                _StartControl.SlideOutButtonVisible = False
            End If

            CambioDeEstilo(False)
            _InvoiceControl33.ArreglarColoresControles()
        Else
            Dim resp_objecrar As Boolean = MessageBoxes.Show("No ha configurado todos los datos necesarios para timbrar." & vbNewLine & _
                                                   emp.mensajeDeError & vbNewLine & _
                                                   "¿Desea configurar la información faltante de su empresa?", "Error",
                                                   MessageBoxButtons.YesNo,
                                                   MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes
            If resp_objecrar Then
                Try
                    editarEmpresaButton_Click(Nothing, Nothing)
                Catch ex As Exception
                    MessageBoxes.Show("Error al abrir la edición de la empresa." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same close rule as CancelInvoiceExecuted: a complete invoice must generate
    ''' successfully before the panel closes.
    ''' </summary>
    Private Sub CancelInvoiceExecuted33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim allow_close As Boolean = True
        If _InvoiceControl33.esInformacionCompleta(False) Then
            If Not _InvoiceControl33.generar_CFDI(False) Then
                allow_close = False
            End If
        End If
        If allow_close Then
            _InvoiceControl33.backgroundWorker1_CANCEL()
            Debug.Assert((Not _InvoiceControl33 Is Nothing))
            CloseInvoiceDialog33()

            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors CloseInvoiceDialog for _InvoiceControl33, leaving bbFacturaNueva unchanged.
    ''' </summary>
    Private Sub CloseInvoiceDialog33()
        Dim todosPermisos As Boolean = True
        'Return to current style
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If

        StyleManager.Style = eStyle.Metro
        If My.Settings.TipoVersion <> 1 Then
            metroShell1.SettingsButtonVisible = todosPermisos And CBool(Me.metroShell1.Tag)
        End If
        arregla_colores_controles()

        'Enable the new invoice link
        _Commands.NewInvoive33Commands.New.Enabled = True

        ' Close the dialog
        CloseModalPanel(_InvoiceControl33)

        ' Dispose of the control
        _InvoiceControl33.Commands = Nothing
        _InvoiceControl33.Dispose()
        _InvoiceControl33 = Nothing

        buscarFacturas(True)
    End Sub

    ''' <summary>
    ''' Closes only when Generar succeeds.
    ''' </summary>
    Private Sub SaveInvoiceExecuted33(ByVal sender As Object, ByVal e As System.EventArgs)
        If _InvoiceControl33.Generar() Then
            ' Close the dialog
            CloseInvoiceDialog33()
        End If
    End Sub
#End Region

#End Region

#Region "CONTROL DE LICENCIAS"

    ''' <summary>
    ''' Opens the license panel in the same way as an invoice, but without the company check. The
    ''' New command stays disabled until CloseLicenseDialog runs.
    ''' </summary>
    Private Sub NewLicensetExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert(_LicenseControl Is Nothing)
        _Commands.LicenseCommands.New.Enabled = False
        _LicenseControl = New LicenseControl
        _LicenseControl.Commands = _Commands
        _controlActual = "_LicenseControl"

        RedimensionarControlActual()

        ShowModalPanel(_LicenseControl)

        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub

    Private Sub CancelLicenseExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert((Not _LicenseControl Is Nothing))
        CloseLicenseDialog()
    End Sub

    ''' <summary>
    ''' CambioDeEstilo(True) chooses Metro only while no invoice control is open. The license
    ''' control is then closed, disposed and cleared so the next open passes its assert.
    ''' </summary>
    Private Sub CloseLicenseDialog()
        'Return to current style
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If

        _Commands.LicenseCommands.New.Enabled = True

        ' Close the dialog
        CloseModalPanel(_LicenseControl)
        ' Dispose of the control
        _LicenseControl.Commands = Nothing
        _LicenseControl.Dispose()
        _LicenseControl = Nothing
    End Sub

#End Region

#Region "CONTROL DE NUEVO CLIENTE"


    ''' <summary>
    ''' Opens the new-client panel with the same steps as the license panel. It is closed through
    ''' CloseClientDialog, which CancelClientExecuted calls.
    ''' </summary>
    Private Sub NewClientExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert(_ClientControl Is Nothing)
        _Commands.ClientCommands.New.Enabled = False
        _ClientControl = New ClienteNuevoControl
        _ClientControl.Commands = _Commands
        _controlActual = "_ClientControl"

        RedimensionarControlActual()

        ShowModalPanel(_ClientControl)

        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    Private Sub CancelClientExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert((Not _ClientControl Is Nothing))
        CloseClientDialog()
    End Sub


#End Region

End Class
End Namespace
