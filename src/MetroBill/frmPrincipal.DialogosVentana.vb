' Opens, saves and closes the main window's modal dialogs, and lays out the window and its current
' dialog when the form loads, resizes or changes tab. Each dialog family follows one cycle: New
' creates the control, gives it the shared _Commands, stores its field name in _controlActual,
' scales it and shows it as a modal panel; Save closes only when the control's own method returns
' True; Cancel and Close undo the open steps and dispose the control. The string in _controlActual
' is the only link RedimensionarControlActual has to the open dialog, so it must be set before
' that call. genericResize scales a control by the ratio of the current form size to the size kept
' in _withAnterior and _heightAnterior, which UpdateControlsSizeAndLocation refreshes after every
' layout pass.
Imports MetroBill.MetroBillCommands
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Save Handlers"

#Region "Control de Usurios"

    ''' <summary>
    ''' Undoes the open sequence in reverse: the style goes back first, then the slide-out button,
    ''' then the New command is re-enabled and the control is removed and disposed, so the next
    ''' login open starts from a Nothing field.
    ''' </summary>
    Private Sub CloseLoginDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.LoginCommands.New.Enabled = True
        CloseModalPanel(_LoginControl)

        ' Cleanup
        _LoginControl.Commands = Nothing
        _LoginControl.Dispose()
        _LoginControl = Nothing
        GC.Collect() ' force GC to run to avoid memory leak in combobox.
    End Sub

    ''' <summary>
    ''' Entrar decides everything here: on False the dialog stays open for another try. On success,
    ''' when TipoVersion is anything but 1, the start control's permissions and the version limits
    ''' are applied before the dialog closes.
    ''' </summary>
    Private Sub SaveLoginExecuted(ByVal sender As Object, ByVal e As EventArgs)
        If _LoginControl.Entrar() = True Then
            If My.Settings.TipoVersion <> 1 Then
                _StartControl.establecer_permisos()
                delimitaVersiones()
            End If
            CloseLoginDialog()
        End If
    End Sub
#End Region

