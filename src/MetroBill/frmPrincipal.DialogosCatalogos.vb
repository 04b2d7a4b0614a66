' Manages the slide-in editor panels for the application's catalogs (clients, products, suppliers,
' carta porte, builders, sellers, SMTP, payment terms, companies, payment methods, incoming
' invoices, connectors, printers, product types, daily cut, leyendas and regimes). Most catalogs
' that open here follow one cycle: a New handler builds the editor control, gives it the form's
' shared _Commands, records it in _controlActual, sizes it, slides it in from the left and dims
' the form with CambioDeEstilo(False). Save closes the panel only when the control's own save or
' generate call returns True, and Cancel closes it directly. Each Close method undoes New in
' reverse: restores the style, re-enables the New command, slides the panel out, detaches and
' disposes the control, and sets its field to Nothing so the next New passes its Debug.Assert.
' Some Close methods also reload the matching grid or combo boxes.
Imports DevComponents.DotNetBar.Controls

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region " Commands "

#Region " Cierre de dialogo para nuevo cliente "
    ''' <summary>
    ''' Cierra el dialogo para nuevo cliente
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseClientDialog()

        ' CambioDeEstilo(True) undoes the CambioDeEstilo(False) applied when the panel was opened,
        ' so every Close runs it first to restore the form before the panel leaves.
        CambioDeEstilo(True)
        ' The slide-out button is changed only when the start control is hidden, the same
        ' condition the New handlers test when they hide it, so the two calls stay paired.
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' Turning the client New command back on lets the user open another client editor after
        ' this one is gone.
        _Commands.ClientCommands.New.Enabled = True


        ' The panel is slid out while the control is still alive; disposing it first would pass
        ' CloseModalPanel a control that has already been torn down.
        CloseModalPanel(_ClientControl, eSlideSide.Left)

        ' This guard lets the client dialog close even when no control is open, whereas most other
        ' Close methods here use their field without checking it.
        If Not _ClientControl Is Nothing Then
            ' Commands is cleared before Dispose, and the field is then set to Nothing, so the
            ' shared _Commands object no longer reaches the discarded editor.
            _ClientControl.Commands = Nothing
            _ClientControl.Dispose()
            _ClientControl = Nothing
        End If

        ' Both ribbon buttons are re-enabled, whichever of them opened the dialog.
        bbClienteNuevo.Enabled = True
        bbClienteEditar.Enabled = True

        ' The client list is reloaded on every close, after a cancel as well as after a save, so a
        ' newly saved client shows up at once.
        buscarClientes()
    End Sub

#End Region

    ''' <summary>
    ''' Graba al cliente en la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveClientExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When Guardar_Cliente(True) returns False the panel stays open with the user's data, so
        ' they can correct it and save again.
        If _ClientControl.Guardar_Cliente(True) Then
            CloseClientDialog()
        End If

    End Sub

#Region " Cierre de dialogo de nuevo producto "
    ''' <summary>
    ''' Crea un nuevo dialogo para un nuevo producto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The field must be Nothing here. CloseProductDialog sets it back to Nothing, so calling
        ' New twice without closing would fail this assert in debug builds.
        Debug.Assert(_ProductControl Is Nothing)
        ' While the editor is open the product New command is off, which keeps a second product
        ' editor from being stacked over the first.
        _Commands.ProductCommands.New.Enabled = False
        _ProductControl = New ProductoNuevoControl()
        ' The editor gets the form's single _Commands instance, and CloseProductDialog clears this
        ' link again before it disposes the control.
        _ProductControl.Commands = _Commands
        ' _controlActual holds the field's name as a string and is set before
        ' RedimensionarControlActual runs, so the resize happens with the new editor already
        ' marked as current.
        _controlActual = "_ProductControl"
        RedimensionarControlActual()
        ' The panel enters from the left, and CloseProductDialog removes it through the same side.
        ShowModalPanel(_ProductControl, eSlideSide.Left)
        ' The start control's slide-out button is hidden only when the start control itself is
        ' hidden. CloseProductDialog shows it again.
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        ' The style change comes last, after the panel is already on screen.
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre del form para nuevo producto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cancelling saves nothing: whatever was typed is lost when the control is disposed.
        Debug.Assert(Not _ProductControl Is Nothing)
        CloseProductDialog()

    End Sub
    ''' <summary>
    ''' Cierra el dialogo para nuevo producto
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseProductDialog()

        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ProductCommands.New.Enabled = True

        ' The panel slides out before disposal, in the same order as every other Close method
        ' here.
        CloseModalPanel(_ProductControl, eSlideSide.Left)

        ' Unlike CloseClientDialog, there is no null check here. Detaching, disposing and clearing
        ' the field, in that order, leaves the state that NewProductExecuted's assert expects.
        _ProductControl.Commands = Nothing
        _ProductControl.Dispose()
        _ProductControl = Nothing

        bbProductoEditar.Enabled = True
        bbProductoNuevo.Enabled = True

        ' The product grid is reloaded so that a saved product is listed.
        buscarProductos()
        ' This line runs whether or not the start control is visible, so after a product dialog
        ' closes the slide-out button always ends up shown.
        _StartControl.SlideOutButtonVisible = True
    End Sub


    Private Sub SaveProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Guardar(True) decides the outcome: the dialog closes only when the save succeeds, and
        ' otherwise stays open for corrections.
        If _ProductControl.Guardar(True) Then
            CloseProductDialog()
        End If

    End Sub
#End Region

#Region " Cierre de dialogo de nuevo proveedor "
    ''' <summary>
    ''' Crea un nuevo dialogo para un nuevo proveedor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewProveedorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The supplier field must be empty; CloseProveedorDialog is the only method here that sets
        ' it back to Nothing.
        Debug.Assert(_ProveedoresControl Is Nothing)
        _Commands.ProveedoresCommands.New.Enabled = False
        ' The editor is created fresh on every New, so no data from an earlier supplier carries
        ' over.
        _ProveedoresControl = New ProveedorNuevoControl()
        _ProveedoresControl.Commands = _Commands
        ' The string stored here is the same field name, "_ProveedoresControl", so
        ' RedimensionarControlActual is called with this editor marked as current.
        _controlActual = "_ProveedoresControl"
        RedimensionarControlActual()
        ShowModalPanel(_ProveedoresControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre del form para nuevo proveedor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelProveedorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cancel closes without saving; the editor's contents are discarded when it is disposed.
        Debug.Assert(Not _ProveedoresControl Is Nothing)
        CloseProveedorDialog()

    End Sub
    ''' <summary>
    ''' Cierra el dialogo para nuevo proveedor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseProveedorDialog()

        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' The supplier New command turns back on only here, so it stays off for as long as the
        ' editor is open.
        _Commands.ProveedoresCommands.New.Enabled = True

        CloseModalPanel(_ProveedoresControl, eSlideSide.Left)

        ' The Commands link is cleared before disposal, then the field is set to Nothing to allow
        ' the next NewProveedorExecuted.
        _ProveedoresControl.Commands = Nothing
        _ProveedoresControl.Dispose()
        _ProveedoresControl = Nothing

        ' Both supplier buttons are re-enabled, and the supplier list is then reloaded.
        bbProveedorNuevo.Enabled = True
        bbProveedorEditar.Enabled = True
        buscarProveedores()
    End Sub


    Private Sub SaveProveedorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog closes only when Guardar_Proveedor(True) succeeds.
        If _ProveedoresControl.Guardar_Proveedor(True) Then
            CloseProveedorDialog()
        End If

    End Sub
#End Region

#Region " Cierre de dialogo de nuevo cartas porte "
    ''' <summary>
    ''' Crea un nuevo dialogo para una nueva carta porte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewCartaPorteExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The carta porte editor is stored in _cartaPorte, which has to be Nothing before a new
        ' one is made.
        Debug.Assert(_cartaPorte Is Nothing)
        _Commands.CartaPorteCommands.New.Enabled = False
        _cartaPorte = New CartaPorteControl()
        _cartaPorte.Commands = _Commands
        _controlActual = "_cartaPorte"
        RedimensionarControlActual()

        ' The screen DPI is read from a Graphics object created for this form, which the Using
        ' block disposes right after reading.
        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        ' At 96 DPI nothing is changed. At any other value, for example 120, the control is
        ' declared as designed at 96×96 with Dpi autoscaling, so WinForms scales it by 120/96 =
        ' 1.25. GrowAndShrink then lets AutoSize fit the control to its scaled contents.
        If Not dpiX = 96 Then
            _cartaPorte.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            _cartaPorte.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
            _cartaPorte.AutoSize = True
            _cartaPorte.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink

        End If
        ' The panel is shown only after the scaling settings are applied, so it appears at its
        ' final size.
        ShowModalPanel(_cartaPorte, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre
    ''' del form para nueva carta porte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelCartaPorteExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cancelling leaves the carta porte without generating it.
        Debug.Assert(Not _cartaPorte Is Nothing)
        CloseCartaPorteDialog()

    End Sub
    ''' <summary>
    ''' Cierra el dialogo para nueva carta porte
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseCartaPorteDialog()

        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.CartaPorteCommands.New.Enabled = True

        ' The panel is closed before the control is released, just as in the other dialogs.
        CloseModalPanel(_cartaPorte, eSlideSide.Left)

        ' The null check lets this close run even when no carta porte editor exists.
        If Not _cartaPorte Is Nothing Then
            _cartaPorte.Commands = Nothing
            _cartaPorte.Dispose()
            _cartaPorte = Nothing

        End If
        ' A full garbage collection is forced right after disposing this editor; of all the
        ' dialogs in this file, only the carta porte close does this.
        GC.Collect()
        ' After the close, buscarFacturas(True) runs instead of a catalog reload. The builders
        ' dialog uses the same call.
        buscarFacturas(True)
    End Sub

    Private Sub SaveCartaPorteExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Here Generar, not a save method, decides whether the dialog closes; when it returns
        ' False the editor stays open.
        If _cartaPorte.Generar Then
            CloseCartaPorteDialog()
        End If

    End Sub
#End Region

#Region " Cierre del dialogo para constructores"
    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' un nuevo constructor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewConstructoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The builders editor follows the same create-once pattern, guarded by this assert.
        Debug.Assert(_ConstructoresControl Is Nothing)
        _Commands.ConstructoresCommands.New.Enabled = False
        _ConstructoresControl = New ConstructoresControl()
        _ConstructoresControl.Commands = _Commands
        _controlActual = "_ConstructoresControl"
        RedimensionarControlActual()
        ' The DPI handling is the same as for carta porte: any value other than 96 switches the
        ' control to Dpi autoscaling with a 96×96 base, and its size then follows its contents.
        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        If Not dpiX = 96 Then
            _ConstructoresControl.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            _ConstructoresControl.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
            _ConstructoresControl.AutoSize = True
            _ConstructoresControl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink

        End If

        ' The panel is shown after scaling is set up.
        ShowModalPanel(_ConstructoresControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nuevo constructor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelConstructoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sigue decides whether cancelling really closes the dialog. If the data is incomplete,
        ' the editor closes at once. If the data is complete, generar_CFDI(False) runs first, and
        ' when it returns False the dialog stays open.
        Dim Sigue As Boolean = True
        ' esInformacionCompleta(False) returning True means the entered data is complete enough to
        ' try generating before the dialog closes.
        If _ConstructoresControl.esInformacionCompleta(False) Then
            If Not _ConstructoresControl.generar_CFDI(False) Then
                Sigue = False
            End If
        End If

        ' Only when Sigue is still True does the dialog close and Refresh repaint the form.
        If Sigue Then
            Debug.Assert(Not _ConstructoresControl Is Nothing)
            CloseConstructoresDialog()
            Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo constructor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseConstructoresDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ConstructoresCommands.New.Enabled = True

        ' The builders panel slides out before disposal, following the usual order.
        CloseModalPanel(_ConstructoresControl, eSlideSide.Left)

        ' The field is used here without a null check; it is then cleared so
        ' NewConstructoresExecuted can run again.
        _ConstructoresControl.Commands = Nothing
        _ConstructoresControl.Dispose()
        _ConstructoresControl = Nothing
        ' As with carta porte, the closing step refreshes through buscarFacturas(True).
        buscarFacturas(True)

    End Sub

    Private Sub SaveConstructoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Save goes through Generar, and the dialog closes only when it succeeds.
        If _ConstructoresControl.Generar Then
            CloseConstructoresDialog()
        End If

    End Sub

#End Region

#Region " Cierre del dialogo para vendedores "

    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' un nuevo vendedor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewVendedoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sellers editor must not already exist; CloseVendedoresDialog clears the field.
        Debug.Assert(_VendedoresControl Is Nothing)
        _Commands.VendedoresCommands.New.Enabled = False
        _VendedoresControl = New VendedoresControl()
        _VendedoresControl.Commands = _Commands
        ' _controlActual is set to the sellers field name before the resize call.
        _controlActual = "_VendedoresControl"
        RedimensionarControlActual()
        ShowModalPanel(_VendedoresControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nuevo vendedor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelVendedoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancel discards the sellers editor without saving.
        Debug.Assert(Not _VendedoresControl Is Nothing)
        CloseVendedoresDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo vendedor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseVendedoresDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' Re-enables the sellers New command. No list is reloaded when this dialog closes.
        _Commands.VendedoresCommands.New.Enabled = True

        CloseModalPanel(_VendedoresControl, eSlideSide.Left)

        ' The sellers editor is detached from _Commands, disposed and cleared, so another can be
        ' opened.
        _VendedoresControl.Commands = Nothing
        _VendedoresControl.Dispose()
        _VendedoresControl = Nothing

    End Sub


    Private Sub SaveVendedoresExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog closes only when Guardar returns True.
        If _VendedoresControl.Guardar Then
            CloseVendedoresDialog()
        End If

    End Sub

#End Region

#Region " Cierre del dialogo para servidor SMTP "

    Private Sub NewSMTPExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The SMTP editor is created only when none is open.
        Debug.Assert(_SMTPControl Is Nothing)
        _Commands.SMTPCommands.New.Enabled = False
        _SMTPControl = New SMTPControl()
        _SMTPControl.Commands = _Commands
        ' _controlActual is updated before the resize call, as in the other handlers.
        _controlActual = "_SMTPControl"
        RedimensionarControlActual()
        ShowModalPanel(_SMTPControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nuevo servidor SMTP
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelSMTPExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the SMTP control is not visible, the cancel is ignored and the panel and command
        ' states stay as they are.
        If Not _SMTPControl.Visible = True Then Exit Sub
        Debug.Assert(Not _SMTPControl Is Nothing)
        CloseSMTPDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo SMTP
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseSMTPDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' Re-enables the SMTP New command, which NewSMTPExecuted turned off.
        _Commands.SMTPCommands.New.Enabled = True

        CloseModalPanel(_SMTPControl, eSlideSide.Left)

        ' The SMTP field is cleared after disposal so NewSMTPExecuted's assert holds on the next
        ' open.
        _SMTPControl.Commands = Nothing
        _SMTPControl.Dispose()
        _SMTPControl = Nothing

    End Sub

    ''' <summary>
    ''' Graba el SMTP en la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveSMTPExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The dialog closes only when the SMTP settings save successfully.
        If _SMTPControl.Guardar Then
            CloseSMTPDialog()
        End If

    End Sub

#End Region

#Region " Cierre del dialogo para condiciones de pago "
    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' una nueva condicion de pago
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewPayConditionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The payment terms editor is stored in _PayConditionsControl, which must be Nothing here.
        Debug.Assert(_PayConditionsControl Is Nothing)
        _Commands.PayConditionsCommands.New.Enabled = False
        _PayConditionsControl = New CondicionesPagoControl()
        _PayConditionsControl.Commands = _Commands
        _controlActual = "_PayConditionsControl"
        RedimensionarControlActual()
        ShowModalPanel(_PayConditionsControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nueva condicion de pago
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelPayConditionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling goes straight to ClosePayConditionsDialog, where the visibility check
        ' happens.
        Debug.Assert(Not _PayConditionsControl Is Nothing)
        ClosePayConditionsDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nueva condicion de pago
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClosePayConditionsDialog()
        ' If the control is not visible this returns before anything is restored, so the style,
        ' the New command and the field all keep their open-dialog state.
        If Not _PayConditionsControl.Visible Then Exit Sub
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.PayConditionsCommands.New.Enabled = True

        CloseModalPanel(_PayConditionsControl, eSlideSide.Left)

        ' After the panel closes, the editor is detached from _Commands, disposed and cleared.
        _PayConditionsControl.Commands = Nothing
        _PayConditionsControl.Dispose()
        _PayConditionsControl = Nothing

    End Sub


    Private Sub SavePayConditionsExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Save closes only on success, and the visibility check in the close method still applies.
        If _PayConditionsControl.Guardar Then
            ClosePayConditionsDialog()
        End If

    End Sub
#End Region

#Region " Cierre del dialogo para Empresas "

    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' una nueva Empresa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewEnterpriseExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The company editor follows the same single-instance rule.
        Debug.Assert(_EnterpriseControl Is Nothing)
        _Commands.EnterpriseCommands.New.Enabled = False
        _EnterpriseControl = New EmpresaNuevaControl()
        _EnterpriseControl.Commands = _Commands
        ' Of all the New handlers here, only this one sets an ID on its control before showing it,
        ' and it sets that ID to 0.
        _EnterpriseControl.empresaID = 0
        _controlActual = "_EnterpriseControl"
        RedimensionarControlActual()
        ShowModalPanel(_EnterpriseControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nueva Empresa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelEnterpriseExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the company editor without saving.
        Debug.Assert(Not _EnterpriseControl Is Nothing)
        CloseEnterpriseDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nueva Empresa
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseEnterpriseDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' Re-enables the company New command that NewEnterpriseExecuted turned off.
        _Commands.EnterpriseCommands.New.Enabled = True

        CloseModalPanel(_EnterpriseControl, eSlideSide.Left)

        ' The company editor is detached, disposed and cleared before the combo boxes are
        ' reloaded.
        _EnterpriseControl.Commands = Nothing
        _EnterpriseControl.Dispose()
        _EnterpriseControl = Nothing

        ' Both company buttons become usable again.
        bbEmpresaNueva.Enabled = True
        bbEmpresaEditar.Enabled = True


        ' A temporary clsEmpresas fills both company combo boxes so each shows the current list.
        ' The Finally block disposes it even if filling one of them throws.
        Dim emp As New clsEmpresas()
        Try
            emp.colocar_empresas(cbxEmpresa)
            emp.colocar_empresas(cbxEmpresaEnt)
        Finally
            If Not emp Is Nothing Then
                emp.Dispose()
            End If
        End Try
        ' After the combo boxes are refreshed, buscarEmpresa reloads the company view.
        buscarEmpresa()
    End Sub

    ''' <summary>
    ''' Graba la Empresa en la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveEnterpriseExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The company dialog closes only when Guardar succeeds.
        If _EnterpriseControl.Guardar Then
            CloseEnterpriseDialog()
        End If

    End Sub

#End Region

#Region "Metodos de pago"

    Private Sub NewMethodPayment(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The payment method editor is created only when none is open.
        Debug.Assert(_MethodPaymentControl Is Nothing)
        ' The New command switched off here is the one under PricesCommands, and
        ' CloseMethodPaymentDialog switches the same one back on.
        _Commands.PricesCommands.New.Enabled = False
        _MethodPaymentControl = New MetodosPagoControl()
        _MethodPaymentControl.Commands = _Commands
        _controlActual = "_MethodPaymentControl"
        RedimensionarControlActual()
        ShowModalPanel(_MethodPaymentControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nuevo metodo de pago
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelMethodPaymentExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the payment method editor without saving.
        Debug.Assert(Not _MethodPaymentControl Is Nothing)
        CloseMethodPaymentDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo metodo de pago
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseMethodPaymentDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.PricesCommands.New.Enabled = True

        CloseModalPanel(_MethodPaymentControl, eSlideSide.Left)

        ' The payment method editor is detached, disposed and set to Nothing.
        _MethodPaymentControl.Commands = Nothing
        _MethodPaymentControl.Dispose()
        _MethodPaymentControl = Nothing

    End Sub


    Private Sub SaveMethodPaymentExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog closes only when the payment method saves.
        If _MethodPaymentControl.Guardar Then
            CloseMethodPaymentDialog()
        End If

    End Sub

#End Region

#Region " Cierre del dialogo para nueva factura de entrada "

    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' una nueva factura
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewInvoiceExecutedEnt(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Before anything opens, the company chosen in cbxEmpresaEnt is checked.
        ' cumple_condiciones fills mensajeDeError with any missing data.
        Dim empresa As New clsEmpresas()
        Dim codigo As String = cbxEmpresaEnt.SelectedValue.ToString()
        empresa.cumple_condiciones(codigo, True)
        ' A non-empty mensajeDeError shows what is missing and leaves the method before any
        ' command or panel state changes.
        If Not empresa.mensajeDeError = "" Then
            MessageBoxes.Show("No ha configurado todos los datos necesarios para timbrar" & vbNewLine & empresa.mensajeDeError & vbNewLine & "Por favor inicie el asistente para configurar los datos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Debug.Assert(_InvoiceControl Is Nothing)
        _Commands.InvoiceCommandsEnt.New.Enabled = False
        ' The incoming invoice editor goes into _InvoiceControlEntradas, and _controlActual names
        ' that field for the resize.
        _InvoiceControlEntradas = New FacturaEntradaControl()
        _InvoiceControlEntradas.Commands = _Commands
        _controlActual = "_InvoiceControlEntradas"
        RedimensionarControlActual()
        ShowModalPanel(_InvoiceControlEntradas, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nueva factura
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelInvoiceExecutedEnt(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the incoming invoice editor without saving.
        Debug.Assert(Not _InvoiceControlEntradas Is Nothing)
        CloseInvoiceDialogEnt()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nueva factura
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseInvoiceDialogEnt()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        ' Re-enables the InvoiceCommandsEnt New command.
        _Commands.InvoiceCommandsEnt.New.Enabled = True

        CloseModalPanel(_InvoiceControlEntradas, eSlideSide.Left)

        ' The incoming invoice editor is detached, disposed and cleared.
        _InvoiceControlEntradas.Commands = Nothing
        _InvoiceControlEntradas.Dispose()
        _InvoiceControlEntradas = Nothing

    End Sub

    Private Sub SaveInvoiceExecutedEnt(ByVal sender As Object, ByVal e As System.EventArgs)
        ' After a successful save, the dialog closes first and then buscarentradasEnt(True)
        ' refreshes the incoming invoice list. A failed save does neither.
        If _InvoiceControlEntradas.Guardar() Then
            CloseInvoiceDialogEnt()
            buscarentradasEnt(True)
        End If
    End Sub

    ''' <summary>
    ''' Valida el XML de la factura seleccionada y abre un dialogo para una nueva factura.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewEditInvoiceExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The company code comes from obtener_codigo_sucursal_unica, not from a combo box.
        Dim empresa As New clsEmpresas()
        Dim invoiceControl As New clsEvlaFen()
        Dim codigo As String = empresa.obtener_codigo_sucursal_unica.ToString

        ' With no row selected in dgvComprobantes, the method does nothing at all.
        If Not dgvComprobantes.SelectedRows.Count = 0 Then
            ' The same completeness check as for incoming invoices; only an empty mensajeDeError
            ' lets the XML step go ahead.
            empresa.cumple_condiciones(codigo, True)
            If empresa.mensajeDeError = "" Then

                Dim InvoiceXML As String
                Dim ContenidoXML As String

                ' The stored XML is looked up by the company code plus the SERIE and FOLIO
                ' cells of the first selected row only.
                InvoiceXML = invoiceControl.obtener_xml_comprobante(codigo, dgvComprobantes.SelectedRows(0).Cells("SERIE").Value.ToString(), dgvComprobantes.SelectedRows(0).Cells("FOLIO").Value.ToString)

                ' An empty lookup result is not sent for validation and leaves ContenidoXML empty,
                ' which the next test treats the same as a passing validation.
                If Not InvoiceXML = "" Then
                    ' servicio_web_validar_xml_ returns text; an empty string means the XML
                    ' passed, and anything else is the error that is shown to the user.
                    ContenidoXML = invoiceControl.servicio_web_validar_xml_(InvoiceXML)
                Else
                    ContenidoXML = ""
                End If

                ' An empty validation result opens a FacturaControl in _InvoiceControl. This path
                ' toggles the InvoiceCommandsEnt New command and does not set _controlActual or
                ' call RedimensionarControlActual.
                If ContenidoXML = "" Then
                    Debug.Assert(_InvoiceControl Is Nothing)
                    _Commands.InvoiceCommandsEnt.New.Enabled = False

                    _InvoiceControl = New FacturaControl()
                    _InvoiceControl.Commands = _Commands
                    ShowModalPanel(_InvoiceControl, eSlideSide.Left)
                    If Not _StartControl.Visible Then
                        _StartControl.SlideOutButtonVisible = False
                    End If
                    CambioDeEstilo(False)
                Else
                    ' The validation text is appended to the message so the user sees why the XML
                    ' was rejected.
                    MessageBoxes.Show("El formato del XML no es válido." & vbCr & ContenidoXML, "XML incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                ' The message lists the missing configuration returned in mensajeDeError.
                MessageBoxes.Show("No ha configurado todos los datos necesarios para timbrar" & vbNewLine & empresa.mensajeDeError & vbNewLine & "Por favor inicie el asistente para configurar los datos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

    End Sub

#End Region

#Region " Cierre del dialogo de conectores "
    Private Sub NewConnectorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The connector editor is created only when none is open.
        Debug.Assert(_ConnectorControl Is Nothing)
        ' The connector New command stays off until CloseConnectorDialog runs.
        _Commands.ConnectorCommands.New.Enabled = False
        _ConnectorControl = New ConnectorControl()
        _ConnectorControl.Commands = _Commands
        _controlActual = "_ConnectorControl"
        RedimensionarControlActual()
        ShowModalPanel(_ConnectorControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub
    Private Sub CancelConnectorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the connector editor without saving.
        Debug.Assert(Not _ConnectorControl Is Nothing)
        CloseConnectorDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo conector
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseConnectorDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.ConnectorCommands.New.Enabled = True

        CloseModalPanel(_ConnectorControl, eSlideSide.Left)

        ' The connector editor is detached, disposed and cleared so it can be opened again.
        _ConnectorControl.Commands = Nothing
        _ConnectorControl.Dispose()
        _ConnectorControl = Nothing

    End Sub

    ''' <summary>
    ''' Graba el Conector en la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveConnectorExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Guardar(True) must succeed before the connector dialog closes.
        If _ConnectorControl.Guardar(True) Then
            CloseConnectorDialog()
        End If

    End Sub
#End Region

#Region " Cierre del dialogo de impresoras "
    Private Sub NewPrintersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The printers editor follows the same single-instance pattern.
        Debug.Assert(_PrintersControl Is Nothing)
        _Commands.PrintersCommands.New.Enabled = False
        _PrintersControl = New ImpresorasControl()
        _PrintersControl.Commands = _Commands
        _controlActual = "_PrintersControl"
        RedimensionarControlActual()
        ShowModalPanel(_PrintersControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub
    Private Sub CancelPrintersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the printers editor without saving.
        Debug.Assert(Not _PrintersControl Is Nothing)
        ClosePrintersDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de impresoras
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClosePrintersDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.PrintersCommands.New.Enabled = True

        CloseModalPanel(_PrintersControl, eSlideSide.Left)

        ' The printers editor is detached, disposed and cleared.
        _PrintersControl.Commands = Nothing
        _PrintersControl.Dispose()
        _PrintersControl = Nothing

    End Sub

    ''' <summary>
    ''' Graba la impresora en la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SavePrintersExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The printers dialog closes only when Guardar returns True.
        If _PrintersControl.Guardar Then
            ClosePrintersDialog()
        End If

    End Sub
#End Region

#Region " Cierre de dialogo de nuevo tipo producto "
    ''' <summary>
    ''' Crea un nuevo dialogo para un nuevo tipo de producto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewTypeProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The product type editor must not already be open.
        Debug.Assert(_TypeProductControl Is Nothing)
        _Commands.TypeProductCommands.New.Enabled = False
        _TypeProductControl = New TiposProductoControl()
        _TypeProductControl.Commands = _Commands
        _controlActual = "_TypeProductControl"
        RedimensionarControlActual()
        ShowModalPanel(_TypeProductControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre del form para nuevo tipo de producto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelTypeProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cancelling goes to CloseTypeProductDialog, which first checks that the control is
        ' visible.
        Debug.Assert(Not _TypeProductControl Is Nothing)
        CloseTypeProductDialog()

    End Sub
    ''' <summary>
    ''' Cierra el dialogo para nuevo tipo de producto
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseTypeProductDialog()
        ' When the control is not visible, closing stops here and leaves the editor, the style and
        ' the New command as they are.
        If Not _TypeProductControl.Visible Then Exit Sub
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.TypeProductCommands.New.Enabled = True

        CloseModalPanel(_TypeProductControl, eSlideSide.Left)

        ' The product type editor is detached from _Commands, disposed and set to Nothing.
        _TypeProductControl.Commands = Nothing
        _TypeProductControl.Dispose()
        _TypeProductControl = Nothing

    End Sub


    Private Sub SaveTypeProductExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog closes only when the product type saves.
        If _TypeProductControl.Guardar Then
            CloseTypeProductDialog()
        End If

    End Sub
#End Region

#Region " Cierre del dialogo del corte del dia "
    ''' <summary>
    ''' Crea un nuevo dialogo para
    ''' el corte del dia
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewCorteExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The daily cut editor is created only when _CorteControl is empty.
        Debug.Assert(_CorteControl Is Nothing)
        _Commands.CorteCommands.New.Enabled = False
        _CorteControl = New CorteControl()
        _CorteControl.Commands = _Commands
        _controlActual = "_CorteControl"
        RedimensionarControlActual()
        ShowModalPanel(_CorteControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)
    End Sub

    ''' <summary>
    ''' Cancela el cierre
    ''' del dialogo para el corte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelCorteExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling is the way this panel is closed from the handlers in this file.
        Debug.Assert(Not _CorteControl Is Nothing)
        CloseCorteDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de corte
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseCorteDialog()

        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.CorteCommands.New.Enabled = True

        CloseModalPanel(_CorteControl, eSlideSide.Left)

        ' The daily cut editor is detached, disposed and cleared so the next NewCorteExecuted
        ' passes its assert.
        _CorteControl.Commands = Nothing
        _CorteControl.Dispose()
        _CorteControl = Nothing

    End Sub
#End Region

#Region " Cierre del dialogo para leyendas "
    ''' <summary>
    ''' Crea un nuevo dialogo para leyendas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewLeyendasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        Debug.Assert(_LeyendasControl Is Nothing)
        _Commands.LeyendasCommands.New.Enabled = False
        ' The leyendas editor is a TiposCFDIControl instance kept in _LeyendasControl.
        _LeyendasControl = New TiposCFDIControl()
        _LeyendasControl.Commands = _Commands
        _controlActual = "_LeyendasControl"
        RedimensionarControlActual()
        ShowModalPanel(_LeyendasControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub


    Private Sub CancelLeyendasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' If the leyendas control is not visible, the cancel is ignored before the assert and the
        ' close.
        If _LeyendasControl.Visible = False Then Exit Sub
        Debug.Assert(Not _LeyendasControl Is Nothing)
        CloseLeyendasDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de leyendas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseLeyendasDialog()
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.LeyendasCommands.New.Enabled = True

        CloseModalPanel(_LeyendasControl, eSlideSide.Left)

        ' The leyendas editor is detached, disposed and cleared.
        _LeyendasControl.Commands = Nothing
        _LeyendasControl.Dispose()
        _LeyendasControl = Nothing

    End Sub


    Private Sub SaveLeyendasExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The leyendas dialog closes only when Guardar succeeds.
        If _LeyendasControl.Guardar Then
            CloseLeyendasDialog()
        End If

    End Sub

#End Region

#Region "Regimenes"

    Private Sub NewRegimesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The regimes editor is created only when none is open.
        Debug.Assert(_RegimesControl Is Nothing)
        _Commands.RegimesCommands.New.Enabled = False
        _RegimesControl = New RegimenesControl()
        _RegimesControl.Commands = _Commands
        _controlActual = "_RegimesControl"
        RedimensionarControlActual()
        ShowModalPanel(_RegimesControl, eSlideSide.Left)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If
        CambioDeEstilo(False)

    End Sub
    ''' <summary>
    ''' Cancela el cierre del dialogo
    ''' para nuevo regimen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelRegimesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Cancelling closes the regimes editor without saving.
        Debug.Assert(Not _RegimesControl Is Nothing)
        CloseRegimenesDialog()

    End Sub

    ''' <summary>
    ''' Cierra el dialogo de nuevo regimen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseRegimenesDialog()

        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.RegimesCommands.New.Enabled = True

        CloseModalPanel(_RegimesControl, eSlideSide.Left)

        ' The regimes editor is detached, disposed and set to Nothing for the next
        ' NewRegimesExecuted.
        _RegimesControl.Commands = Nothing
        _RegimesControl.Dispose()
        _RegimesControl = Nothing

    End Sub

    Private Sub SaveRegimesExecuted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The regimes dialog closes only when Guardar returns True.
        If _RegimesControl.Guardar Then
            CloseRegimenesDialog()
        End If

    End Sub

#End Region

#End Region

End Class

End Namespace
