Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates of the wsInternos web reference (Reference.vb), in the layout the proxy
' generator writes them.
Namespace wsInternos
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub consultarSmtpCompletedEventHandler(ByVal sender As Object, ByVal e As consultarSmtpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub consultarCodigoPostalCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigoPostalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub generarRegistrarLicenciaGratuitaCompletedEventHandler(ByVal sender As Object, ByVal e As generarRegistrarLicenciaGratuitaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub obtenerCuentaDORRILIACompletedEventHandler(ByVal sender As Object, ByVal e As obtenerCuentaDORRILIACompletedEventArgs)
End Namespace
