Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()),Settings)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\FacturaE.mdb;Password=<pa" & _ 
        "ssword>;")>  _
    Public Property CadenaConexion() As String
        Get
            Return CType(Me("CadenaConexion"),String)
        End Get
        Set
            Me("CadenaConexion") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
    Public Property TipoConexion() As Integer
        Get
            Return CType(Me("TipoConexion"),Integer)
        End Get
        Set
            Me("TipoConexion") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property TipoDesarrollo() As Integer
        Get
            Return CType(Me("TipoDesarrollo"),Integer)
        End Get
        Set
            Me("TipoDesarrollo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property TipoVersion() As Integer
        Get
            Return CType(Me("TipoVersion"),Integer)
        End Get
        Set
            Me("TipoVersion") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property RFCEmisor() As String
        Get
            Return CType(Me("RFCEmisor"),String)
        End Get
        Set
            Me("RFCEmisor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property UsuarioCD() As String
        Get
            Return CType(Me("UsuarioCD"),String)
        End Get
        Set
            Me("UsuarioCD") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/DocuFielPacWebService/Service.asmx")>  _
    Public ReadOnly Property EvlaFen_WebReference_Service() As String
        Get
            Return CType(Me("EvlaFen_WebReference_Service"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.11/ws/service.asmx")>  _
    Public ReadOnly Property EvlaFen_WebReference1_Service() As String
        Get
            Return CType(Me("EvlaFen_WebReference1_Service"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property usuarioCFDI() As String
        Get
            Return CType(Me("usuarioCFDI"),String)
        End Get
        Set
            Me("usuarioCFDI") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property contrasenaCFDI() As String
        Get
            Return CType(Me("contrasenaCFDI"),String)
        End Get
        Set
            Me("contrasenaCFDI") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property nombreEmisor() As String
        Get
            Return CType(Me("nombreEmisor"),String)
        End Get
        Set
            Me("nombreEmisor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property FechaVencimiento() As String
        Get
            Return CType(Me("FechaVencimiento"),String)
        End Get
        Set
            Me("FechaVencimiento") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property FechaInicio() As String
        Get
            Return CType(Me("FechaInicio"),String)
        End Get
        Set
            Me("FechaInicio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Addons() As String
        Get
            Return CType(Me("Addons"),String)
        End Get
        Set
            Me("Addons") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ListaRFC() As Global.System.Data.DataTable
        Get
            Return CType(Me("ListaRFC"),Global.System.Data.DataTable)
        End Get
        Set
            Me("ListaRFC") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\FacturaE.mdb;Password=<pa" & _ 
        "ssword>;")>  _
    Public ReadOnly Property FacturaEConnectionString() As String
        Get
            Return CType(Me("FacturaEConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property UsuarioID() As Integer
        Get
            Return CType(Me("UsuarioID"),Integer)
        End Get
        Set
            Me("UsuarioID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("QuaviVel")>  _
    Public Property NombreProducto() As String
        Get
            Return CType(Me("NombreProducto"),String)
        End Get
        Set
            Me("NombreProducto") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("TASA_IVA:16|TASA_ISR_RET:10|TASA_IVA_RET:10.67|TASA_IVA_FLET:4.0|TASA_ISH:3|TASA_5MIL:0.5" & _ 
        "|TASA_IEPS:0|PLANTILLA_FACTURA:|DECIMALES_TOTAL:2|INCLUIR_IVA:False|INCLUIR_IEPS:Fa" & _ 
        "lse||INCLUIR_ISH:False|MOSTRAR_DIAS:False|MOSTRAR_ISH:False|MOSTRAR_5MIL:False|MO" & _ 
        "STRAR_PROPINA:False|AUTO_MAIL:False|AUTO_PDF:False|AUTO_IMPRIMIR:False|TICKET:Fa" & _ 
        "lse|IMPRESORA:False|ESTILO:Default|")>  _
    Public Property configuracionInvoice() As String
        Get
            Return CType(Me("configuracionInvoice"),String)
        End Get
        Set
            Me("configuracionInvoice") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://consultaqr.facturaelectronica.sat.gob.mx/ConsultaCFDIService.svc")>  _
    Public ReadOnly Property RV_Factura_Electronica_ConsultaSAT_ConsultaCFDIService() As String
        Get
            Return CType(Me("RV_Factura_Electronica_ConsultaSAT_ConsultaCFDIService"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
    Public Property NumDecimales() As Integer
        Get
            Return CType(Me("NumDecimales"),Integer)
        End Get
        Set
            Me("NumDecimales") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://services.example/Ws_BelraBex/service1.asmx")>  _
    Public ReadOnly Property TF_Facturas_BelraBex_Service() As String
        Get
            Return CType(Me("TF_Facturas_BelraBex_Service"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property CurrentMails() As Global.System.Collections.Specialized.StringCollection
        Get
            Return CType(Me("CurrentMails"),Global.System.Collections.Specialized.StringCollection)
        End Get
        Set
            Me("CurrentMails") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property EmpresaID() As Integer
        Get
            Return CType(Me("EmpresaID"),Integer)
        End Get
        Set
            Me("EmpresaID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property TicketViejo() As Boolean
        Get
            Return CType(Me("TicketViejo"),Boolean)
        End Get
        Set
            Me("TicketViejo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property Clicks() As String
        Get
            Return CType(Me("Clicks"),String)
        End Get
        Set
            Me("Clicks") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property EsPrimeraVez() As Boolean
        Get
            Return CType(Me("EsPrimeraVez"),Boolean)
        End Get
        Set
            Me("EsPrimeraVez") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/wsinternos/servicios.asmx")>  _
    Public ReadOnly Property RV_Factura_Electronica_wsInternos_Servicios() As String
        Get
            Return CType(Me("RV_Factura_Electronica_wsInternos_Servicios"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/rvltimbradopac/service1.asmx")>  _
    Public ReadOnly Property DORRILIA_Escritorio_Timbrado_Service1() As String
        Get
            Return CType(Me("DORRILIA_Escritorio_Timbrado_Service1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://services.example/wsconsultas/service1.asmx")>  _
    Public ReadOnly Property DORRILIA_Escritorio_Consultas_Service1() As String
        Get
            Return CType(Me("DORRILIA_Escritorio_Consultas_Service1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property PercepcionesDeduccionesActualizadas() As Boolean
        Get
            Return CType(Me("PercepcionesDeduccionesActualizadas"),Boolean)
        End Get
        Set
            Me("PercepcionesDeduccionesActualizadas") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Variables() As Global.System.Data.DataTable
        Get
            Return CType(Me("Variables"),Global.System.Data.DataTable)
        End Get
        Set
            Me("Variables") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property UsuarioPerfilID() As String
        Get
            Return CType(Me("UsuarioPerfilID"),String)
        End Get
        Set
            Me("UsuarioPerfilID") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/wsgeneralic/service1.asmx")>  _
    Public ReadOnly Property DORRILIA_Escritorio_GeneraLic_Service1() As String
        Get
            Return CType(Me("DORRILIA_Escritorio_GeneraLic_Service1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://tickets.example/Ws_ticket_sac_real/service1.asmx")>  _
    Public ReadOnly Property RV_Factura_Electronica_ServiceDORRILIA_Service1() As String
        Get
            Return CType(Me("RV_Factura_Electronica_ServiceDORRILIA_Service1"),String)
        End Get
    End Property
End Class

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Settings
            Get
                Return Global.Settings.Default
            End Get
        End Property
    End Module

    Friend NotInheritable Class MySettings
        Friend Shared ReadOnly Property [Default]() As Global.Settings
            Get
                Return Global.Settings.Default
            End Get
        End Property
    End Class
End Namespace
