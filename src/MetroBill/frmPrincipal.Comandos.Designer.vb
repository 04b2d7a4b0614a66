Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Namespace MetroBill
Public Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region " Prepare Main Form "

    ''' <summary>
    ''' Prepares main form
    ''' </summary>
    Private Sub PrepararComandos()

        _Commands = New MetroBillCommands()
        

        ' Commands specific to StartControl UI
        _Commands.ToggleStartControl = New Command(components)
        AddHandler _Commands.ToggleStartControl.Executed, AddressOf ToggleStartControlExecuted


        ' Clientes Commands
        _Commands.ClientCommands.New = New Command(components)
        AddHandler _Commands.ClientCommands.New.Executed, AddressOf NewClientExecuted
        _Commands.ClientCommands.Cancel = New Command(components)
        AddHandler _Commands.ClientCommands.Cancel.Executed, AddressOf CancelClientExecuted

        _Commands.ClientCommands.Save = New Command(components)
        AddHandler _Commands.ClientCommands.Save.Executed, AddressOf SaveClientExecuted

        'Proveedores Commands
        _Commands.ProveedoresCommands.New = New Command(components)
        AddHandler _Commands.ProveedoresCommands.New.Executed, AddressOf NewProveedorExecuted
        _Commands.ProveedoresCommands.Cancel = New Command(components)
        AddHandler _Commands.ProveedoresCommands.Cancel.Executed, AddressOf CancelProveedorExecuted

        _Commands.ProveedoresCommands.Save = New Command(components)
        AddHandler _Commands.ProveedoresCommands.Save.Executed, AddressOf SaveProveedorExecuted

        'Vendedores Commands
        _Commands.VendedoresCommands.New = New Command(components)
        AddHandler _Commands.VendedoresCommands.New.Executed, AddressOf NewVendedoresExecuted
        _Commands.VendedoresCommands.Cancel = New Command(components)
        AddHandler _Commands.VendedoresCommands.Cancel.Executed, AddressOf CancelVendedoresExecuted

        _Commands.VendedoresCommands.Save = New Command(components)
        AddHandler _Commands.VendedoresCommands.Save.Executed, AddressOf SaveVendedoresExecuted

        'Empresa Commands
        _Commands.EnterpriseCommands.New = New Command(components)
        AddHandler _Commands.EnterpriseCommands.New.Executed, AddressOf NewEnterpriseExecuted
        _Commands.EnterpriseCommands.Cancel = New Command(components)
        AddHandler _Commands.EnterpriseCommands.Cancel.Executed, AddressOf CancelEnterpriseExecuted

        _Commands.EnterpriseCommands.Save = New Command(components)
        AddHandler _Commands.EnterpriseCommands.Save.Executed, AddressOf SaveEnterpriseExecuted

        'Incapacidades Commands
        _Commands.IncapacidadesCommands.New = New Command(components)
        AddHandler _Commands.IncapacidadesCommands.New.Executed, AddressOf NewIncapacidadesExecuted
        _Commands.IncapacidadesCommands.Cancel = New Command(components)
        AddHandler _Commands.IncapacidadesCommands.Cancel.Executed, AddressOf CancelIncapacidadesExecuted

        _Commands.IncapacidadesCommands.Save = New Command(components)
        AddHandler _Commands.IncapacidadesCommands.Save.Executed, AddressOf SaveIncapacidadesExecuted

        _Commands.DepartamentosCommands.New = New Command(components)
        AddHandler _Commands.DepartamentosCommands.New.Executed, AddressOf NewDepartamentosExecuted
        _Commands.DepartamentosCommands.Cancel = New Command(components)
        AddHandler _Commands.DepartamentosCommands.Cancel.Executed, AddressOf CancelDepartamentosExecuted

        _Commands.DepartamentosCommands.Save = New Command(components)
        AddHandler _Commands.DepartamentosCommands.Save.Executed, AddressOf SaveDepartamentosExecuted

        _Commands.InvoiceCommandsEnt.New = New Command(components)
        AddHandler _Commands.InvoiceCommandsEnt.New.Executed, AddressOf NewInvoiceExecutedEnt
        _Commands.InvoiceCommandsEnt.Cancel = New Command(components)
        AddHandler _Commands.InvoiceCommandsEnt.Cancel.Executed, AddressOf CancelInvoiceExecutedEnt

        _Commands.InvoiceCommandsEnt.Save = New Command(components)
        AddHandler _Commands.InvoiceCommandsEnt.Save.Executed, AddressOf SaveInvoiceExecutedEnt


        _Commands.EditInvoiceCommands.New = New Command(components)
        AddHandler _Commands.EditInvoiceCommands.New.Executed, AddressOf NewEditInvoiceExecuted
        _Commands.EditInvoiceCommands.Cancel = New Command(components)
        AddHandler _Commands.EditInvoiceCommands.Cancel.Executed, AddressOf CancelInvoiceExecuted

        _Commands.EditInvoiceCommands.Save = New Command(components)
        AddHandler _Commands.EditInvoiceCommands.Save.Executed, AddressOf SaveInvoiceExecuted


        _Commands.EmpleadosCommands.New = New Command(components)
        AddHandler _Commands.EmpleadosCommands.New.Executed, AddressOf NewEmpleadosExecuted
        _Commands.EmpleadosCommands.Cancel = New Command(components)
        AddHandler _Commands.EmpleadosCommands.Cancel.Executed, AddressOf CancelEmpleadosExecuted

        _Commands.EmpleadosCommands.Save = New Command(components)
        AddHandler _Commands.EmpleadosCommands.Save.Executed, AddressOf SaveEmpleadosExecuted

        _Commands.InvoiceCommands.New = New Command(components)
        AddHandler _Commands.InvoiceCommands.New.Executed, AddressOf NewInvoiceExecuted
        _Commands.InvoiceCommands.Cancel = New Command(components)
        AddHandler _Commands.InvoiceCommands.Cancel.Executed, AddressOf CancelInvoiceExecuted

        _Commands.InvoiceCommands.Save = New Command(components)
        AddHandler _Commands.InvoiceCommands.Save.Executed, AddressOf SaveInvoiceExecuted



        _Commands.NewInvoive33Commands.New = New Command(components)
        AddHandler _Commands.NewInvoive33Commands.New.Executed, AddressOf NewInvoiceExecuted33
        _Commands.NewInvoive33Commands.Cancel = New Command(components)
        AddHandler _Commands.NewInvoive33Commands.Cancel.Executed, AddressOf CancelInvoiceExecuted33

        _Commands.NewInvoive33Commands.Save = New Command(components)
        AddHandler _Commands.NewInvoive33Commands.Save.Executed, AddressOf SaveInvoiceExecuted33


        _Commands.UnidadesMedidaCommands.New = New Command(components)
        AddHandler _Commands.UnidadesMedidaCommands.New.Executed, AddressOf NewUnidadesMedidaExecuted
        _Commands.UnidadesMedidaCommands.Cancel = New Command(components)
        AddHandler _Commands.UnidadesMedidaCommands.Cancel.Executed, AddressOf CancelUnidadesMedidaExecuted

        _Commands.UnidadesMedidaCommands.Save = New Command(components)
        AddHandler _Commands.UnidadesMedidaCommands.Save.Executed, AddressOf SaveUnidadesMedidaExecuted


        _Commands.SMTPCommands.New = New Command(components)
        AddHandler _Commands.SMTPCommands.New.Executed, AddressOf NewSMTPExecuted
        _Commands.SMTPCommands.Cancel = New Command(components)
        AddHandler _Commands.SMTPCommands.Cancel.Executed, AddressOf CancelSMTPExecuted

        _Commands.SMTPCommands.Save = New Command(components)
        AddHandler _Commands.SMTPCommands.Save.Executed, AddressOf SaveSMTPExecuted

        _Commands.SupportTicketCommands.New = New Command(components)
        AddHandler _Commands.SupportTicketCommands.New.Executed, AddressOf NewSupportTicketExecuted
        _Commands.SupportTicketCommands.Cancel = New Command(components)
        AddHandler _Commands.SupportTicketCommands.Cancel.Executed, AddressOf CancelSupportTicketExecuted

        _Commands.SupportTicketCommands.Save = New Command(components)
        AddHandler _Commands.SupportTicketCommands.Save.Executed, AddressOf SaveSupportTicketExecuted

        _Commands.UsersCommands.New = New Command(components)
        AddHandler _Commands.UsersCommands.New.Executed, AddressOf NewUsersExecuted
        _Commands.UsersCommands.Cancel = New Command(components)
        AddHandler _Commands.UsersCommands.Cancel.Executed, AddressOf CancelUsersExecuted

        _Commands.UsersCommands.Save = New Command(components)
        AddHandler _Commands.UsersCommands.Save.Executed, AddressOf SaveUsersExecuted

        _Commands.ImportBDCommands.New = New Command(components)
        AddHandler _Commands.ImportBDCommands.New.Executed, AddressOf NewImportBDExecuted
        _Commands.ImportBDCommands.Cancel = New Command(components)
        AddHandler _Commands.ImportBDCommands.Cancel.Executed, AddressOf CancelImportBDExecuted

        _Commands.ImportBDCommands.Save = New Command(components)
        AddHandler _Commands.ImportBDCommands.Save.Executed, AddressOf SaveImportBDExecuted

        _Commands.ImportacionXmlsCommands.New = New Command(components)
        AddHandler _Commands.ImportacionXmlsCommands.New.Executed, AddressOf NewImportacionXmlsExecuted
        _Commands.ImportacionXmlsCommands.Cancel = New Command(components)
        AddHandler _Commands.ImportacionXmlsCommands.Cancel.Executed, AddressOf CancelImportacionXmlsExecuted


        _Commands.PermissionsCommands.New = New Command(components)
        AddHandler _Commands.PermissionsCommands.New.Executed, AddressOf NewPermissionsExecuted
        _Commands.PermissionsCommands.Cancel = New Command(components)
        AddHandler _Commands.PermissionsCommands.Cancel.Executed, AddressOf CancelPermissionsExecuted

        _Commands.PermissionsCommands.Save = New Command(components)
        AddHandler _Commands.PermissionsCommands.Save.Executed, AddressOf SavePermissionsExecuted

        _Commands.ScriptCommands.New = New Command(components)
        AddHandler _Commands.ScriptCommands.New.Executed, AddressOf NewScriptExecuted
        _Commands.ScriptCommands.Cancel = New Command(components)
        AddHandler _Commands.ScriptCommands.Cancel.Executed, AddressOf CancelScriptExecuted

        _Commands.DeduccionesCommands.New = New Command(components)
        AddHandler _Commands.DeduccionesCommands.New.Executed, AddressOf NewDeduccionesExecuted
        _Commands.DeduccionesCommands.Cancel = New Command(components)
        AddHandler _Commands.DeduccionesCommands.Cancel.Executed, AddressOf CancelDeduccionesExecuted

        _Commands.DeduccionesCommands.Save = New Command(components)
        AddHandler _Commands.DeduccionesCommands.Save.Executed, AddressOf SaveDeduccionesExecuted

        _Commands.ConnectorCommands.New = New Command(components)
        AddHandler _Commands.ConnectorCommands.New.Executed, AddressOf NewConnectorExecuted
        _Commands.ConnectorCommands.Cancel = New Command(components)
        AddHandler _Commands.ConnectorCommands.Cancel.Executed, AddressOf CancelConnectorExecuted

        _Commands.ConnectorCommands.Save = New Command(components)
        AddHandler _Commands.ConnectorCommands.Save.Executed, AddressOf SaveConnectorExecuted

        _Commands.PuestosCommands.New = New Command(components)
        AddHandler _Commands.PuestosCommands.New.Executed, AddressOf NewPuestosExecuted
        _Commands.PuestosCommands.Cancel = New Command(components)
        AddHandler _Commands.PuestosCommands.Cancel.Executed, AddressOf CancelPuestosExecuted

        _Commands.PuestosCommands.Save = New Command(components)
        AddHandler _Commands.PuestosCommands.Save.Executed, AddressOf SavePuestosExecuted

        _Commands.RegimenEmpleadoCommands.New = New Command(components)
        AddHandler _Commands.RegimenEmpleadoCommands.New.Executed, AddressOf NewRegimenEmpleadoExecuted
        _Commands.RegimenEmpleadoCommands.Cancel = New Command(components)
        AddHandler _Commands.RegimenEmpleadoCommands.Cancel.Executed, AddressOf CancelRegimenEmpleadoExecuted

        _Commands.RegimenEmpleadoCommands.Save = New Command(components)
        AddHandler _Commands.RegimenEmpleadoCommands.Save.Executed, AddressOf SaveRegimenEmpleadoExecuted

        _Commands.PrintersCommands.New = New Command(components)
        AddHandler _Commands.PrintersCommands.New.Executed, AddressOf NewPrintersExecuted
        _Commands.PrintersCommands.Cancel = New Command(components)
        AddHandler _Commands.PrintersCommands.Cancel.Executed, AddressOf CancelPrintersExecuted

        _Commands.PrintersCommands.Save = New Command(components)
        AddHandler _Commands.PrintersCommands.Save.Executed, AddressOf SavePrintersExecuted

        _Commands.ContabilidadCommands.New = New Command(components)
        AddHandler _Commands.ContabilidadCommands.New.Executed, AddressOf NewContabilidadExecuted
        _Commands.ContabilidadCommands.Cancel = New Command(components)
        AddHandler _Commands.ContabilidadCommands.Cancel.Executed, AddressOf CancelContabilidadExecuted

        _Commands.ContabilidadCommands.Save = New Command(components)
        AddHandler _Commands.ContabilidadCommands.Save.Executed, AddressOf SaveContabilidadExecuted


        _Commands.ProductCommands.New = New Command(components)
        AddHandler _Commands.ProductCommands.New.Executed, AddressOf NewProductExecuted
        _Commands.ProductCommands.Cancel = New Command(components)
        AddHandler _Commands.ProductCommands.Cancel.Executed, AddressOf CancelProductExecuted

        _Commands.ProductCommands.Save = New Command(components)
        AddHandler _Commands.ProductCommands.Save.Executed, AddressOf SaveProductExecuted

        _Commands.MethodPaymentCommands.New = New Command(components)
        AddHandler _Commands.MethodPaymentCommands.New.Executed, AddressOf NewMethodPayment
        _Commands.MethodPaymentCommands.Cancel = New Command(components)
        AddHandler _Commands.MethodPaymentCommands.Cancel.Executed, AddressOf CancelMethodPaymentExecuted

        _Commands.MethodPaymentCommands.Save = New Command(components)
        AddHandler _Commands.MethodPaymentCommands.Save.Executed, AddressOf SaveMethodPaymentExecuted


        _Commands.CorteCommands.New = New Command(components)
        AddHandler _Commands.CorteCommands.New.Executed, AddressOf NewCorteExecuted
        _Commands.CorteCommands.Cancel = New Command(components)
        AddHandler _Commands.CorteCommands.Cancel.Executed, AddressOf CancelCorteExecuted

        _Commands.LeyendasCommands.New = New Command(components)
        AddHandler _Commands.LeyendasCommands.New.Executed, AddressOf NewLeyendasExecuted
        _Commands.LeyendasCommands.Cancel = New Command(components)
        AddHandler _Commands.LeyendasCommands.Cancel.Executed, AddressOf CancelLeyendasExecuted

        _Commands.LeyendasCommands.Save = New Command(components)
        AddHandler _Commands.LeyendasCommands.Save.Executed, AddressOf SaveLeyendasExecuted


        _Commands.RegimesCommands.New = New Command(components)
        AddHandler _Commands.RegimesCommands.New.Executed, AddressOf NewRegimesExecuted
        _Commands.RegimesCommands.Cancel = New Command(components)
        AddHandler _Commands.RegimesCommands.Cancel.Executed, AddressOf CancelRegimesExecuted

        _Commands.RegimesCommands.Save = New Command(components)
        AddHandler _Commands.RegimesCommands.Save.Executed, AddressOf SaveRegimesExecuted


        _Commands.TypeProductCommands.New = New Command(components)
        AddHandler _Commands.TypeProductCommands.New.Executed, AddressOf NewTypeProductExecuted
        _Commands.TypeProductCommands.Cancel = New Command(components)
        AddHandler _Commands.TypeProductCommands.Cancel.Executed, AddressOf CancelTypeProductExecuted

        _Commands.TypeProductCommands.Save = New Command(components)
        AddHandler _Commands.TypeProductCommands.Save.Executed, AddressOf SaveTypeProductExecuted


        _Commands.TypeProductCommands.New = New Command(components)
        AddHandler _Commands.TypeProductCommands.New.Executed, AddressOf NewTypeProductExecuted
        _Commands.TypeProductCommands.Cancel = New Command(components)
        AddHandler _Commands.TypeProductCommands.Cancel.Executed, AddressOf CancelTypeProductExecuted

        _Commands.TypeProductCommands.Save = New Command(components)
        AddHandler _Commands.TypeProductCommands.Save.Executed, AddressOf SaveTypeProductExecuted


        _Commands.PayConditionsCommands.New = New Command(components)
        AddHandler _Commands.PayConditionsCommands.New.Executed, AddressOf NewPayConditionsExecuted
        _Commands.PayConditionsCommands.Cancel = New Command(components)
        AddHandler _Commands.PayConditionsCommands.Cancel.Executed, AddressOf CancelPayConditionsExecuted

        _Commands.PayConditionsCommands.Save = New Command(components)
        AddHandler _Commands.PayConditionsCommands.Save.Executed, AddressOf SavePayConditionsExecuted

        _Commands.LicenseCommands.New = New Command(components)
        AddHandler _Commands.LicenseCommands.New.Executed, AddressOf NewLicensetExecuted
        _Commands.LicenseCommands.Cancel = New Command(components)
        AddHandler _Commands.LicenseCommands.Cancel.Executed, AddressOf CancelLicenseExecuted


        _Commands.ConstructoresCommands.New = New Command(components)
        AddHandler _Commands.ConstructoresCommands.New.Executed, AddressOf NewConstructoresExecuted
        _Commands.ConstructoresCommands.Cancel = New Command(components)
        AddHandler _Commands.ConstructoresCommands.Cancel.Executed, AddressOf CancelConstructoresExecuted

        _Commands.ConstructoresCommands.Save = New Command(components)
        AddHandler _Commands.ConstructoresCommands.Save.Executed, AddressOf SaveConstructoresExecuted

        _Commands.PricesCommands.New = New Command(components)
        AddHandler _Commands.PricesCommands.New.Executed, AddressOf NewPricesExecuted
        _Commands.PricesCommands.Cancel = New Command(components)
        AddHandler _Commands.PricesCommands.Cancel.Executed, AddressOf CancelPricesExecuted

        _Commands.PricesCommands.Save = New Command(components)
        AddHandler _Commands.PricesCommands.Save.Executed, AddressOf SavePricesExecuted

        _Commands.JornadasCommands.New = New Command(components)
        AddHandler _Commands.JornadasCommands.New.Executed, AddressOf NewJornadasExecuted
        _Commands.JornadasCommands.Cancel = New Command(components)
        AddHandler _Commands.JornadasCommands.Cancel.Executed, AddressOf CancelJornadasExecuted

        _Commands.JornadasCommands.Save = New Command(components)
        AddHandler _Commands.JornadasCommands.Save.Executed, AddressOf SaveJornadasExecuted


        _Commands.PeriodicidadCommands.New = New Command(components)
        AddHandler _Commands.PeriodicidadCommands.New.Executed, AddressOf NewPeriodicidadExecuted
        _Commands.PeriodicidadCommands.Cancel = New Command(components)
        AddHandler _Commands.PeriodicidadCommands.Cancel.Executed, AddressOf CancelPeriodicidadExecuted

        _Commands.PeriodicidadCommands.Save = New Command(components)
        AddHandler _Commands.PeriodicidadCommands.Save.Executed, AddressOf SavePeriodicidadExecuted

        _Commands.CartaPorteCommands.New = New Command(components)
        AddHandler _Commands.CartaPorteCommands.New.Executed, AddressOf NewCartaPorteExecuted
        _Commands.CartaPorteCommands.Cancel = New Command(components)
        AddHandler _Commands.CartaPorteCommands.Cancel.Executed, AddressOf CancelCartaPorteExecuted

        _Commands.CartaPorteCommands.Save = New Command(components)
        AddHandler _Commands.CartaPorteCommands.Save.Executed, AddressOf SaveCartaPorteExecuted


        _Commands.BancosCommands.New = New Command(components)
        AddHandler _Commands.BancosCommands.New.Executed, AddressOf NewBancosExecuted
        _Commands.BancosCommands.Cancel = New Command(components)
        AddHandler _Commands.BancosCommands.Cancel.Executed, AddressOf CancelBancosExecuted

        _Commands.BancosCommands.Save = New Command(components)
        AddHandler _Commands.BancosCommands.Save.Executed, AddressOf SaveBancosExecuted


        _Commands.PercepcionesCommands.New = New Command(components)
        AddHandler _Commands.PercepcionesCommands.New.Executed, AddressOf NewPercepcionesExecuted
        _Commands.PercepcionesCommands.Cancel = New Command(components)
        AddHandler _Commands.PercepcionesCommands.Cancel.Executed, AddressOf CancelPercepcionesExecuted

        _Commands.PercepcionesCommands.Save = New Command(components)
        AddHandler _Commands.PercepcionesCommands.Save.Executed, AddressOf SavePercepcionesExecuted


        _Commands.OtrospagosCommands.New = New Command(components)
        AddHandler _Commands.OtrospagosCommands.New.Executed, AddressOf NewOtrospagosExecuted
        _Commands.OtrospagosCommands.Cancel = New Command(components)
        AddHandler _Commands.OtrospagosCommands.Cancel.Executed, AddressOf CancelOtrospagosExecuted

        _Commands.OtrospagosCommands.Save = New Command(components)
        AddHandler _Commands.OtrospagosCommands.Save.Executed, AddressOf SaveOtrospagosExecuted


        _Commands.GenerarNominaCommands.New = New Command(components)
        AddHandler _Commands.GenerarNominaCommands.New.Executed, AddressOf NewGenerarNominaExecuted
        _Commands.GenerarNominaCommands.Cancel = New Command(components)
        AddHandler _Commands.GenerarNominaCommands.Cancel.Executed, AddressOf CancelGenerarNominaExecuted

        _Commands.GenerarNominaCommands.Save = New Command(components)
        AddHandler _Commands.GenerarNominaCommands.Save.Executed, AddressOf SaveGenerarNominaExecuted

        _Commands.WizardCommands.New = New Command(components)
        AddHandler _Commands.WizardCommands.New.Executed, AddressOf NewWizardExecuted
        _Commands.WizardCommands.Cancel = New Command(components)
        AddHandler _Commands.WizardCommands.Cancel.Executed, AddressOf CancelWizardExecuted

        _Commands.WizardCommands.Save = New Command(components)
        AddHandler _Commands.WizardCommands.Save.Executed, AddressOf SaveWizardExecuted

        _Commands.ManualCommands.New = New Command(components)
        AddHandler _Commands.ManualCommands.New.Executed, AddressOf NewManualExecuted

        _Commands.VideoCommands.New = New Command(components)
        AddHandler _Commands.VideoCommands.New.Executed, AddressOf NewVideoExecuted

        _Commands.LoginCommands.New = New Command(components)
        AddHandler _Commands.LoginCommands.New.Executed, AddressOf NewLoginExecuted
        _Commands.LoginCommands.Cancel = New Command(components)
        AddHandler _Commands.LoginCommands.Cancel.Executed, AddressOf CancelLoginExecuted

        _Commands.LoginCommands.Save = New Command(components)
        AddHandler _Commands.LoginCommands.Save.Executed, AddressOf SaveLoginExecuted

        _Commands.ProfilesCommands.New = New Command(components)
        AddHandler _Commands.ProfilesCommands.New.Executed, AddressOf NewProfilesExecuted
        _Commands.ProfilesCommands.Cancel = New Command(components)
        AddHandler _Commands.ProfilesCommands.Cancel.Executed, AddressOf CancelProfilesExecuted

        _Commands.ProfilesCommands.Save = New Command(components)
        AddHandler _Commands.ProfilesCommands.Save.Executed, AddressOf SaveProfilesExecuted

        _Commands.ImpuestosLocalesCommands.New = New Command(components)
        AddHandler _Commands.ImpuestosLocalesCommands.New.Executed, AddressOf NewImpuestosLocalesExecuted
        _Commands.ImpuestosLocalesCommands.Cancel = New Command(components)
        AddHandler _Commands.ImpuestosLocalesCommands.Cancel.Executed, AddressOf CancelImpuestosLocalesExecuted

        _Commands.ImpuestosLocalesCommands.Save = New Command(components)
        AddHandler _Commands.ImpuestosLocalesCommands.Save.Executed, AddressOf SaveImpuestosLocalesExecuted


        _Commands.POSCommands.New = New Command(components)
        AddHandler _Commands.POSCommands.New.Executed, AddressOf NewPOSExecuted

        ' Commands with different names and handlers
        _Commands.ChangeMetroTheme = New Command(components, AddressOf ChangeMetroThemeExecuted)
        _Commands.NotImplemented = New Command(components, AddressOf NotImplementedExecuted)

        ' Command with different name
        _Commands.DevComponents = New Command(components, AddressOf DevComponentsExecuted)

        _Commands.GettingStartedCommand = New Command(components, AddressOf GettingStartedExecuted)

    End Sub


#End Region

End Class
End Namespace
