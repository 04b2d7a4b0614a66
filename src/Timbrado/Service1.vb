' Wraps a remote SOAP web service as a .NET client, with one call for each remote operation:
' stamping and cancelling documents, checking balances, fetching client data, retentions and PDF
' rendering. Each operation is offered three ways. A blocking function returns the typed result. A
' pair of Async overloads starts the call and returns at once. A private callback raises the
' matching Completed event. The endpoint comes from application settings in the constructor. The
' Url and UseDefaultCredentials properties share one flag, which decides whether Windows
' credentials stay on when the endpoint moves away from a local server.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Timbrado
    
    ''' <summary>
    ''' Every operation sends its arguments through the base class's Invoke or InvokeAsync by
    ''' operation name, so the name string, the attribute's action and the order of the argument
    ''' array must stay in step with the remote contract. Renaming a method alone does not change
    ''' what goes over the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached completion delegate per operation, created on the first Async call and reused
        ''' for every later one. All twelve fields follow this pattern.
        ''' </summary>
        Private TimbradoDORRILIAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelaDORRILIAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimbradoRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelaRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarFoliosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtenerdatosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetencionRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelRetRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeneraRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerarPDFRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerarPdfCfdiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeneraPdfCfdiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' endpoint. Any explicit assignment to UseDefaultCredentials, or a non-local endpoint at
        ''' construction, sets it True. After that the Url setter never touches credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order matters: Url is assigned first so the local check below sees the configured
        ''' address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment passes through the shadowed Url setter below. The flag is still
            ' False at this point, so the setter can only clear credentials if the base URL was
            ' already local. A malformed setting value makes the Uri parsing in
            ' IsLocalFileSystemWebService throw here.
            Me.Url = Global.My.MySettings.Default.DORRILIA_Escritorio_Timbrado_Service1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning MyBase-backed credentials through the shadowed property would set the
                ' flag True. The next line therefore puts it back to False, marking these
                ' credentials as automatic rather than chosen.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the credential setting is left at the base default and is
                ' marked as settled, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local server to a remote one drops
        ''' credentials that were only turned on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Take a client built on localhost port 8080: it
                ' gets UseDefaultCredentials True and the flag False. Setting Url to a remote host
                ' then passes every test and credentials are cleared. If the caller had set
                ' UseDefaultCredentials in between, the flag is True and the choice is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly, not through the shadowed property, so the flag stays
                    ' False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the test because the test must read the old URL, not the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even False, counts as a choice and freezes the
                ' credential setting against later Url changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised from the matching private callback. The callback is
        ''' posted through the synchronization context that was current when the Async method was
        ''' called, so a handler runs on that context's thread.
        ''' </summary>
        Public Event TimbradoDORRILIACompleted As TimbradoDORRILIACompletedEventHandler
        
        Public Event CancelaDORRILIACompleted As CancelaDORRILIACompletedEventHandler
        
        Public Event TimbradoRVCompleted As TimbradoRVCompletedEventHandler
        
        Public Event CancelaRVCompleted As CancelaRVCompletedEventHandler
        
        Public Event ConsultarFoliosCompleted As ConsultarFoliosCompletedEventHandler
        
        Public Event ObtenerdatosCompleted As ObtenerdatosCompletedEventHandler
        
        Public Event RetencionRVCompleted As RetencionRVCompletedEventHandler
        
        Public Event CancelRetRVCompleted As CancelRetRVCompletedEventHandler
        
        Public Event GeneraRetCompleted As GeneraRetCompletedEventHandler
        
        Public Event GenerarPDFRetCompleted As GenerarPDFRetCompletedEventHandler
        
        Public Event GenerarPdfCfdiCompleted As GenerarPdfCfdiCompletedEventHandler
        
        Public Event GeneraPdfCfdiCompleted As GeneraPdfCfdiCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives. A SOAP fault or transport error surfaces as an exception
        ''' from Invoke, not as a value in the result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoDORRILIA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoDORRILIA(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String) As StructCfd
            ' The array positions map to the method's parameters. Swapping two of these strings
            ' compiles but sends the values under the wrong element names.
            Dim results() As Object = Me.Invoke("TimbradoDORRILIA", New Object() {usuario, clave, RFC, Base64})
            ' Element 0 holds the operation's return value. The other operations use the same
            ' index.
            Return CType(results(0),StructCfd)
        End Function
        
        ''' <summary>
        ''' Convenience overload passing Nothing as userState. Completions from calls started this
        ''' way cannot be told apart by state.
        ''' </summary>
        Public Overloads Sub TimbradoDORRILIAAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String)
            Me.TimbradoDORRILIAAsync(usuario, clave, RFC, Base64, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The outcome arrives only through
        ''' TimbradoDORRILIACompleted.
        ''' </summary>
        Public Overloads Sub TimbradoDORRILIAAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal userState As Object)
            ' The delegate is created once, lazily. Reusing it avoids a new allocation per call,
            ' and all Async calls of this operation share one callback.
            If (Me.TimbradoDORRILIAOperationCompleted Is Nothing) Then
                Me.TimbradoDORRILIAOperationCompleted = AddressOf Me.OnTimbradoDORRILIAOperationCompleted
            End If
            ' userState travels with the request and comes back in the event args, so a handler
            ' can match replies to concurrent calls. CancelAsync takes the same object.
            Me.InvokeAsync("TimbradoDORRILIA", New Object() {usuario, clave, RFC, Base64}, Me.TimbradoDORRILIAOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoDORRILIAOperationCompleted(ByVal arg As Object)
            ' TimbradoDORRILIACompletedEvent is the hidden field behind the event. With no subscriber,
            ' the outcome, including any error, is dropped without notice.
            If (Not (Me.TimbradoDORRILIACompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always reports completions to this callback
                ' as InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result, error, cancellation and state are copied into the typed args. A handler
                ' should check Error and Cancelled before using the result.
                RaiseEvent TimbradoDORRILIACompleted(Me, New TimbradoDORRILIACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same calling pattern as TimbradoDORRILIA, returning StructCancel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaDORRILIA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaDORRILIA(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String) As StructCancel
            ' Sends the same four strings in the same order as TimbradoDORRILIA. Only the
            ' operation name and the result type differ.
            Dim results() As Object = Me.Invoke("CancelaDORRILIA", New Object() {usuario, clave, RFC, Base64})
            Return CType(results(0),StructCancel)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, like the other short overloads.
        ''' </summary>
        Public Overloads Sub CancelaDORRILIAAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String)
            Me.CancelaDORRILIAAsync(usuario, clave, RFC, Base64, Nothing)
        End Sub
        
        Public Overloads Sub CancelaDORRILIAAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal userState As Object)
            ' Lazily cached callback, as for TimbradoDORRILIA.
            If (Me.CancelaDORRILIAOperationCompleted Is Nothing) Then
                Me.CancelaDORRILIAOperationCompleted = AddressOf Me.OnCancelaDORRILIAOperationCompleted
            End If
            ' The reply is reported through CancelaDORRILIACompleted.
            Me.InvokeAsync("CancelaDORRILIA", New Object() {usuario, clave, RFC, Base64}, Me.CancelaDORRILIAOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaDORRILIAOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome and any error are discarded.
            If (Not (Me.CancelaDORRILIACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in the cancellation-specific args type.
                RaiseEvent CancelaDORRILIACompleted(Me, New CancelaDORRILIACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as TimbradoDORRILIA plus datosAdicionales, sent as a fifth part after Base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoRV(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal datosAdicionales As String) As StructCfd
            ' Five elements: datosAdicionales must stay last to match the remote parameter order.
            Dim results() As Object = Me.Invoke("TimbradoRV", New Object() {usuario, clave, RFC, Base64, datosAdicionales})
            Return CType(results(0),StructCfd)
        End Function
        
        Public Overloads Sub TimbradoRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal datosAdicionales As String)
            ' Forwards with Nothing as userState.
            Me.TimbradoRVAsync(usuario, clave, RFC, Base64, datosAdicionales, Nothing)
        End Sub
        
        Public Overloads Sub TimbradoRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal datosAdicionales As String, ByVal userState As Object)
            ' The callback is created only on the first asynchronous TimbradoRV call.
            If (Me.TimbradoRVOperationCompleted Is Nothing) Then
                Me.TimbradoRVOperationCompleted = AddressOf Me.OnTimbradoRVOperationCompleted
            End If
            ' The same five-element order as the blocking call.
            Me.InvokeAsync("TimbradoRV", New Object() {usuario, clave, RFC, Base64, datosAdicionales}, Me.TimbradoRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoRVOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when nothing is subscribed.
            If (Not (Me.TimbradoRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimbradoRVCompleted(Me, New TimbradoRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as CancelaDORRILIA, under its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaRV(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String) As StructCancel
            ' Four strings in the same order as CancelaDORRILIA, sent under the CancelaRV action.
            Dim results() As Object = Me.Invoke("CancelaRV", New Object() {usuario, clave, RFC, Base64})
            Return CType(results(0),StructCancel)
        End Function
        
        Public Overloads Sub CancelaRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String)
            ' Forwards with Nothing as userState.
            Me.CancelaRVAsync(usuario, clave, RFC, Base64, Nothing)
        End Sub
        
        Public Overloads Sub CancelaRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal userState As Object)
            ' Lazily cached callback for this operation.
            If (Me.CancelaRVOperationCompleted Is Nothing) Then
                Me.CancelaRVOperationCompleted = AddressOf Me.OnCancelaRVOperationCompleted
            End If
            ' The reply arrives through CancelaRVCompleted.
            Me.InvokeAsync("CancelaRV", New Object() {usuario, clave, RFC, Base64}, Me.CancelaRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaRVOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply and any error are lost.
            If (Not (Me.CancelaRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaRVCompleted(Me, New CancelaRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the stamping calls, RFC comes first here, then usuario and clave. All three are
        ''' strings, so a mixed-up order compiles and still sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultarFolios", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarFolios(ByVal RFC As String, ByVal usuario As String, ByVal clave As String) As StructSaldo
            ' The array order matches this method's own parameter order, not the other
            ' operations'.
            Dim results() As Object = Me.Invoke("ConsultarFolios", New Object() {RFC, usuario, clave})
            ' The result is cast to StructSaldo. A reply of another type makes CType throw.
            Return CType(results(0),StructSaldo)
        End Function
        
        Public Overloads Sub ConsultarFoliosAsync(ByVal RFC As String, ByVal usuario As String, ByVal clave As String)
            ' Forwards with Nothing as userState.
            Me.ConsultarFoliosAsync(RFC, usuario, clave, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarFoliosAsync(ByVal RFC As String, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.ConsultarFoliosOperationCompleted Is Nothing) Then
                Me.ConsultarFoliosOperationCompleted = AddressOf Me.OnConsultarFoliosOperationCompleted
            End If
            ' Reported through ConsultarFoliosCompleted.
            Me.InvokeAsync("ConsultarFolios", New Object() {RFC, usuario, clave}, Me.ConsultarFoliosOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarFoliosOperationCompleted(ByVal arg As Object)
            ' Discarded when no handler is attached.
            If (Not (Me.ConsultarFoliosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarFoliosCompleted(Me, New ConsultarFoliosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only two strings, rfc and claveacceso, and no usuario/clave pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Obtenerdatos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Obtenerdatos(ByVal rfc As String, ByVal claveacceso As String) As StructCliente
            ' Two-element array in the same order as the parameters.
            Dim results() As Object = Me.Invoke("Obtenerdatos", New Object() {rfc, claveacceso})
            Return CType(results(0),StructCliente)
        End Function
        
        Public Overloads Sub ObtenerdatosAsync(ByVal rfc As String, ByVal claveacceso As String)
            ' Forwards with Nothing as userState.
            Me.ObtenerdatosAsync(rfc, claveacceso, Nothing)
        End Sub
        
        Public Overloads Sub ObtenerdatosAsync(ByVal rfc As String, ByVal claveacceso As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.ObtenerdatosOperationCompleted Is Nothing) Then
                Me.ObtenerdatosOperationCompleted = AddressOf Me.OnObtenerdatosOperationCompleted
            End If
            ' Reported through ObtenerdatosCompleted.
            Me.InvokeAsync("Obtenerdatos", New Object() {rfc, claveacceso}, Me.ObtenerdatosOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtenerdatosOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.ObtenerdatosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtenerdatosCompleted(Me, New ObtenerdatosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same five-part layout as TimbradoRV, with the third part named rfcEmisor. The reply
        ''' is a StructRet rather than a StructCfd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetencionRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetencionRV(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal Base64 As String, ByVal datosAdicionales As String) As StructRet
            ' rfcEmisor takes the third slot, where the other operations put RFC.
            Dim results() As Object = Me.Invoke("RetencionRV", New Object() {usuario, clave, rfcEmisor, Base64, datosAdicionales})
            Return CType(results(0),StructRet)
        End Function
        
        Public Overloads Sub RetencionRVAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal Base64 As String, ByVal datosAdicionales As String)
            ' Forwards with Nothing as userState.
            Me.RetencionRVAsync(usuario, clave, rfcEmisor, Base64, datosAdicionales, Nothing)
        End Sub
        
        Public Overloads Sub RetencionRVAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal Base64 As String, ByVal datosAdicionales As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.RetencionRVOperationCompleted Is Nothing) Then
                Me.RetencionRVOperationCompleted = AddressOf Me.OnRetencionRVOperationCompleted
            End If
            ' Reported through RetencionRVCompleted.
            Me.InvokeAsync("RetencionRV", New Object() {usuario, clave, rfcEmisor, Base64, datosAdicionales}, Me.RetencionRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetencionRVOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.RetencionRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetencionRVCompleted(Me, New RetencionRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same four-string shape as CancelaRV, returning StructCancelRet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelRetRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelRetRV(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String) As StructCancelRet
            ' Same order as the parameters: usuario, clave, RFC, Base64.
            Dim results() As Object = Me.Invoke("CancelRetRV", New Object() {usuario, clave, RFC, Base64})
            Return CType(results(0),StructCancelRet)
        End Function
        
        Public Overloads Sub CancelRetRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String)
            ' Forwards with Nothing as userState.
            Me.CancelRetRVAsync(usuario, clave, RFC, Base64, Nothing)
        End Sub
        
        Public Overloads Sub CancelRetRVAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.CancelRetRVOperationCompleted Is Nothing) Then
                Me.CancelRetRVOperationCompleted = AddressOf Me.OnCancelRetRVOperationCompleted
            End If
            ' Reported through CancelRetRVCompleted.
            Me.InvokeAsync("CancelRetRV", New Object() {usuario, clave, RFC, Base64}, Me.CancelRetRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelRetRVOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.CancelRetRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelRetRVCompleted(Me, New CancelRetRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with an Integer identifier. Certificate, key and key password travel
        ''' as text inside the SOAP body, so the transport's URL scheme decides whether they cross
        ''' the network encrypted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraRet(ByVal AliasBD As String, ByVal id As Integer, ByVal certBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String) As StructRetencion
            ' id is boxed into the Object array and serialized as an integer element between
            ' AliasBD and certBase64.
            Dim results() As Object = Me.Invoke("GeneraRet", New Object() {AliasBD, id, certBase64, llaveBase64, claveLlave})
            Return CType(results(0),StructRetencion)
        End Function
        
        Public Overloads Sub GeneraRetAsync(ByVal AliasBD As String, ByVal id As Integer, ByVal certBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String)
            ' Forwards with Nothing as userState.
            Me.GeneraRetAsync(AliasBD, id, certBase64, llaveBase64, claveLlave, Nothing)
        End Sub
        
        Public Overloads Sub GeneraRetAsync(ByVal AliasBD As String, ByVal id As Integer, ByVal certBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.GeneraRetOperationCompleted Is Nothing) Then
                Me.GeneraRetOperationCompleted = AddressOf Me.OnGeneraRetOperationCompleted
            End If
            ' Reported through GeneraRetCompleted.
            Me.InvokeAsync("GeneraRet", New Object() {AliasBD, id, certBase64, llaveBase64, claveLlave}, Me.GeneraRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraRetOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.GeneraRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraRetCompleted(Me, New GeneraRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' QrCode and Logo are byte arrays marked base64Binary, so the serializer encodes them as
        ''' base64 text. XmlBase64 is already a string and is sent unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerarPDFRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerarPDFRet(ByVal XmlBase64 As String, ByVal TipoReporte As Integer,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal QrCode() As Byte,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Logo() As Byte) As StructPDF
            ' Two string-or-number parts first, then the two byte arrays, in that order.
            Dim results() As Object = Me.Invoke("GenerarPDFRet", New Object() {XmlBase64, TipoReporte, QrCode, Logo})
            ' All three PDF operations return StructPDF.
            Return CType(results(0),StructPDF)
        End Function
        
        Public Overloads Sub GenerarPDFRetAsync(ByVal XmlBase64 As String, ByVal TipoReporte As Integer, ByVal QrCode() As Byte, ByVal Logo() As Byte)
            ' Forwards with Nothing as userState.
            Me.GenerarPDFRetAsync(XmlBase64, TipoReporte, QrCode, Logo, Nothing)
        End Sub
        
        Public Overloads Sub GenerarPDFRetAsync(ByVal XmlBase64 As String, ByVal TipoReporte As Integer, ByVal QrCode() As Byte, ByVal Logo() As Byte, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.GenerarPDFRetOperationCompleted Is Nothing) Then
                Me.GenerarPDFRetOperationCompleted = AddressOf Me.OnGenerarPDFRetOperationCompleted
            End If
            ' The byte arrays are serialized when the request is built, so the caller should not
            ' change them until the call has gone out.
            Me.InvokeAsync("GenerarPDFRet", New Object() {XmlBase64, TipoReporte, QrCode, Logo}, Me.GenerarPDFRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerarPDFRetOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.GenerarPDFRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerarPDFRetCompleted(Me, New GenerarPDFRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GenerarPDFRet but with no QR code. Logo is the only binary part, followed by a
        ''' free-text Observacion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerarPdfCfdi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerarPdfCfdi(ByVal XmlBase64 As String, ByVal TipoReporte As Integer,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Logo() As Byte, ByVal Observacion As String) As StructPDF
            ' Four parts in order: XML, report type, logo bytes, observation.
            Dim results() As Object = Me.Invoke("GenerarPdfCfdi", New Object() {XmlBase64, TipoReporte, Logo, Observacion})
            Return CType(results(0),StructPDF)
        End Function
        
        Public Overloads Sub GenerarPdfCfdiAsync(ByVal XmlBase64 As String, ByVal TipoReporte As Integer, ByVal Logo() As Byte, ByVal Observacion As String)
            ' Forwards with Nothing as userState.
            Me.GenerarPdfCfdiAsync(XmlBase64, TipoReporte, Logo, Observacion, Nothing)
        End Sub
        
        Public Overloads Sub GenerarPdfCfdiAsync(ByVal XmlBase64 As String, ByVal TipoReporte As Integer, ByVal Logo() As Byte, ByVal Observacion As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.GenerarPdfCfdiOperationCompleted Is Nothing) Then
                Me.GenerarPdfCfdiOperationCompleted = AddressOf Me.OnGenerarPdfCfdiOperationCompleted
            End If
            ' Reported through GenerarPdfCfdiCompleted.
            Me.InvokeAsync("GenerarPdfCfdi", New Object() {XmlBase64, TipoReporte, Logo, Observacion}, Me.GenerarPdfCfdiOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerarPdfCfdiOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.GenerarPdfCfdiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerarPdfCfdiCompleted(Me, New GenerarPdfCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The name differs from GenerarPdfCfdi by two letters, and the parameter order is reversed
        ''' in spirit: Logo comes first and XmlBase64 last, with eight parts in all. Picking the
        ''' wrong method still compiles when the argument types happen to line up.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPdfCfdi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPdfCfdi(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Logo() As Byte,  _
                    ByVal Telefono As String, ByVal Correo As String, ByVal Vigencia As Boolean, ByVal TipoCfdi As Integer, ByVal Observacion As String, ByVal Publicidad As Boolean, ByVal XmlBase64 As String) As StructPDF
            ' The two Booleans sit at positions four and seven. Swapping Vigencia and Publicidad
            ' compiles and changes the request silently.
            Dim results() As Object = Me.Invoke("GeneraPdfCfdi", New Object() {Logo, Telefono, Correo, Vigencia, TipoCfdi, Observacion, Publicidad, XmlBase64})
            Return CType(results(0),StructPDF)
        End Function
        
        Public Overloads Sub GeneraPdfCfdiAsync(ByVal Logo() As Byte, ByVal Telefono As String, ByVal Correo As String, ByVal Vigencia As Boolean, ByVal TipoCfdi As Integer, ByVal Observacion As String, ByVal Publicidad As Boolean, ByVal XmlBase64 As String)
            ' Forwards with Nothing as userState.
            Me.GeneraPdfCfdiAsync(Logo, Telefono, Correo, Vigencia, TipoCfdi, Observacion, Publicidad, XmlBase64, Nothing)
        End Sub
        
        Public Overloads Sub GeneraPdfCfdiAsync(ByVal Logo() As Byte, ByVal Telefono As String, ByVal Correo As String, ByVal Vigencia As Boolean, ByVal TipoCfdi As Integer, ByVal Observacion As String, ByVal Publicidad As Boolean, ByVal XmlBase64 As String, ByVal userState As Object)
            ' Lazily cached callback.
            If (Me.GeneraPdfCfdiOperationCompleted Is Nothing) Then
                Me.GeneraPdfCfdiOperationCompleted = AddressOf Me.OnGeneraPdfCfdiOperationCompleted
            End If
            ' Reported through GeneraPdfCfdiCompleted.
            Me.InvokeAsync("GeneraPdfCfdi", New Object() {Logo, Telefono, Correo, Vigencia, TipoCfdi, Observacion, Publicidad, XmlBase64}, Me.GeneraPdfCfdiOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPdfCfdiOperationCompleted(ByVal arg As Object)
            ' Discarded when nothing is subscribed.
            If (Not (Me.GeneraPdfCfdiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraPdfCfdiCompleted(Me, New GeneraPdfCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with
        ''' this userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as a local development server. Both the constructor
        ''' and the Url setter rely on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty value returns False early, before the Uri constructor can see
            ' it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this constructor throw UriFormatException,
            ' which reaches the caller of the constructor or of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
