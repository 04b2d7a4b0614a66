' Defines a SOAP client for the Service1Soap binding plus the StructLic reply type that every one
' of its four operations returns. Each operation exists both as a blocking call and as an
' event-based asynchronous call. Blocking methods pack their arguments into an object array in
' parameter order and pass it to Invoke. Asynchronous ones call InvokeAsync with a per-operation
' callback, which wraps the reply in the matching CompletedEventArgs and raises the matching
' event. Service1 also tracks whether UseDefaultCredentials was chosen by the caller, so that
' credentials switched on automatically for a localhost endpoint are switched off again when Url
' moves to another host.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneraLic
    
    ''' <summary>
    ''' Inherits SoapHttpClientProtocol, which performs the HTTP request and the XML serialization.
    ''' The binding attribute and each method's SoapDocumentMethodAttribute supply the SOAPAction,
    ''' namespaces and wrapped literal layout, so those strings must match what the service expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation, created on first asynchronous use and reused by every later
        ''' call of that operation.
        ''' </summary>
        Private GenLicGratuitaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegLicFacturaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscaLicenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegLicGratuitaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials were decided by the caller or, for non-local endpoints, by the
        ''' constructor. While it is False, the Url setter may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. Assigning through the shadowed Url
            ' compares against the base URL, which is not yet set and so is not local, so the
            ' value is simply stored.
            Me.Url = My.MySettings.Default.DORRILIA_Escritorio_GeneraLic_Service1
            ' Localhost on a port of 1024 or higher gets the current user's default credentials
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowed setter just set the flag to True. Resetting it here records that
                ' the choice was automatic, so a later move to a remote Url can undo it. Swapping
                ' these two lines would keep the credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set at once, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows rather than Overrides, so code holding this object through a base-class
        ''' reference calls the base Url directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the caller has not
                ' chosen credentials, and the new URL is not local. For example, moving from
                ' localhost on port 8080 to a remote host on port 443 clears
                ' UseDefaultCredentials. Moving back does not turn it on again, because only the
                ' constructor does that.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks the setting as explicit and stops the
        ''' Url setter from changing it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised through the synchronization context captured when the asynchronous call started,
        ''' so WinForms handlers run on the thread that started the call.
        ''' </summary>
        Public Event GenLicGratuitaCompleted As GenLicGratuitaCompletedEventHandler
        
        Public Event RegLicFacturaCompleted As RegLicFacturaCompletedEventHandler
        
        Public Event BuscaLicenciaCompleted As BuscaLicenciaCompletedEventHandler
        
        Public Event RegLicGratuitaCompleted As RegLicGratuitaCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenLicGratuita", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenLicGratuita(ByVal Clave As String, ByVal Rfc As String, ByVal RazonSocial As String, ByVal Correo As String, ByVal Telefono As String, ByVal Contacto As String) As StructLic
            ' The array order must match the wrapped request elements. Invoke throws SoapException
            ' for a SOAP fault and WebException for transport failures. The first reply element is
            ' cast to StructLic.
            Dim results() As Object = Me.Invoke("GenLicGratuita", New Object() {Clave, Rfc, RazonSocial, Correo, Telefono, Contacto})
            Return CType(results(0),StructLic)
        End Function
        
        ''' <summary>
        ''' Shorter overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GenLicGratuitaAsync(ByVal Clave As String, ByVal Rfc As String, ByVal RazonSocial As String, ByVal Correo As String, ByVal Telefono As String, ByVal Contacto As String)
            Me.GenLicGratuitaAsync(Clave, Rfc, RazonSocial, Correo, Telefono, Contacto, Nothing)
        End Sub
        
        Public Overloads Sub GenLicGratuitaAsync(ByVal Clave As String, ByVal Rfc As String, ByVal RazonSocial As String, ByVal Correo As String, ByVal Telefono As String, ByVal Contacto As String, ByVal userState As Object)
            If (Me.GenLicGratuitaOperationCompleted Is Nothing) Then
                ' Created once and kept, so repeated asynchronous calls do not allocate a new
                ' delegate.
                Me.GenLicGratuitaOperationCompleted = AddressOf Me.OnGenLicGratuitaOperationCompleted
            End If
            ' Returns at once. The outcome is reported only through GenLicGratuitaCompleted.
            Me.InvokeAsync("GenLicGratuita", New Object() {Clave, Rfc, RazonSocial, Correo, Telefono, Contacto}, Me.GenLicGratuitaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenLicGratuitaOperationCompleted(ByVal arg As Object)
            ' GenLicGratuitaCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the event. With no subscriber, the outcome, including any error, is dropped.
            If (Not (Me.GenLicGratuitaCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes InvokeCompletedEventArgs here, carrying Results, Error,
                ' Cancelled and UserState, which are forwarded unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenLicGratuitaCompleted(Me, New GenLicGratuitaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegLicFactura", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegLicFactura(ByVal Clave As String, ByVal CfdiB64 As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String) As StructLic
            ' The five strings are sent without any check here. Whether they are acceptable is
            ' decided by the service and comes back as a StructLic.
            Dim results() As Object = Me.Invoke("RegLicFactura", New Object() {Clave, CfdiB64, Correo, Telefono, Licencia})
            Return CType(results(0),StructLic)
        End Function
        
        Public Overloads Sub RegLicFacturaAsync(ByVal Clave As String, ByVal CfdiB64 As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String)
            Me.RegLicFacturaAsync(Clave, CfdiB64, Correo, Telefono, Licencia, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as GenLicGratuitaAsync, with the five RegLicFactura inputs in the same order
        ''' as the blocking call.
        ''' </summary>
        Public Overloads Sub RegLicFacturaAsync(ByVal Clave As String, ByVal CfdiB64 As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String, ByVal userState As Object)
            If (Me.RegLicFacturaOperationCompleted Is Nothing) Then
                Me.RegLicFacturaOperationCompleted = AddressOf Me.OnRegLicFacturaOperationCompleted
            End If
            Me.InvokeAsync("RegLicFactura", New Object() {Clave, CfdiB64, Correo, Telefono, Licencia}, Me.RegLicFacturaOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegLicFacturaOperationCompleted(ByVal arg As Object)
            ' As with the other callbacks, an unsubscribed event means the reply is discarded.
            If (Not (Me.RegLicFacturaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegLicFacturaCompleted(Me, New RegLicFacturaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BuscaLicencia", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscaLicencia(ByVal Clave As String, ByVal Rfc As String) As StructLic
            ' Takes only two inputs, but the reply has the same StructLic shape as the other three
            ' operations.
            Dim results() As Object = Me.Invoke("BuscaLicencia", New Object() {Clave, Rfc})
            Return CType(results(0),StructLic)
        End Function
        
        Public Overloads Sub BuscaLicenciaAsync(ByVal Clave As String, ByVal Rfc As String)
            Me.BuscaLicenciaAsync(Clave, Rfc, Nothing)
        End Sub
        
        Public Overloads Sub BuscaLicenciaAsync(ByVal Clave As String, ByVal Rfc As String, ByVal userState As Object)
            If (Me.BuscaLicenciaOperationCompleted Is Nothing) Then
                Me.BuscaLicenciaOperationCompleted = AddressOf Me.OnBuscaLicenciaOperationCompleted
            End If
            ' The userState given here returns in BuscaLicenciaCompletedEventArgs.UserState and
            ' identifies the call to CancelAsync.
            Me.InvokeAsync("BuscaLicencia", New Object() {Clave, Rfc}, Me.BuscaLicenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscaLicenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscaLicenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscaLicenciaCompleted(Me, New BuscaLicenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegLicGratuita", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegLicGratuita(ByVal Clave As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String) As StructLic
            ' Four inputs in wrapped order; a fault raises SoapException before the cast is
            ' reached.
            Dim results() As Object = Me.Invoke("RegLicGratuita", New Object() {Clave, Correo, Telefono, Licencia})
            Return CType(results(0),StructLic)
        End Function
        
        Public Overloads Sub RegLicGratuitaAsync(ByVal Clave As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String)
            Me.RegLicGratuitaAsync(Clave, Correo, Telefono, Licencia, Nothing)
        End Sub
        
        Public Overloads Sub RegLicGratuitaAsync(ByVal Clave As String, ByVal Correo As String, ByVal Telefono As String, ByVal Licencia As String, ByVal userState As Object)
            If (Me.RegLicGratuitaOperationCompleted Is Nothing) Then
                Me.RegLicGratuitaOperationCompleted = AddressOf Me.OnRegLicGratuitaOperationCompleted
            End If
            ' Same asynchronous flow as the other operations, reported through
            ' RegLicGratuitaCompleted.
            Me.InvokeAsync("RegLicGratuita", New Object() {Clave, Correo, Telefono, Licencia}, Me.RegLicGratuitaOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegLicGratuitaOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegLicGratuitaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegLicGratuitaCompleted(Me, New RegLicGratuitaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with this userState. Its Completed event
        ''' then reports Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed non-empty URL makes the Uri constructor throw
            ' UriFormatException, which propagates to the Url setter or constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' The reply shape for every operation. XmlSerializer matches the lowercase property names
    ''' state, descripcion and licencia to elements of the same name, so their casing must stay.
    ''' state falls back to 0 and the strings to Nothing when elements are missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructLic
        
        Private stateField As Integer
        
        Private descripcionField As String
        
        Private licenciaField As String
        
        Public Property state() As Integer
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        Public Property licencia() As String
            Get
                Return Me.licenciaField
            End Get
            Set
                Me.licenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GenLicGratuitaAsync. Result rethrows the stored error or reports
    ''' cancellation before casting slot 0 to StructLic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenLicGratuitaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Called only from OnGenLicGratuitaOperationCompleted, which passes the
        ''' InvokeCompletedEventArgs fields straight through.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructLic
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),StructLic)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for RegLicFacturaAsync, with the same check-then-cast behavior.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegLicFacturaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructLic
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),StructLic)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for BuscaLicenciaAsync. The result is Nothing if the reply held no
    ''' StructLic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscaLicenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructLic
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),StructLic)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for RegLicGratuitaAsync. Reading Result after a failure throws rather
    ''' than returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegLicGratuitaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructLic
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),StructLic)
            End Get
        End Property
    End Class
    
End Namespace
