' Acts as a SOAP client for a service with three operations: two upload a Base64 manifest string
' and return a Structmanifiesto, and one takes no arguments and returns a Structconsulta. Every
' call goes through the base SoapHttpClientProtocol. Each call also carries the AuthSoapHd
' instance held in AuthSoapHdValue as a SOAP header. Each operation has a blocking form and a pair
' of Async forms, which end in a private completion handler that wraps the raw results in a typed
' CompletedEventArgs class and raises the matching event. The Url and UseDefaultCredentials
' shadows share one flag, so default credentials switched on for a local endpoint are dropped when
' the URL moves elsewhere, unless the caller chose them.
Option Strict On
Option Explicit On


Namespace BelraBex
    
    ''' <summary>
    ''' Create one instance and set AuthSoapHdValue before calling any operation. Url starts from
    ''' the application setting read in the constructor and can be changed afterwards.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the header. Each operation carries a SoapHeader attribute naming
        ''' AuthSoapHdValue, and the base protocol reads the property by that name when the call is
        ''' made.
        ''' </summary>
        Private authSoapHdValueField As AuthSoapHd
        
        ''' <summary>
        ''' Completion callback for the asynchronous upload. It is created on first use and reused
        ''' for every later call, so no new delegate is built each time.
        ''' </summary>
        Private subirmanifiestoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private subirmanifiestoappOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarmanifiestoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint. An explicit assignment, or a non-local starting URL, sets it True, and from
        ''' then on Url changes never touch the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.My.MySettings.Default.TF_Facturas_BelraBex_Service
            ' Default credentials are turned on only for a localhost URL on port 1024 or above.
            ' The flag is reset to False afterwards because the shadowing setter has just made it
            ' True; without the reset, the Url setter could never undo this automatic choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the credentials are left as they are but marked as
                ' decided.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Property AuthSoapHdValue() As AuthSoapHd
            Get
                Return Me.authSoapHdValueField
            End Get
            Set
                Me.authSoapHdValueField = value
            End Set
        End Property
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three conditions hold: the current URL is
                ' local, the credentials were switched on automatically, and the new URL is not
                ' local. For example, moving from localhost on port 8080 to a remote host on port
                ' 443 clears them, while moving between two local addresses keeps them. This check
                ' must run before MyBase.Url is replaced, because it inspects the old value.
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
                ' Any assignment, even of the current value, marks the credentials as the caller's
                ' choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion handler only when at least one handler is attached.
        ''' </summary>
        Public Event subirmanifiestoCompleted As subirmanifiestoCompletedEventHandler
        
        Public Event subirmanifiestoappCompleted As subirmanifiestoappCompletedEventHandler
        
        Public Event consultarmanifiestoCompleted As consultarmanifiestoCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthSoapHdValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/subirmanifiesto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function subirmanifiesto(ByVal base64Manifiesto As String) As Structmanifiesto
            ' Invoke sends the array in order as the wrapped request elements and blocks until the
            ' reply arrives. Element 0 of the returned array holds the deserialized return value.
            ' A SOAP fault or transport error is thrown from Invoke instead of being returned.
            Dim results() As Object = Me.Invoke("subirmanifiesto", New Object() {base64Manifiesto})
            Return CType(results(0),Structmanifiesto)
        End Function
        
        Public Overloads Sub subirmanifiestoAsync(ByVal base64Manifiesto As String)
            Me.subirmanifiestoAsync(base64Manifiesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. userState comes back unchanged in the event arguments, and it is also
        ''' the key that CancelAsync matches to cancel this call.
        ''' </summary>
        Public Overloads Sub subirmanifiestoAsync(ByVal base64Manifiesto As String, ByVal userState As Object)
            If (Me.subirmanifiestoOperationCompleted Is Nothing) Then
                Me.subirmanifiestoOperationCompleted = AddressOf Me.OnsubirmanifiestoOperationCompleted
            End If
            Me.InvokeAsync("subirmanifiesto", New Object() {base64Manifiesto}, Me.subirmanifiestoOperationCompleted, userState)
        End Sub
        
        Private Sub OnsubirmanifiestoOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field, so results are wrapped only when someone
            ' listens. Error, Cancelled and UserState from the base InvokeCompletedEventArgs are
            ' passed on together with the raw results.
            If (Not (Me.subirmanifiestoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent subirmanifiestoCompleted(Me, New subirmanifiestoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthSoapHdValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/subirmanifiestoapp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function subirmanifiestoapp(ByVal base64Manifiesto As String, ByVal tipoAplicacion As Integer, ByVal clave_aplicacion As String) As Structmanifiesto
            ' The three values are sent in this order as the request's child elements, named after
            ' the parameters.
            Dim results() As Object = Me.Invoke("subirmanifiestoapp", New Object() {base64Manifiesto, tipoAplicacion, clave_aplicacion})
            Return CType(results(0),Structmanifiesto)
        End Function
        
        Public Overloads Sub subirmanifiestoappAsync(ByVal base64Manifiesto As String, ByVal tipoAplicacion As Integer, ByVal clave_aplicacion As String)
            Me.subirmanifiestoappAsync(base64Manifiesto, tipoAplicacion, clave_aplicacion, Nothing)
        End Sub
        
        Public Overloads Sub subirmanifiestoappAsync(ByVal base64Manifiesto As String, ByVal tipoAplicacion As Integer, ByVal clave_aplicacion As String, ByVal userState As Object)
            If (Me.subirmanifiestoappOperationCompleted Is Nothing) Then
                Me.subirmanifiestoappOperationCompleted = AddressOf Me.OnsubirmanifiestoappOperationCompleted
            End If
            Me.InvokeAsync("subirmanifiestoapp", New Object() {base64Manifiesto, tipoAplicacion, clave_aplicacion}, Me.subirmanifiestoappOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the upload handler, producing arguments whose Result is a
        ''' Structmanifiesto.
        ''' </summary>
        Private Sub OnsubirmanifiestoappOperationCompleted(ByVal arg As Object)
            If (Not (Me.subirmanifiestoappCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent subirmanifiestoappCompleted(Me, New subirmanifiestoappCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/consultarmanifiesto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthSoapHdValue")>  _
        Public Function consultarmanifiesto() As Structconsulta
            ' New Object(-1) {} is a zero-length array, so the request body carries no parameters
            ' and only the AuthSoapHd header accompanies the call.
            Dim results() As Object = Me.Invoke("consultarmanifiesto", New Object(-1) {})
            Return CType(results(0),Structconsulta)
        End Function
        
        Public Overloads Sub consultarmanifiestoAsync()
            Me.consultarmanifiestoAsync(Nothing)
        End Sub
        
        Public Overloads Sub consultarmanifiestoAsync(ByVal userState As Object)
            If (Me.consultarmanifiestoOperationCompleted Is Nothing) Then
                Me.consultarmanifiestoOperationCompleted = AddressOf Me.OnconsultarmanifiestoOperationCompleted
            End If
            Me.InvokeAsync("consultarmanifiesto", New Object(-1) {}, Me.consultarmanifiestoOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarmanifiestoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarmanifiestoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultarmanifiestoCompleted(Me, New consultarmanifiestoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending call that was started with
        ''' this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so a bad
            ' setting makes the constructor or the Url setter fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Header sent with every Service call. Each property becomes a child element named exactly as
    ''' the property, and properties left as Nothing are omitted from the header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/", IsNullable:=false)>  _
    Public Class AuthSoapHd
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private strUserNameField As String
        
        Private strPasswordField As String
        
        Private strRfcField As String
        
        ''' <summary>
        ''' Any XmlAttribute objects in this array are written as extra attributes on the header
        ''' element itself, alongside the three child elements.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        Public Property strUserName() As String
            Get
                Return Me.strUserNameField
            End Get
            Set
                Me.strUserNameField = value
            End Set
        End Property
        
        Public Property strPassword() As String
            Get
                Return Me.strPasswordField
            End Get
            Set
                Me.strPasswordField = value
            End Set
        End Property
        
        Public Property strRfc() As String
            Get
                Return Me.strRfcField
            End Get
            Set
                Me.strRfcField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of consultarmanifiesto. Element names come from the property names as written, so this
    ''' class expects lowercase status, descripcion and manifiesto, while Structmanifiesto expects
    ''' Status and Descripcion. XML names are case-sensitive, so each must match the reply exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Structconsulta
        
        Private statusField As Integer
        
        Private descripcionField As String
        
        Private manifiestoField As String
        
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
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
        
        Public Property manifiesto() As String
            Get
                Return Me.manifiestoField
            End Get
            Set
                Me.manifiestoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of both upload operations. An element missing from the reply, or one whose case
    ''' differs, leaves Status at 0 and the strings at Nothing instead of raising an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Structmanifiesto
        
        Private statusField As Integer
        
        Private descripcionField As String
        
        Private rfcclienteField As String
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        Public Property rfccliente() As String
            Get
                Return Me.rfcclienteField
            End Get
            Set
                Me.rfcclienteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the raw result array of an asynchronous upload until a subscriber asks for Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class subirmanifiestoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion handlers, builds it. The
        ''' base constructor keeps the error, the cancellation flag and the caller's state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Structmanifiesto
            Get
                ' Throws InvalidOperationException when the call was cancelled, and a
                ' TargetInvocationException wrapping Error when it failed, so results(0) is read
                ' only after success. Check Error and Cancelled first to avoid the throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Structmanifiesto)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class subirmanifiestoappCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built by OnsubirmanifiestoappOperationCompleted from the base arguments of an
        ''' asynchronous subirmanifiestoapp call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Structmanifiesto
            Get
                Me.RaiseExceptionIfNecessary
                ' Same guard as the upload arguments: Result throws unless the call succeeded.
                Return CType(Me.results(0),Structmanifiesto)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarmanifiestoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built by OnconsultarmanifiestoOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Structconsulta
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only after RaiseExceptionIfNecessary finds no error or cancellation, and
                ' casts element 0 to Structconsulta.
                Return CType(Me.results(0),Structconsulta)
            End Get
        End Property
    End Class
    
End Namespace
