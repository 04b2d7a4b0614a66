''' <summary>
''' Addresses the code held fixed, put behind application settings with the same defaults, so that the
''' configuration beside the exe (applicationSettings/Settings in MetroBill.exe.config) can point them at
''' the stand-in servers of stubs/Servidores on this machine.
''' </summary>
Partial Friend NotInheritable Class Settings

    ''' <summary>Stamping service of VB.Funciones.TimbrarCFDI (TimbradoRV.Timbrar.URLServicioDeTimbrado).</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/ws/service.asmx?WSDL")>  _
    Public ReadOnly Property URLServicioDeTimbrado() As String
        Get
            ' The value comes from applicationSettings in the exe's config file, or from the
            ' DefaultSettingValue when there is no entry. Being application-scoped, it cannot be
            ' set at runtime, and Save leaves it alone.
            Return CType(Me("URLServicioDeTimbrado"),String)
        End Get
    End Property

    ''' <summary>Stamp balance service asked by FacturaControl33.actualizar_folios.</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://folios.example/Ws_ticket_sac_real/service1.asmx")>  _
    Public ReadOnly Property URLFoliosTicketSacReal() As String
        Get
            ' Resolved the same way as URLServicioDeTimbrado. Only the config entry can change it.
            Return CType(Me("URLFoliosTicketSacReal"),String)
        End Get
    End Property

    ''' <summary>Stamp balance service asked by frmPrincipal.actualizar_folios.</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://folios.example/ws/consulta.asmx")>  _
    Public ReadOnly Property URLFoliosConsulta() As String
        Get
            ' This is a separate address from URLFoliosTicketSacReal and URLFoliosFolios. Each
            ' form that updates folios reads its own setting, so each can be redirected on its
            ' own.
            Return CType(Me("URLFoliosConsulta"),String)
        End Get
    End Property

    ''' <summary>Stamp balance service asked by FacturaControl.actualizar_folios.</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://folios.example/ws/folios.asmx")>  _
    Public ReadOnly Property URLFoliosFolios() As String
        Get
            ' Also read-only and taken from config or its default. Changing one folios URL leaves
            ' the other two untouched.
            Return CType(Me("URLFoliosFolios"),String)
        End Get
    End Property

    ''' <summary>Mail server of the free (LITE, TipoVersion 1) edition, clsSMTP.obtener_datos_empresa.</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("mail.correo.example")>  _
    Public ReadOnly Property ServidorSMTPLite() As String
        Get
            ' Only the host name, with no port. The port is the separate setting that follows.
            Return CType(Me("ServidorSMTPLite"),String)
        End Get
    End Property

    ''' <summary>
    ''' Port that goes with ServidorSMTPLite. The config stores it as text, which is converted to
    ''' Integer because of the property's type, so the entry must be a whole number.
    ''' </summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("587")>  _
    Public ReadOnly Property PuertoSMTPLite() As Integer
        Get
            ' Me returns Object, so CType unboxes the already converted Integer.
            Return CType(Me("PuertoSMTPLite"),Integer)
        End Get
    End Property

    ''' <summary>Mail server of the support tickets, SoporteControl.Enviar.</summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("smtp.mandrillapp.com")>  _
    Public ReadOnly Property ServidorSMTPSoporte() As String
        Get
            ' Host for support mail, independent of the LITE host, so the two can point at
            ' different servers.
            Return CType(Me("ServidorSMTPSoporte"),String)
        End Get
    End Property

    ''' <summary>
    ''' Port that goes with ServidorSMTPSoporte, with the same Integer rule as PuertoSMTPLite.
    ''' </summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("587")>  _
    Public ReadOnly Property PuertoSMTPSoporte() As Integer
        Get
            ' As for PuertoSMTPLite, the value comes back as Object and is unboxed to Integer
            ' here.
            Return CType(Me("PuertoSMTPSoporte"),Integer)
        End Get
    End Property
End Class
