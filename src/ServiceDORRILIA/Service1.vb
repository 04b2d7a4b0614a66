' Acts as a client for a second SOAP service whose three operations pass every value as wrapped
' body parameters. They return StructCfd, StructCancel or datos_cliente_struct respectively. Calls
' flow from a public blocking or Async method into the base SoapHttpClientProtocol. The Async
' forms finish in a private handler that wraps the results in the matching CompletedEventArgs type
' and raises its event. The Url and UseDefaultCredentials shadows share one flag that decides
' whether automatically enabled default credentials are dropped when the URL moves off localhost.
Option Strict On
Option Explicit On


Namespace ServiceDORRILIA
    
    ''' <summary>
    ''' Client for stamping, cancelling and counting remaining stamps. Unlike the BelraBex client, it
    ''' sends user, password and tax ID as ordinary body parameters on each call rather than in a
    ''' header. Consultar_timbres sends only the tax ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback is built on the first Async call of its operation and then reused. It
        ''' points at the handler that raises that operation's event.
        ''' </summary>
        Private Get_TicketOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Cancel_TicketOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Consultar_timbresOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor enabled default credentials for a localhost endpoint.
        ''' Any explicit assignment to UseDefaultCredentials, or a non-local starting URL, sets it
        ''' True and fixes the credential choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.My.MySettings.Default.RV_Factura_Electronica_ServiceDORRILIA_Service1
            ' A localhost endpoint on port 1024 or above gets default credentials. The flag is
            ' cleared afterwards because the shadowing setter has just set it True, and leaving it
            ' True would stop the Url setter from undoing the choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Runs before MyBase.Url changes, because it compares the old and new URLs. For
                ' example, going from localhost on port 8080 to a remote host clears the automatic
                ' credentials, but only if nobody set UseDefaultCredentials explicitly.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set here, later Url changes leave the credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event Get_TicketCompleted As Get_TicketCompletedEventHandler
        
        Public Event Cancel_TicketCompleted As Cancel_TicketCompletedEventHandler
        
        Public Event Consultar_timbresCompleted As Consultar_timbresCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Ticket", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Ticket(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String) As StructCfd
            ' The four values go out in this order as child elements named after the parameters.
            ' Element 0 of the reply array is cast to StructCfd, and faults or transport errors
            ' are thrown from Invoke instead.
            Dim results() As Object = Me.Invoke("Get_Ticket", New Object() {usuario, clave, RFC, Base64})
            Return CType(results(0),StructCfd)
        End Function
        
        Public Overloads Sub Get_TicketAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String)
            Me.Get_TicketAsync(usuario, clave, RFC, Base64, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the event arguments and is the key that CancelAsync matches
        ''' against.
        ''' </summary>
        Public Overloads Sub Get_TicketAsync(ByVal usuario As String, ByVal clave As String, ByVal RFC As String, ByVal Base64 As String, ByVal userState As Object)
            If (Me.Get_TicketOperationCompleted Is Nothing) Then
                Me.Get_TicketOperationCompleted = AddressOf Me.OnGet_TicketOperationCompleted
            End If
            Me.InvokeAsync("Get_Ticket", New Object() {usuario, clave, RFC, Base64}, Me.Get_TicketOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_TicketOperationCompleted(ByVal arg As Object)
            ' Results are wrapped only when a handler is attached. Error, Cancelled and UserState
            ' from the base arguments are passed into the typed arguments unchanged.
            If (Not (Me.Get_TicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_TicketCompleted(Me, New Get_TicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Cancel_Ticket", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cancel_Ticket(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal Base64 As String) As StructCancel
            ' Has the same parameter shape as Get_Ticket, but is sent as the Cancel_Ticket action
            ' and its result is cast to StructCancel.
            Dim results() As Object = Me.Invoke("Cancel_Ticket", New Object() {usuario, clave, rfc, Base64})
            Return CType(results(0),StructCancel)
        End Function
        
        Public Overloads Sub Cancel_TicketAsync(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal Base64 As String)
            Me.Cancel_TicketAsync(usuario, clave, rfc, Base64, Nothing)
        End Sub
        
        Public Overloads Sub Cancel_TicketAsync(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal Base64 As String, ByVal userState As Object)
            If (Me.Cancel_TicketOperationCompleted Is Nothing) Then
                Me.Cancel_TicketOperationCompleted = AddressOf Me.OnCancel_TicketOperationCompleted
            End If
            Me.InvokeAsync("Cancel_Ticket", New Object() {usuario, clave, rfc, Base64}, Me.Cancel_TicketOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancel_TicketOperationCompleted(ByVal arg As Object)
            If (Not (Me.Cancel_TicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Cancel_TicketCompleted(Me, New Cancel_TicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Consultar_timbres", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Consultar_timbres(ByVal rfc As String) As datos_cliente_struct
            ' Sends only the rfc value, with no user or password, and casts element 0 of the reply
            ' to datos_cliente_struct.
            Dim results() As Object = Me.Invoke("Consultar_timbres", New Object() {rfc})
            Return CType(results(0),datos_cliente_struct)
        End Function
        
        Public Overloads Sub Consultar_timbresAsync(ByVal rfc As String)
            Me.Consultar_timbresAsync(rfc, Nothing)
        End Sub
        
        Public Overloads Sub Consultar_timbresAsync(ByVal rfc As String, ByVal userState As Object)
            If (Me.Consultar_timbresOperationCompleted Is Nothing) Then
                Me.Consultar_timbresOperationCompleted = AddressOf Me.OnConsultar_timbresOperationCompleted
            End If
            Me.InvokeAsync("Consultar_timbres", New Object() {rfc}, Me.Consultar_timbresOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultar_timbresOperationCompleted(ByVal arg As Object)
            If (Not (Me.Consultar_timbresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Consultar_timbresCompleted(Me, New Consultar_timbresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending call started with the same
        ''' userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The host must be localHost in any letter case and the port at least 1024. New Uri
            ' throws for a relative or malformed URL, so a bad setting makes the constructor fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
