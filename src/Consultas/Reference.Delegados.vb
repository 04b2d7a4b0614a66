Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Consultas
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarAcuseCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarAcuseCancelacionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarAcuseTimbradoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarAcuseTimbradoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCancelacionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCfdiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCfdiUuidClaveCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCfdiUuidClaveCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCfdiUuidCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCfdiUuidCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCfdisEmitidosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCfdisEmitidosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarCfdisEmitidosTextoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCfdisEmitidosTextoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarSaldoTimbresCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarSaldoTimbresCompletedEventArgs)
    
End Namespace

Namespace GeneraLic
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub BuscaLicenciaCompletedEventHandler(ByVal sender As Object, ByVal e As BuscaLicenciaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub GenLicGratuitaCompletedEventHandler(ByVal sender As Object, ByVal e As GenLicGratuitaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub RegLicFacturaCompletedEventHandler(ByVal sender As Object, ByVal e As RegLicFacturaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub RegLicGratuitaCompletedEventHandler(ByVal sender As Object, ByVal e As RegLicGratuitaCompletedEventArgs)
    
End Namespace

Namespace BelraBex
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub consultarmanifiestoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarmanifiestoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub subirmanifiestoCompletedEventHandler(ByVal sender As Object, ByVal e As subirmanifiestoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub subirmanifiestoappCompletedEventHandler(ByVal sender As Object, ByVal e As subirmanifiestoappCompletedEventArgs)
    
End Namespace
