Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Web reference to the SAT's public CFDI status service (ConsultaCFDIService.svc, SOAP 1.1),
' in the layout the proxy generator writes it; only the Consulta operation is used.
Namespace VerificaSAT
    
    ''' <summary>
    ''' Consulta sends the printed expression of a CFDI ("?re=...&amp;rr=...&amp;tt=...&amp;id=...") and
    ''' returns the SAT's Acuse. The endpoint comes from the settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IConsultaCFDIService", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaCFDIService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = Global.My.MySettings.Default.RV_Factura_Electronica_ConsultaSAT_ConsultaCFDIService
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IConsultaCFDIService/Consulta", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Consulta(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal expresionImpresa As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> Acuse
            Dim results() As Object = Me.Invoke("Consulta", New Object() {expresionImpresa})
            Return CType(results(0),Acuse)
        End Function
    End Class
    
    ''' <summary>
    ''' The SAT's answer; Estado is "Vigente", "Cancelado" or "No Encontrado".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Sat.Cfdi.Negocio.ConsultaCfdi.Servicio")>  _
    Public Class Acuse
        
        Private codigoEstatusField As String
        
        Private estadoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodigoEstatus() As String
            Get
                Return Me.codigoEstatusField
            End Get
            Set
                Me.codigoEstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
End Namespace
