Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates of the ServiceDORRILIA web reference (Service1.vb), in the layout the
' proxy generator writes them; the event arguments are in Reference.vb.
Namespace ServiceDORRILIA
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub Get_TicketCompletedEventHandler(ByVal sender As Object, ByVal e As Get_TicketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub Cancel_TicketCompletedEventHandler(ByVal sender As Object, ByVal e As Cancel_TicketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub Consultar_timbresCompletedEventHandler(ByVal sender As Object, ByVal e As Consultar_timbresCompletedEventArgs)
End Namespace
