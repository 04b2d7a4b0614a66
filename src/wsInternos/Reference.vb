' Wraps a SOAP web service as a client class whose methods send each operation's arguments as a
' wrapped, document-literal request and turn the first element of the reply into a typed result.
' Each operation can be called synchronously, returning the result directly, or asynchronously. In
' the asynchronous form a cached callback delegate receives the base class's completion data and
' re-raises it as a typed Completed event with its own event-args class. The endpoint address
' comes from application settings. A flag shared by the constructor and the Url and
' UseDefaultCredentials properties decides whether default credentials are turned off when the
' address moves away from a localhost port of 1024 or above. The remaining classes are
' serializable reply containers, most of them pairing a payload with an error message and code.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsInternos
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiciosSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Servicios
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion callback per asynchronous operation. Each is created on the
        ''' first ...Async call and reused afterwards, so later calls allocate no new delegate.
        ''' </summary>
        Private consultarSmtpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarCodigoPostalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generarRegistrarLicenciaGratuitaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private obtenerCuentaDORRILIAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once UseDefaultCredentials has been fixed, either by the caller or by the
        ''' constructor for a non-local address. While it stays False, the Url setter may switch
        ''' default credentials off when the address changes.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than writing the base
            ' property directly.
            Me.Url = Global.My.MySettings.Default.RV_Factura_Electronica_wsInternos_Servicios
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the line above, because the UseDefaultCredentials setter
                ' always marks the flag True. Resetting it here records that credentials were
                ' chosen automatically, so a later Url change to a non-local address can undo
                ' them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting address the credentials count as explicitly chosen, so
                ' the Url setter never changes them for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also revoke default credentials
        ''' that were enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-choice flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The value is stored only after the check, because the check compares the old
                ' base address with the new one.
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
                ' After this, the Url setter leaves credentials alone whatever addresses are
                ' assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event consultarSmtpCompleted As consultarSmtpCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCodigoPostalCompleted As consultarCodigoPostalCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRegistrarLicenciaGratuitaCompleted As generarRegistrarLicenciaGratuitaCompletedEventHandler
        
        '''<remarks/>
        Public Event obtenerCuentaDORRILIACompleted As obtenerCuentaDORRILIACompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/consultarSmtp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarSmtp(ByVal opcion As Integer, ByVal smtpID As Integer, ByVal claveAcceso As String) As structSMTP
            ' Invoke sends the arguments in this order as the wrapped request elements and returns
            ' the reply's values as an array, with the operation's return value at index 0. A SOAP
            ' fault or transport failure comes out as an exception from Invoke, not as a result.
            Dim results() As Object = Me.Invoke("consultarSmtp", New Object() {opcion, smtpID, claveAcceso})
            ' If the deserialized element is not a structSMTP, this conversion throws.
            Return CType(results(0),structSMTP)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarSmtpAsync(ByVal opcion As Integer, ByVal smtpID As Integer, ByVal claveAcceso As String)
            ' Passing Nothing as userState means CancelAsync cannot single out this call later by
            ' a state object.
            Me.consultarSmtpAsync(opcion, smtpID, claveAcceso, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarSmtpAsync(ByVal opcion As Integer, ByVal smtpID As Integer, ByVal claveAcceso As String, ByVal userState As Object)
            ' The delegate is built once and kept in the field, so every call shares the same
            ' callback.
            If (Me.consultarSmtpOperationCompleted Is Nothing) Then
                Me.consultarSmtpOperationCompleted = AddressOf Me.OnconsultarSmtpOperationCompleted
            End If
            ' Returns at once. When the request finishes, the base class calls the cached callback
            ' with an InvokeCompletedEventArgs holding the results, error, cancellation flag and
            ' the userState given here.
            Me.InvokeAsync("consultarSmtp", New Object() {opcion, smtpID, claveAcceso}, Me.consultarSmtpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion data into typed args and raises consultarSmtpCompleted.
        ''' </summary>
        Private Sub OnconsultarSmtpOperationCompleted(ByVal arg As Object)
            ' consultarSmtpCompletedEvent is the backing delegate Visual Basic creates for the
            ' event. When no handler is attached, the completion is dropped silently, including
            ' any error it carries.
            If (Not (Me.consultarSmtpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args keep the raw results array; the typed value is extracted only when a
                ' handler reads Result.
                RaiseEvent consultarSmtpCompleted(Me, New consultarSmtpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/consultarCodigoPostal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigoPostal(ByVal opcion As Integer, ByVal codigoPostal As String, ByVal estado As String, ByVal municipio As String, ByVal colonia As String, ByVal claveAcceso As String) As structCP
            ' Same pattern as consultarSmtp: the six arguments become the request elements in this
            ' order, and index 0 of the reply holds the postal-code result.
            Dim results() As Object = Me.Invoke("consultarCodigoPostal", New Object() {opcion, codigoPostal, estado, municipio, colonia, claveAcceso})
            Return CType(results(0),structCP)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCodigoPostalAsync(ByVal opcion As Integer, ByVal codigoPostal As String, ByVal estado As String, ByVal municipio As String, ByVal colonia As String, ByVal claveAcceso As String)
            ' Delegates with a Nothing userState, so this call cannot be cancelled individually by
            ' state.
            Me.consultarCodigoPostalAsync(opcion, codigoPostal, estado, municipio, colonia, claveAcceso, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCodigoPostalAsync(ByVal opcion As Integer, ByVal codigoPostal As String, ByVal estado As String, ByVal municipio As String, ByVal colonia As String, ByVal claveAcceso As String, ByVal userState As Object)
            ' Uses the same lazy caching as consultarSmtpAsync, keeping one callback for all
            ' postal-code requests.
            If (Me.consultarCodigoPostalOperationCompleted Is Nothing) Then
                Me.consultarCodigoPostalOperationCompleted = AddressOf Me.OnconsultarCodigoPostalOperationCompleted
            End If
            ' The argument order must match the synchronous call, because the service reads the
            ' wrapped elements by position and name.
            Me.InvokeAsync("consultarCodigoPostal", New Object() {opcion, codigoPostal, estado, municipio, colonia, claveAcceso}, Me.consultarCodigoPostalOperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarCodigoPostalOperationCompleted(ByVal arg As Object)
            ' Without a subscribed handler, the completion and any error in it are ignored.
            If (Not (Me.consultarCodigoPostalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here; they reach the handler inside the args and appear
                ' when Result is read.
                RaiseEvent consultarCodigoPostalCompleted(Me, New consultarCodigoPostalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/generarRegistrarLicenciaGratuita", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRegistrarLicenciaGratuita(ByVal rfc As String, ByVal razon_social As String, ByVal correo As String, ByVal telefono As String, ByVal nombre_propietario As String, ByVal clave_acceso As String) As struct_licencia
            ' Sends the six registration fields in this order. The reply's first element comes
            ' back as a struct_licencia, whose error code and message travel alongside the licence
            ' text.
            Dim results() As Object = Me.Invoke("generarRegistrarLicenciaGratuita", New Object() {rfc, razon_social, correo, telefono, nombre_propietario, clave_acceso})
            Return CType(results(0),struct_licencia)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRegistrarLicenciaGratuitaAsync(ByVal rfc As String, ByVal razon_social As String, ByVal correo As String, ByVal telefono As String, ByVal nombre_propietario As String, ByVal clave_acceso As String)
            ' Forwards with a Nothing userState to the overload that does the work.
            Me.generarRegistrarLicenciaGratuitaAsync(rfc, razon_social, correo, telefono, nombre_propietario, clave_acceso, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRegistrarLicenciaGratuitaAsync(ByVal rfc As String, ByVal razon_social As String, ByVal correo As String, ByVal telefono As String, ByVal nombre_propietario As String, ByVal clave_acceso As String, ByVal userState As Object)
            If (Me.generarRegistrarLicenciaGratuitaOperationCompleted Is Nothing) Then
                Me.generarRegistrarLicenciaGratuitaOperationCompleted = AddressOf Me.OngenerarRegistrarLicenciaGratuitaOperationCompleted
            End If
            ' Overlapping requests all share the one cached callback and can be told apart only
            ' through userState.
            Me.InvokeAsync("generarRegistrarLicenciaGratuita", New Object() {rfc, razon_social, correo, telefono, nombre_propietario, clave_acceso}, Me.generarRegistrarLicenciaGratuitaOperationCompleted, userState)
        End Sub
        
        Private Sub OngenerarRegistrarLicenciaGratuitaOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.generarRegistrarLicenciaGratuitaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generarRegistrarLicenciaGratuitaCompleted(Me, New generarRegistrarLicenciaGratuitaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/obtenerCuentaDORRILIA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtenerCuentaDORRILIA(ByVal rfcCiente As String, ByVal clave_acceso As String) As structCuentasCliente
            ' Takes two arguments. The reply at index 0 is a structCuentasCliente holding an
            ' account array plus error fields.
            Dim results() As Object = Me.Invoke("obtenerCuentaDORRILIA", New Object() {rfcCiente, clave_acceso})
            Return CType(results(0),structCuentasCliente)
        End Function
        
        '''<remarks/>
        Public Overloads Sub obtenerCuentaDORRILIAAsync(ByVal rfcCiente As String, ByVal clave_acceso As String)
            ' Forwards with a Nothing userState, as the other short overloads do.
            Me.obtenerCuentaDORRILIAAsync(rfcCiente, clave_acceso, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub obtenerCuentaDORRILIAAsync(ByVal rfcCiente As String, ByVal clave_acceso As String, ByVal userState As Object)
            If (Me.obtenerCuentaDORRILIAOperationCompleted Is Nothing) Then
                Me.obtenerCuentaDORRILIAOperationCompleted = AddressOf Me.OnobtenerCuentaDORRILIAOperationCompleted
            End If
            ' Sends the same two elements as the synchronous call, but the result is delivered
            ' through obtenerCuentaDORRILIACompleted.
            Me.InvokeAsync("obtenerCuentaDORRILIA", New Object() {rfcCiente, clave_acceso}, Me.obtenerCuentaDORRILIAOperationCompleted, userState)
        End Sub
        
        Private Sub OnobtenerCuentaDORRILIAOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is discarded.
            If (Not (Me.obtenerCuentaDORRILIACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent obtenerCuentaDORRILIACompleted(Me, New obtenerCuentaDORRILIACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending asynchronous call started with
            ' this same userState; Result on that call's event args then throws instead of
            ' returning.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Null or empty addresses count as non-local, so the credential rules above never
                ' fire for them.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed address, so a bad
            ' setting fails here, inside the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class structCP
        
        ''' <summary>
        ''' Holds the consultarCodigoPostal reply: a table of postal-code rows plus an error message
        ''' and code. The XmlType namespace has to match the service's for the serializer to map the
        ''' reply element onto this class.
        ''' </summary>
        Private dtCodigosPostalesField As System.Data.DataTable
        
        Private mensajeErrorField As String
        
        Private codigoErrorField As Integer
        
        '''<remarks/>
        Public Property dtCodigosPostales() As System.Data.DataTable
            Get
                Return Me.dtCodigosPostalesField
            End Get
            Set
                Me.dtCodigosPostalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mensajeError() As String
            Get
                Return Me.mensajeErrorField
            End Get
            Set
                Me.mensajeErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property codigoError() As Integer
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class structCuenta
        
        ''' <summary>
        ''' One account entry inside structCuentasCliente.lista_datos. It carries the rfc, usuario
        ''' and clave values as plain strings.
        ''' </summary>
        Private rfcField As String
        
        Private usuarioField As String
        
        Private claveField As String
        
        '''<remarks/>
        Public Property rfc() As String
            Get
                Return Me.rfcField
            End Get
            Set
                Me.rfcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class structCuentasCliente
        
        ''' <summary>
        ''' Holds the obtenerCuentaDORRILIA reply: error message and code together with the list of
        ''' accounts.
        ''' </summary>
        Private mensajeErrorField As String
        
        Private codigoErrorField As Integer
        
        ''' <summary>
        ''' When the reply has no entries this array can be Nothing or empty, so check it before
        ''' iterating.
        ''' </summary>
        Private lista_datosField() As structCuenta
        
        '''<remarks/>
        Public Property mensajeError() As String
            Get
                Return Me.mensajeErrorField
            End Get
            Set
                Me.mensajeErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property codigoError() As Integer
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lista_datos() As structCuenta()
            Get
                Return Me.lista_datosField
            End Get
            Set
                Me.lista_datosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class struct_licencia
        
        ''' <summary>
        ''' Holds the generarRegistrarLicenciaGratuita reply: the licencia string together with an
        ''' error message and code.
        ''' </summary>
        Private mensajeErrorField As String
        
        Private codigoErrorField As Integer
        
        Private licenciaField As String
        
        '''<remarks/>
        Public Property mensajeError() As String
            Get
                Return Me.mensajeErrorField
            End Get
            Set
                Me.mensajeErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property codigoError() As Integer
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property licencia() As String
            Get
                Return Me.licenciaField
            End Get
            Set
                Me.licenciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarSmtpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the whole reply array handed over by the completion callback; only element 0 is
        ''' ever read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As structSMTP
            Get
                ' Throws instead of returning when the call failed or was cancelled: a
                ' TargetInvocationException wrapping Error, or an InvalidOperationException for
                ' cancellation. Check Error and Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),structSMTP)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCodigoPostalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for one asynchronous consultarCodigoPostal call, set once by the
        ''' constructor.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As structCP
            Get
                ' The same guard as the other Result properties, so a failed postal-code lookup
                ' never yields a half-filled structCP.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),structCP)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRegistrarLicenciaGratuitaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for one licence request, taken unchanged from
        ''' InvokeCompletedEventArgs.Results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As struct_licencia
            Get
                ' A failed or cancelled registration throws here; a successful one returns
                ' struct_licencia from element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),struct_licencia)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtenerCuentaDORRILIACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for one account lookup, held until a handler asks for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As structCuentasCliente
            Get
                ' Rethrows the call's error, or reports cancellation, before casting element 0 to
                ' structCuentasCliente.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),structCuentasCliente)
            End Get
        End Property
    End Class
    
End Namespace