#Region "Commands - Control de Perfiles"

    Private Sub NewProfilesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        ' The assertion holds because the New command stays disabled from this point until
        ' CloseProfilesDialog re-enables it and sets the field back to Nothing.
        Debug.Assert(_ProfilesControl Is Nothing)
        ' Ensure that only one add dialog can be openned.
        _Commands.ProfilesCommands.New.Enabled = False
        _ProfilesControl = New PerfilesControl()
        _ProfilesControl.Commands = _Commands
        ' This string must match a Case in RedimensionarControlActual exactly; a name with no Case
        ' is shown without any resize.
        _controlActual = "_ProfilesControl"
        RedimensionarControlActual()
        ShowModalPanel(_ProfilesControl)
        If _StartControl.Visible = False Then
            ' Hide start control since we are going to be entering dialog details.
            _StartControl.SlideOutButtonVisible = False
        End If
        ' CambioDeEstilo(False) on open is paired with CambioDeEstilo(True) as the first step of
        ' the matching Close method.
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancel closes without calling Guardar, so nothing entered in the dialog is kept.
    ''' </summary>
    Private Sub CancelProfilesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(Not _ProfilesControl Is Nothing)
        CloseProfilesDialog()
    End Sub

    Private Sub CloseProfilesDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ProfilesCommands.New.Enabled = True
        ' The panel is taken off the form before Dispose, while the control is still usable;
        ' Dispose then runs on a control that is no longer displayed.
        CloseModalPanel(_ProfilesControl)
        ' Cleanup
        _ProfilesControl.Commands = Nothing
        _ProfilesControl.Dispose()
        _ProfilesControl = Nothing
    End Sub

    Private Sub SaveProfilesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        ' When Guardar returns False the control stays alive and visible and New stays disabled,
        ' so the user can correct the data and save again.
        If _ProfilesControl.Guardar = True Then
            ' Close dialog.
            CloseProfilesDialog()
        End If
    End Sub
#End Region

#Region "Commands - Control de Punto de Venta"

    Private Sub NewPOSExecuted(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

#End Region

#Region "Commands - Control de Impuestos Locales"

    ''' <summary>
    ''' Same open cycle as profiles; the close path in CloseImpuestosLocalesDialog is what
    ''' re-enables this command.
    ''' </summary>
    Private Sub NewImpuestosLocalesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(_ImpuestosLocalesControl Is Nothing)
        ' Ensure that only one add dialog can be openned.
        _Commands.ImpuestosLocalesCommands.New.Enabled = False
        _ImpuestosLocalesControl = New ImpuestosLocalesControl()
        _ImpuestosLocalesControl.Commands = _Commands
        _controlActual = "_ImpuestosLocalesControl"
        RedimensionarControlActual()
        ShowModalPanel(_ImpuestosLocalesControl)
        If _StartControl.Visible = False Then
            ' Hide start control since we are going to be entering dialog details.
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    Private Sub CancelImpuestosLocalesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(Not _ImpuestosLocalesControl Is Nothing)
        CloseImpuestosLocalesDialog()
    End Sub

    Private Sub CloseImpuestosLocalesDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ImpuestosLocalesCommands.New.Enabled = True
        CloseModalPanel(_ImpuestosLocalesControl)
        ' Cleanup
        _ImpuestosLocalesControl.Commands = Nothing
        _ImpuestosLocalesControl.Dispose()
        _ImpuestosLocalesControl = Nothing
    End Sub

    ''' <summary>
    ''' Only a True result from Guardar closes and disposes the dialog; False leaves everything as
    ''' it was.
    ''' </summary>
    Private Sub SaveImpuestosLocalesExecuted(ByVal sender As Object, ByVal e As EventArgs)
        If _ImpuestosLocalesControl.Guardar = True Then
            ' Close dialog.
            CloseImpuestosLocalesDialog()
        End If
    End Sub
#End Region

#Region "Contabilidad Electronica"
    ''' <summary>
    ''' Opens the electronic-accounting dialog with the standard sequence, then colors two of its
    ''' text boxes.
    ''' </summary>
    Private Sub NewContabilidadExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(_ContabilidadControl Is Nothing)
        ' Ensure that only one add dialog can be openned.
        _Commands.ContabilidadCommands.New.Enabled = False
        _ContabilidadControl = New ContabilidadControl()
        _ContabilidadControl.Commands = _Commands
        _controlActual = "_ContabilidadControl"
        RedimensionarControlActual()
        ShowModalPanel(_ContabilidadControl)
        If _StartControl.Visible = False Then
            ' Hide start control since we are going to be entering dialog details.
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
        ' The RFC and year boxes get a light-green background on every open; the colors are set
        ' last, after the panel is shown and the style changed.
        _ContabilidadControl.txtRFC.BackColor = Color.LightGreen
        _ContabilidadControl.txtAno.BackColor = Color.LightGreen

    End Sub

    Private Sub CancelContabilidadExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(Not _ContabilidadControl Is Nothing)
        CloseContabilidadDialog()
    End Sub

    Private Sub CloseContabilidadDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ContabilidadCommands.New.Enabled = True
        CloseModalPanel(_ContabilidadControl)
        ' Cleanup
        _ContabilidadControl.Commands = Nothing
        _ContabilidadControl.Dispose()
        _ContabilidadControl = Nothing
    End Sub

    Private Sub SaveContabilidadExecuted(ByVal sender As Object, ByVal e As EventArgs)
        ' This dialog closes on Generar rather than Guardar; a False result keeps it open.
        If _ContabilidadControl.Generar = True Then
            ' Close dialog.
            CloseContabilidadDialog()
        End If
    End Sub

#End Region

#Region "Wizard CFDI"

    Private Sub NewWizardExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(_WizardControl Is Nothing)
        ' Ensure that only one add dialog can be openned.
        _Commands.WizardCommands.New.Enabled = False
        ' The wizard field holds a TutorialControl; _controlActual still uses the field name
        ' "_WizardControl".
        _WizardControl = New TutorialControl()
        _WizardControl.Commands = _Commands
        _controlActual = "_WizardControl"
        RedimensionarControlActual()
        ShowModalPanel(_WizardControl)
        If _StartControl.Visible = False Then
            ' Hide start control since we are going to be entering dialog details.
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    Private Sub CancelWizardExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Debug.Assert(Not _WizardControl Is Nothing)
        CloseWizardDialog()
    End Sub

    Private Sub CloseWizardDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.WizardCommands.New.Enabled = True
        CloseModalPanel(_WizardControl)

        ' Cleanup
        _WizardControl.Commands = Nothing
        _WizardControl.Dispose()
        _WizardControl = Nothing
        ' As with the login dialog, a collection is forced right after disposing the control.
        GC.Collect()
    End Sub

    Private Sub SaveWizardExecuted(ByVal sender As Object, ByVal e As EventArgs)
        If _WizardControl.Guardar = True Then
            ' Close dialog.
            CloseWizardDialog()
        End If
    End Sub
#End Region

#Region "Manual de Usuario"
    ''' <summary>
    ''' Builds the manual's path from the application's folder plus documentos\manual.pdf. If the
    ''' file exists it is opened through the shell, so whatever program the system associates with
    ''' PDF files shows it; otherwise only a warning box is shown.
    ''' </summary>
    Private Sub NewManualExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Dim manual As String
        manual = My.Application.Info.DirectoryPath + "\documentos\manual.pdf"
        If System.IO.File.Exists(manual) Then
            Dim Info As New System.Diagnostics.ProcessStartInfo()
            Info.UseShellExecute = True
            Info.FileName = manual
            Info.CreateNoWindow = True
            Info.WindowStyle = ProcessWindowStyle.Hidden
            System.Diagnostics.Process.Start(Info)
        Else
            MessageBoxes.Show("Lo sentimos, no existe un manual asociado a su producto." + vbNewLine + "Por favor contacte a su proveedor autorizado de software.", "Manual no encontrado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Shows a help web page in a non-modal FrmVisorPDF of 800 by 600 pixels. Navigation, the
    ''' browser context menu and drag-and-drop are allowed, and script errors are suppressed so the
    ''' page's scripts raise no error dialogs.
    ''' </summary>
    Private Sub NewVideoExecuted(ByVal sender As Object, ByVal e As EventArgs)
        Dim Local As String = "https://soporte.proveedor.example/portal/helpcenter/ayuda/producto"
        Dim Visor As New FrmVisorPDF(Local)
        Visor.WebBrowser1.AllowNavigation = True
        Visor.WebBrowser1.IsWebBrowserContextMenuEnabled = True
        Visor.WebBrowser1.AllowWebBrowserDrop = True
        Visor.WebBrowser1.ScriptErrorsSuppressed = True
        Visor.Size = New System.Drawing.Size(800, 600)
        Visor.Show()

    End Sub

#End Region

#Region "Soporte Técnico"

    ''' <summary>
    ''' Unlike the other New handlers, this one does nothing when a ticket control already exists,
    ''' since the help button can also run this command. It also saves the current dialog's name in
    ''' _controlAnterior before replacing it.
    ''' </summary>
    Private Sub NewSupportTicketExecuted(ByVal sender As Object, ByVal e As EventArgs)
        If _SupportTicket Is Nothing Then
            Debug.Assert(_SupportTicket Is Nothing)
            ' Ensure that only one add dialog can be openned.
            _Commands.SupportTicketCommands.New.Enabled = False
            _SupportTicket = New SoporteControl()
            _SupportTicket.Commands = _Commands
            ' Example: with an invoice open, "_InvoiceControl" goes to _controlAnterior; resizes
            ' then scale the ticket, and after CloseSupportTicketDialog they scale the invoice
            ' again.
            _controlAnterior = _controlActual
            _controlActual = "_SupportTicket"
            RedimensionarControlActual()
            ShowModalPanel(_SupportTicket)
            If _StartControl.Visible = False Then
                ' Hide start control since we are going to be entering dialog details.
                _StartControl.SlideOutButtonVisible = False
            End If
            CambioDeEstilo(False)
        End If
    End Sub

    Private Sub CancelSupportTicketExecuted(ByVal sender As Object, ByVal e As EventArgs)
        ' Closes only while the ticket control is visible; otherwise the call has no effect.
        If _SupportTicket.Visible = True Then
            Debug.Assert(Not _SupportTicket Is Nothing)
            CloseSupportTicketDialog()
        End If
    End Sub

    Private Sub CloseSupportTicketDialog()
        CambioDeEstilo(True)
        If _StartControl.Visible = False Then
            ' Bring back start control.
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.SupportTicketCommands.New.Enabled = True
        CloseModalPanel(_SupportTicket)
        ' Restores the dialog name saved on open, so resizing targets the dialog that was under
        ' the ticket.
        _controlActual = _controlAnterior
        ' Cleanup
        _SupportTicket.Commands = Nothing
        _SupportTicket.Dispose()
        _SupportTicket = Nothing
    End Sub

    Private Sub SaveSupportTicketExecuted(ByVal sender As Object, ByVal e As EventArgs)
        ' Enviar returning True closes the ticket; on False it stays open with its data.
        If _SupportTicket.Enviar = True Then
            ' Close dialog.
            CloseSupportTicketDialog()
        End If
    End Sub
#End Region

#End Region

#Region "Methods"

    Private Sub AddSampleData()

    End Sub

    ''' <summary>
    ''' Builds a tree row whose node text is the client name, followed by cells for the location and
    ''' the total in the current culture's currency format, for example 1234.5 shown as $1,234.50
    ''' under a culture that uses the dollar sign.
    ''' </summary>
    Private Function CreateClientRow(ByVal clientName As String, ByVal location As String, ByVal totalInvoiced As Double) As DevComponents.AdvTree.Node
        Dim clientNodeGroup As New DevComponents.AdvTree.Node(clientName)
        clientNodeGroup.Cells.Add(New DevComponents.AdvTree.Cell(location))
        clientNodeGroup.Cells.Add(New DevComponents.AdvTree.Cell(totalInvoiced.ToString("C")))
        Return clientNodeGroup
    End Function

    ''' <summary>
    ''' The date shows in the short date format and the file name is kept in Tag rather than in a
    ''' visible cell, so code reading the row gets it from Tag.
    ''' </summary>
    Private Function CreateInvoiceRow(ByVal [date] As Date, ByVal clientName As String, ByVal invoiceAmount As Double, ByVal invoiceFileName As String) As DevComponents.AdvTree.Node
        Dim invoiceNode As New DevComponents.AdvTree.Node([date].ToShortDateString())
        invoiceNode.Cells.Add(New DevComponents.AdvTree.Cell(clientName))
        invoiceNode.Cells.Add(New DevComponents.AdvTree.Cell(invoiceAmount.ToString("C")))
        invoiceNode.Tag = invoiceFileName
        Return invoiceNode
    End Function

#End Region

#Region "Form Layout"

    ''' <summary>
    ''' Creates the ComponentResourceManager for frmPrincipal's resources on first access and
    ''' returns the same cached instance from resourceMan afterwards.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceManager As System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    ''' <summary>
    ''' Any click on the start control closes it.
    ''' </summary>
    Private Sub StartControl_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        _StartControl.IsOpen = False
    End Sub

    ''' <summary>
    ''' Raises the form load event.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Layout runs before the base OnLoad raises Load, so Load handlers see the controls
        ' already placed.
        UpdateControlsSizeAndLocation()
        MyBase.OnLoad(e)
    End Sub


    ''' <summary>
    ''' Used during dynamic layout to layout panel child controls based on form size.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetStartControlBounds() As Rectangle
        ' Example: caption height 30, form 1000 by 700, left and right borders of 1 pixel give
        ' Rectangle(1, 32, 998, 667); Fix drops any fractional border width.
        Dim top As Integer = metroShell1.MetroTabStrip.GetCaptionHeight() + 2
        Dim borderThickness As Thickness = GetBorderThickness()

        Return New Rectangle(Fix(borderThickness.Left), top, Me.Width - CInt((Fix(borderThickness.Horizontal))), Me.Height - top - 1)
    End Function
    ''' <summary>
    ''' Handles the dynamic controls layout.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateControlsSizeAndLocation()
        ' A closed start control only gets OpenBounds, so it opens at the current size later; an
        ' open one is moved and sized at once.
        If Not _StartControl Is Nothing Then
            If Not _StartControl.IsOpen Then
                _StartControl.OpenBounds = GetStartControlBounds()
            Else
                _StartControl.Bounds = GetStartControlBounds()
            End If

            If Not IsModalPanelDisplayed Then
                ' This is to guard against startcontrol being openned when modal dialog is closed.
                _StartControl.BringToFront()
            End If
        End If
        ' The current dialog is rescaled only when the form size differs from the last pass; any
        ' exception from the rescale is ignored, so layout continues with the folio labels.
        If Me.Width <> _withAnterior Or Me.Height <> _heightAnterior Then
            Try
                RedimensionarControlActual()
            Catch
            End Try
        End If
        ' The two folio labels sit on either side of the progress bar, 5 pixels away, at the bar's
        ' Y plus the status bar's Y plus 2. Example: bar at (400, 3) and 200 wide, status bar at Y
        ' 650, label 60 wide gives lblFolios1 at (335, 655) and lblFoliosResumen1 at (605, 655).
        lblFolios1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        lblFolios1.ForeColor = Color.White
        lblFolios1.Location = New Point(pgbFolios.Location.X - lblFolios1.Width - 5, pgbFolios.Location.Y + metroStatusBar1.Location.Y + 2)

        lblFoliosResumen1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        lblFoliosResumen1.ForeColor = Color.White
        lblFoliosResumen1.Location = New Point(pgbFolios.Location.X + pgbFolios.Width + 5, pgbFolios.Location.Y + metroStatusBar1.Location.Y + 2)
        ' Stored last so that the next pass and genericResize compare against the size just laid
        ' out.
        _withAnterior = Me.Width
        _heightAnterior = Me.Height
    End Sub

    ''' <summary>
    ''' A stored width below 800, including 0 before any layout, is replaced by the 900 by 600 base
    ''' size. That keeps genericResize's divisors nonzero when called through here. The method then
    ''' picks the control to scale by the name in _controlActual.
    ''' </summary>
    Private Sub RedimensionarControlActual()
        If _withAnterior < 800 Then
            _withAnterior = 900
            _heightAnterior = 600
        End If
        ' The first matching Case wins, and Case Else leaves any unlisted control as it is.
        Select Case _controlActual
            Case "_InvoiceControl"
                If _withAnterior < 800 Then
                    _InvoiceControl.Width = 850
                    _InvoiceControl.Height = 550
                End If
                genericResize(_InvoiceControl)
            Case "_InvoiceControl33"
                If _withAnterior < 800 Then
                    _InvoiceControl33.Width = 850
                    _InvoiceControl33.Height = 550
                End If
                genericResize(_InvoiceControl33)
            Case "_EnterpriseControl"
                genericResize(_EnterpriseControl)
            Case "_LicenseControl"
                genericResize(_LicenseControl)
            Case "_ClientControl"
                genericResize(_ClientControl)
            Case "_ProveedoresControl"
                genericResize(_ProveedoresControl)
            Case "_ProductControl"
                If _withAnterior < 800 Then
                    _withAnterior = 900
                    _heightAnterior = 600
                    _ProveedoresControl.Width = 500
                    _InvoiceControl.Height = 450
                End If
                genericResize(_ProductControl)
            Case "_CorteControl"
                genericResize(_CorteControl)
            Case "_cartaPorte"
                genericResize(_cartaPorte)
            Case "_ConstructoresControl"
                genericResize(_ConstructoresControl)
            Case "_SMTPControl"
                genericResize(_SMTPControl)
            Case "_PrintersControl"
                genericResize(_PrintersControl)
            Case "_RegimesControl"
                genericResize(_RegimesControl)
            Case "_LeyendasControl"
                genericResize(_LeyendasControl)
            Case "_PricesControl"
                genericResize(_PricesControl)
            Case "_PayConditionsControl"
                genericResize(_PayConditionsControl)
            Case "_VendedoresControl"
                genericResize(_VendedoresControl)
            Case "_TypeProductControl"
                genericResize(_TypeProductControl)
            Case "_MethodPaymentControl"
                genericResize(_MethodPaymentControl)
            Case "_UnidadesMedidaControl"
                genericResize(_UnidadesMedidaControl)
            Case "_GeneraNomina"
                genericResize(_GeneraNomina)
            Case "_EmpleadosControl"
                genericResize(_EmpleadosControl)
            Case "_BancosControl"
                genericResize(_BancosControl)
            Case "_PercepcionesControl"
                genericResize(_PercepcionesControl)
            Case "_DeduccionesControl"
                genericResize(_DeduccionesControl)
            Case "_RegimenEmpleadoControl"
                genericResize(_RegimenEmpleadoControl)
            Case "_IncapacidadesControl"
                genericResize(_IncapacidadesControl)
            Case "_PuestosControl"
                genericResize(_PuestosControl)
            Case "_DepartamentosControl"
                genericResize(_DepartamentosControl)
            Case "_JornadasControl"
                genericResize(_JornadasControl)
            Case "_PeriodicidadControl"
                genericResize(_PeriodicidadControl)
            Case "_ScriptControl"
                genericResize(_ScriptControl)
            Case "_UsersControl"
                genericResize(_UsersControl)
            Case "_ProfilesControl"
                genericResize(_ProfilesControl)
            Case "_PermissionsControl"
                genericResize(_PermissionsControl)
            Case "_ImportBDControl"
                genericResize(_ImportBDControl)
            Case "_ImpuestosLocalesControl"
                genericResize(_ImpuestosLocalesControl)
            Case "_ContabilidadControl"
                genericResize(_ContabilidadControl)
            Case "_LicenseControl"
                genericResize(_LicenseControl)
            Case "_LoginControl"
                genericResize(_LoginControl)
            Case "_InvoiceControl"
                genericResize(_InvoiceControl)
            Case "_WizardControl"
                genericResize(_WizardControl)
            Case "_SupportTicket"
                genericResize(_SupportTicket)
            Case Else
        End Select
    End Sub


#End Region

#Region "Control de Interfaz Grafica"

    ' Lleva el control de la ultima pantalla cargada
    ' Determina el ultimo tamano que se tenia de la ventana y sirve para hacer el resize de la ventana

#End Region

    ''' <summary>
    ''' Searches clients both on a click of the search button and on every checked change of the
    ''' clients tab, whether it becomes checked or unchecked.
    ''' </summary>
    Private Sub buscarClientesClick() Handles tabClientes.CheckedChanged, bbClienteBuscar.Click

        buscarClientes()

    End Sub

#Region "Metodos para dar funcionalidad al tab de CFDI"

#End Region

#Region "Redimensionamiento de la ventana"
    ''' <summary>
    ''' When the size changed, the control scales by current over previous size: from 900 by 600 to
    ''' 1200 by 800, a 600 by 400 control becomes 800 by 533. When the size is unchanged, as when a
    ''' New handler runs after a layout pass, it scales against 900 by 600 instead: a 600-wide
    ''' control on a 1000-wide form becomes 667. CType rounds to the nearest integer, and a Nothing
    ''' control is skipped.
    ''' </summary>
    Private Sub genericResize(ByVal controlActual As Control)
        If controlActual IsNot Nothing Then
            If Me.Width <> _withAnterior Or Me.Height <> _heightAnterior Then
                controlActual.Width = CType(controlActual.Width * (Me.Width / _withAnterior), Integer)
                controlActual.Height = CType(controlActual.Height * (Me.Height / _heightAnterior), Integer)
            Else
                controlActual.Width = CType(controlActual.Width * (Me.Width / 900), Integer)
                controlActual.Height = CType(controlActual.Height * (Me.Height / 600), Integer)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fits the invoice control to the form minus 80 pixels of width and 70 of height at the
    ''' top-left corner; a 1000 by 700 form gives 920 by 630.
    ''' </summary>
    Private Sub ReSizeInvoiceControl()
        If _InvoiceControl IsNot Nothing Then
            _InvoiceControl.Width = CType(Me.Width - 80, Integer)
            _InvoiceControl.Height = CType(Me.Height - 70, Integer)
            _InvoiceControl.Location = New System.Drawing.Point(0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Layout runs before the base OnResize raises Resize, so Resize handlers see the updated
    ''' bounds.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        UpdateControlsSizeAndLocation()
        MyBase.OnResize(e)
    End Sub
#End Region

#Region "Commands - Control de Soporte"

    ''' <summary>
    ''' The configuration form is shown modally and disposed explicitly afterwards, because a form
    ''' shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub metroShell1_SettingsButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles metroShell1.SettingsButtonClick
        Dim Configuracion As New frmConfiguracion
        Configuracion.ShowDialog()
        Configuracion.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the same command as the ticket New button; NewSupportTicketExecuted checks
    ''' _SupportTicket itself, so pressing again while a ticket is open creates no second one.
    ''' </summary>
    Private Sub metroShell1_HelpButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles metroShell1.HelpButtonClick
        _Commands.SupportTicketCommands.New.Execute()
    End Sub

#End Region

    ''' <summary>
    ''' Every tab change reruns the layout. When the CFDI panel is hidden, lblRegresar is shown and
    ''' brought above the other controls.
    ''' </summary>
    Private Sub metroShell1_SelectedTabChanged(ByVal sender As Object, ByVal e As EventArgs) Handles metroShell1.SelectedTabChanged
        UpdateControlsSizeAndLocation()
        If PanelCFDI.Visible = False Then
            lblRegresar.Show()
            lblRegresar.BringToFront()
            lblRegresar.Visible = True
        End If
    End Sub

End Class

End Namespace
