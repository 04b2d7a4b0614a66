' Client proxy for a SOAP web service that runs query operations such as ConsultarCfdiUuid,
' ConsultarSaldoTimbres and ConsultarCfdisEmitidos, each taking account credentials and lookup
' values as strings. Each operation comes in three forms: a blocking function that calls Invoke
' and casts the first result; a pair of Async overloads that start InvokeAsync; and a private
' completion handler that turns the outcome into the matching Completed event. The endpoint URL
' comes from application settings in the constructor. The Url and UseDefaultCredentials properties
' share a flag so that default credentials switched on for a localhost endpoint are switched off
' again when the URL moves elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Consultas

    ''' <summary>
    ''' The binding attribute ties every SOAP method below to the Service1Soap binding, and
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them, so
    ''' breakpoints belong in calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for the asynchronous form of this operation; it stays Nothing until
        ''' the first Async call creates it, and that one delegate is then reused for every later
        ''' call on this instance.
        ''' </summary>
        Private ConsultarCfdiUuidOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarAcuseCancelacionOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarAcuseTimbradoOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarSaldoTimbresOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarCfdiOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarCfdiUuidClaveOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarCancelacionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Same lazy callback pattern, for the operation whose result is a DataTable instead of a
        ''' response object.
        ''' </summary>
        Private ConsultarCfdisEmitidosOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultarCfdisEmitidosTextoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as the caller's own choice; the Url setter
        ''' reads it to decide whether it may turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Builds a proxy aimed at the configured endpoint; credentials are switched on
        ''' automatically only when that endpoint is a localhost address on a port of 1024 or above.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter below, not straight to the
            ' base property, so the credential check there also runs during construction.
            Me.Url = Global.My.MySettings.Default.DORRILIA_Escritorio_Consultas_Service1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials setter, which sets the
                ' explicit flag to true as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the property assignment above: it clears the flag that the
                ' setter just set, marking the credentials as automatic so that a later switch to
                ' a remote URL can turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint leaves UseDefaultCredentials at the base default, and the
                ' flag is set so that later URL changes never touch credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo credentials that were
        ''' switched on automatically for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were never
                ' set by the caller, and the new URL is not local. For example, moving from a
                ' localhost port 8080 address to a remote host turns them off; moving between two
                ' localhost addresses leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above has to read MyBase.Url before this line replaces it, because it
                ' compares the old endpoint with the new one.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property so that any assignment by outside code is remembered as
        ''' explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the Url setter never changes credentials again for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised from the private completion handler when ConsultarCfdiUuidAsync finishes; the
        ''' arguments carry the results, any error, the cancelled flag and the caller's userState.
        ''' Each Completed event below follows the same pattern for its own operation.
        ''' </summary>
        Public Event ConsultarCfdiUuidCompleted As ConsultarCfdiUuidCompletedEventHandler

        Public Event ConsultarAcuseCancelacionCompleted As ConsultarAcuseCancelacionCompletedEventHandler

        Public Event ConsultarAcuseTimbradoCompleted As ConsultarAcuseTimbradoCompletedEventHandler

        Public Event ConsultarSaldoTimbresCompleted As ConsultarSaldoTimbresCompletedEventHandler

        Public Event ConsultarCfdiCompleted As ConsultarCfdiCompletedEventHandler

        Public Event ConsultarCfdiUuidClaveCompleted As ConsultarCfdiUuidClaveCompletedEventHandler

        Public Event ConsultarCancelacionCompleted As ConsultarCancelacionCompletedEventHandler

        Public Event ConsultarCfdisEmitidosCompleted As ConsultarCfdisEmitidosCompletedEventHandler

        Public Event ConsultarCfdisEmitidosTextoCompleted As ConsultarCfdisEmitidosTextoCompletedEventHandler

        ''' <summary>
        ''' The SOAP action and namespaces in this attribute must match the service contract
        ''' exactly, because the request element name and namespace come from them in the wrapped
        ''' literal style.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCfdiUuid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCfdiUuid(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String) As resp_Consulta_CFDI
            ' Invoke sends the values in array order as the request's child elements, so the array
            ' must list the parameters in the order the service expects; a SOAP fault or transport
            ' error comes back as an exception here.
            Dim results() As Object = Me.Invoke("ConsultarCfdiUuid", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision})
            ' The reply holds one return value at index zero; the cast yields Nothing if the
            ' response carried no result element.
            Return CType(results(0),resp_Consulta_CFDI)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as userState; with that overload the caller has
        ''' no token to pass to CancelAsync for this call.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiUuidAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String)
            Me.ConsultarCfdiUuidAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision, Nothing)
        End Sub

        ''' <summary>
        ''' Returns at once; the outcome arrives later through ConsultarCfdiUuidCompleted. The
        ''' userState value goes into the event arguments, and the same value identifies the call to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiUuidAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String, ByVal userState As Object)
            ' Creating the delegate only once avoids a new allocation on every call.
            If (Me.ConsultarCfdiUuidOperationCompleted Is Nothing) Then
                Me.ConsultarCfdiUuidOperationCompleted = AddressOf Me.OnConsultarCfdiUuidOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCfdiUuid", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision}, Me.ConsultarCfdiUuidOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs through the callback that InvokeAsync was given, after the request has finished,
        ''' failed or been cancelled.
        ''' </summary>
        Private Sub OnConsultarCfdiUuidOperationCompleted(ByVal arg As Object)
            ' ConsultarCfdiUuidCompletedEvent is the implicit delegate field behind the event, and
            ' it is Nothing when no handler is attached, so the result is simply dropped when
            ' nobody has subscribed.
            If (Not (Me.ConsultarCfdiUuidCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes its InvokeCompletedEventArgs to this callback, so the
                ' cast matches the object that arrives here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCfdiUuidCompleted(Me, New ConsultarCfdiUuidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same wrapped literal SOAP call as ConsultarCfdiUuid with the same five inputs, but the
        ''' reply is deserialized as resp_Acuse instead of resp_Consulta_CFDI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarAcuseCancelacion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarAcuseCancelacion(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String) As resp_Acuse
            Dim results() As Object = Me.Invoke("ConsultarAcuseCancelacion", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision})
            Return CType(results(0),resp_Acuse)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarAcuseCancelacionAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String)
            Me.ConsultarAcuseCancelacionAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the acknowledgement query without blocking; the result comes through
        ''' ConsultarAcuseCancelacionCompleted.
        ''' </summary>
        Public Overloads Sub ConsultarAcuseCancelacionAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String, ByVal userState As Object)
            If (Me.ConsultarAcuseCancelacionOperationCompleted Is Nothing) Then
                Me.ConsultarAcuseCancelacionOperationCompleted = AddressOf Me.OnConsultarAcuseCancelacionOperationCompleted
            End If
            Me.InvokeAsync("ConsultarAcuseCancelacion", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision}, Me.ConsultarAcuseCancelacionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the event only when a handler is attached, wrapping results, error, cancellation
        ''' and userState.
        ''' </summary>
        Private Sub OnConsultarAcuseCancelacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarAcuseCancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarAcuseCancelacionCompleted(Me, New ConsultarAcuseCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same inputs and returns the same resp_Acuse type as ConsultarAcuseCancelacion;
        ''' only the SOAP action and operation name differ, so the two must not be swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarAcuseTimbrado", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarAcuseTimbrado(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String) As resp_Acuse
            Dim results() As Object = Me.Invoke("ConsultarAcuseTimbrado", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision})
            Return CType(results(0),resp_Acuse)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarAcuseTimbradoAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String)
            Me.ConsultarAcuseTimbradoAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback field and event, so completions of this operation never appear on
        ''' the cancellation acknowledgement event.
        ''' </summary>
        Public Overloads Sub ConsultarAcuseTimbradoAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal FechaEmision As String, ByVal userState As Object)
            If (Me.ConsultarAcuseTimbradoOperationCompleted Is Nothing) Then
                Me.ConsultarAcuseTimbradoOperationCompleted = AddressOf Me.OnConsultarAcuseTimbradoOperationCompleted
            End If
            Me.InvokeAsync("ConsultarAcuseTimbrado", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, FechaEmision}, Me.ConsultarAcuseTimbradoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarAcuseTimbradoCompleted when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnConsultarAcuseTimbradoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarAcuseTimbradoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarAcuseTimbradoCompleted(Me, New ConsultarAcuseTimbradoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The shortest request in the class: only the three account values are sent, with no
        ''' document identifier, and the reply is a resp_Datos_Timbres.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarSaldoTimbres", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarSaldoTimbres(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String) As resp_Datos_Timbres
            Dim results() As Object = Me.Invoke("ConsultarSaldoTimbres", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario})
            Return CType(results(0),resp_Datos_Timbres)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarSaldoTimbresAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String)
            Me.ConsultarSaldoTimbresAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, Nothing)
        End Sub

        ''' <summary>
        ''' The argument array has three elements, matching the blocking form.
        ''' </summary>
        Public Overloads Sub ConsultarSaldoTimbresAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal userState As Object)
            If (Me.ConsultarSaldoTimbresOperationCompleted Is Nothing) Then
                Me.ConsultarSaldoTimbresOperationCompleted = AddressOf Me.OnConsultarSaldoTimbresOperationCompleted
            End If
            Me.InvokeAsync("ConsultarSaldoTimbres", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario}, Me.ConsultarSaldoTimbresOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarSaldoTimbresCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnConsultarSaldoTimbresOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarSaldoTimbresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarSaldoTimbresCompleted(Me, New ConsultarSaldoTimbresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up a document by Serie, Folio, Fecha and RFCReceptor rather than by UUID; all
        ''' seven values are strings, so any date format is left to the caller and the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCfdi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCfdi(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal Serie As String, ByVal Folio As String, ByVal Fecha As String, ByVal RFCReceptor As String) As resp_Consulta_CFDI
            ' The seven values are positional; swapping Serie and Folio, for example, would send
            ' each under the other's element name.
            Dim results() As Object = Me.Invoke("ConsultarCfdi", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, Serie, Folio, Fecha, RFCReceptor})
            Return CType(results(0),resp_Consulta_CFDI)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal Serie As String, ByVal Folio As String, ByVal Fecha As String, ByVal RFCReceptor As String)
            Me.ConsultarCfdiAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, Serie, Folio, Fecha, RFCReceptor, Nothing)
        End Sub

        ''' <summary>
        ''' Sends the same seven positional values as the blocking form.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal Serie As String, ByVal Folio As String, ByVal Fecha As String, ByVal RFCReceptor As String, ByVal userState As Object)
            If (Me.ConsultarCfdiOperationCompleted Is Nothing) Then
                Me.ConsultarCfdiOperationCompleted = AddressOf Me.OnConsultarCfdiOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCfdi", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, Serie, Folio, Fecha, RFCReceptor}, Me.ConsultarCfdiOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarCfdiCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnConsultarCfdiOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarCfdiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCfdiCompleted(Me, New ConsultarCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Like ConsultarCfdiUuid, except that the fifth value is ClaveServicio instead of
        ''' FechaEmision.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCfdiUuidClave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCfdiUuidClave(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal ClaveServicio As String) As resp_Consulta_CFDI
            Dim results() As Object = Me.Invoke("ConsultarCfdiUuidClave", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, ClaveServicio})
            Return CType(results(0),resp_Consulta_CFDI)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiUuidClaveAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal ClaveServicio As String)
            Me.ConsultarCfdiUuidClaveAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, ClaveServicio, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the call without blocking; the result comes through
        ''' ConsultarCfdiUuidClaveCompleted.
        ''' </summary>
        Public Overloads Sub ConsultarCfdiUuidClaveAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal ClaveServicio As String, ByVal userState As Object)
            If (Me.ConsultarCfdiUuidClaveOperationCompleted Is Nothing) Then
                Me.ConsultarCfdiUuidClaveOperationCompleted = AddressOf Me.OnConsultarCfdiUuidClaveOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCfdiUuidClave", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, ClaveServicio}, Me.ConsultarCfdiUuidClaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarCfdiUuidClaveCompleted when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnConsultarCfdiUuidClaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarCfdiUuidClaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCfdiUuidClaveCompleted(Me, New ConsultarCfdiUuidClaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends four values, the account values and the UUID, with no date, and returns the
        ''' resp_Consulta_CFDI type shared by the other document queries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCancelacion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCancelacion(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String) As resp_Consulta_CFDI
            Dim results() As Object = Me.Invoke("ConsultarCancelacion", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID})
            Return CType(results(0),resp_Consulta_CFDI)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarCancelacionAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String)
            Me.ConsultarCancelacionAsync(RFCEmisor, CuentaUsuario, ClaveUsuario, UUID, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the call without blocking; the result comes through
        ''' ConsultarCancelacionCompleted.
        ''' </summary>
        Public Overloads Sub ConsultarCancelacionAsync(ByVal RFCEmisor As String, ByVal CuentaUsuario As String, ByVal ClaveUsuario As String, ByVal UUID As String, ByVal userState As Object)
            If (Me.ConsultarCancelacionOperationCompleted Is Nothing) Then
                Me.ConsultarCancelacionOperationCompleted = AddressOf Me.OnConsultarCancelacionOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCancelacion", New Object() {RFCEmisor, CuentaUsuario, ClaveUsuario, UUID}, Me.ConsultarCancelacionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarCancelacionCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnConsultarCancelacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarCancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCancelacionCompleted(Me, New ConsultarCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a System.Data.DataTable that is deserialized from the response XML, so its
        ''' columns are whatever the service's table schema defines; callers should check the
        ''' columns instead of assuming a fixed layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCfdisEmitidos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCfdisEmitidos(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String) As System.Data.DataTable
            ' Parameter names here use underscores, and these names become the request element
            ' names, so they must match the service's own names exactly.
            Dim results() As Object = Me.Invoke("ConsultarCfdisEmitidos", New Object() {RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin})
            ' Yields Nothing when the response has no table element.
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarCfdisEmitidosAsync(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String)
            Me.ConsultarCfdisEmitidosAsync(RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin, Nothing)
        End Sub

        ''' <summary>
        ''' The DataTable reaches the Completed handler through the event arguments built from
        ''' invokeArgs.Results.
        ''' </summary>
        Public Overloads Sub ConsultarCfdisEmitidosAsync(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String, ByVal userState As Object)
            If (Me.ConsultarCfdisEmitidosOperationCompleted Is Nothing) Then
                Me.ConsultarCfdisEmitidosOperationCompleted = AddressOf Me.OnConsultarCfdisEmitidosOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCfdisEmitidos", New Object() {RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin}, Me.ConsultarCfdisEmitidosOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarCfdisEmitidosCompleted when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnConsultarCfdisEmitidosOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarCfdisEmitidosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCfdisEmitidosCompleted(Me, New ConsultarCfdisEmitidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same six inputs as ConsultarCfdisEmitidos but returns a resp_Consulta_CFDI, so
        ''' the same query comes back as a response object instead of a table.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarCfdisEmitidosTexto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarCfdisEmitidosTexto(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String) As resp_Consulta_CFDI
            Dim results() As Object = Me.Invoke("ConsultarCfdisEmitidosTexto", New Object() {RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin})
            Return CType(results(0),resp_Consulta_CFDI)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub ConsultarCfdisEmitidosTextoAsync(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String)
            Me.ConsultarCfdisEmitidosTextoAsync(RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin, Nothing)
        End Sub

        ''' <summary>
        ''' Uses a callback field separate from the DataTable variant, so each operation's
        ''' completions reach only its own event.
        ''' </summary>
        Public Overloads Sub ConsultarCfdisEmitidosTextoAsync(ByVal RFC_Emisor As String, ByVal Usuario_de_Timbrado As String, ByVal Contrasena_de_Timbrado As String, ByVal RFC_Receptor As String, ByVal Fecha_Inicio As String, ByVal Fecha_Fin As String, ByVal userState As Object)
            If (Me.ConsultarCfdisEmitidosTextoOperationCompleted Is Nothing) Then
                Me.ConsultarCfdisEmitidosTextoOperationCompleted = AddressOf Me.OnConsultarCfdisEmitidosTextoOperationCompleted
            End If
            Me.InvokeAsync("ConsultarCfdisEmitidosTexto", New Object() {RFC_Emisor, Usuario_de_Timbrado, Contrasena_de_Timbrado, RFC_Receptor, Fecha_Inicio, Fecha_Fin}, Me.ConsultarCfdisEmitidosTextoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the finished call to ConsultarCfdisEmitidosTextoCompleted when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnConsultarCfdisEmitidosTextoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarCfdisEmitidosTextoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCfdisEmitidosTextoCompleted(Me, New ConsultarCfdisEmitidosTextoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Makes the base class's protected CancelAsync public. It cancels the pending asynchronous
        ''' call started with this same userState, which then completes with the cancelled flag set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL points at a local development server: the host must be localhost
        ''' (compared without regard to case) and the port must be 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the shared empty string instance return false before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The string must be an absolute URI; any other text makes the Uri constructor throw,
            ' and that exception passes up through the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, a localhost address on port 8080 returns true, while a localhost
            ' address with no port uses the scheme's default port 80 and returns false, as does
            ' any other host on any port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
