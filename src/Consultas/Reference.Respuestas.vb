' Defines the response shapes returned by the Consultas web service operations, and the event
' arguments that deliver those responses to asynchronous completion handlers. The three resp_
' classes are plain XML-serializable containers. Their public properties map to response elements
' in the service namespace, and each carries an Estado code and a MensajeDeError text alongside
' its payload. Each CompletedEventArgs class wraps one operation's raw results array together with
' its error, cancellation flag and caller state. Its Result property checks the error and
' cancellation state before it casts the first array element to the operation's response type.
' Several operations share a response type, so resp_Consulta_CFDI and resp_Acuse each back more
' than one argument class.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Consultas
    
    ''' <summary>
    ''' XmlSerializer reads this type from elements in the namespace named on XmlTypeAttribute and
    ''' matches each public property by its exact name, so renaming Xml, MensajeDeError or Estado
    ''' stops that value from being filled. SerializableAttribute lets the object be
    ''' binary-serialized through its private fields instead. Five of the argument classes below
    ''' return this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class resp_Consulta_CFDI
        
        ''' <summary>
        ''' Backing field for Xml. It stays Nothing when the reply has no Xml element, so callers
        ''' must check for Nothing before parsing it.
        ''' </summary>
        Private xmlField As String
        
        ''' <summary>
        ''' Error text from the service. It is Nothing when the element is absent, and it is kept
        ''' separate from Estado, so both must be read to judge the reply.
        ''' </summary>
        Private mensajeDeErrorField As String
        
        ''' <summary>
        ''' Integer status. When the element is missing it keeps the default 0, so a zero cannot by
        ''' itself be told apart from an absent value.
        ''' </summary>
        Private estadoField As Integer
        
        Public Property Xml() As String
            Get
                Return Me.xmlField
            End Get
            Set
                Me.xmlField = value
            End Set
        End Property
        
        Public Property MensajeDeError() As String
            Get
                Return Me.mensajeDeErrorField
            End Get
            Set
                Me.mensajeDeErrorField = value
            End Set
        End Property
        
        Public Property Estado() As Integer
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Counters returned only through ConsultarSaldoTimbresCompletedEventArgs, together with RFC,
    ''' error text and status. Each Integer falls back to 0 when its element is omitted. The type
    ''' enforces no relation among Contratados, Emitidos, Cancelados and Disponibles, so any sum or
    ''' difference a caller relies on must be checked by that caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class resp_Datos_Timbres
        
        Private contratadosField As Integer
        
        Private emitidosField As Integer
        
        Private canceladosField As Integer
        
        Private disponiblesField As Integer
        
        ''' <summary>
        ''' The field casing differs from the property name RFC. XML mapping follows the property,
        ''' but binary serialization records this field name, so renaming it changes stored data.
        ''' </summary>
        Private rFCField As String
        
        Private mensajeDeErrorField As String
        
        Private estadoField As Integer
        
        Public Property Contratados() As Integer
            Get
                Return Me.contratadosField
            End Get
            Set
                Me.contratadosField = value
            End Set
        End Property
        
        Public Property Emitidos() As Integer
            Get
                Return Me.emitidosField
            End Get
            Set
                Me.emitidosField = value
            End Set
        End Property
        
        Public Property Cancelados() As Integer
            Get
                Return Me.canceladosField
            End Get
            Set
                Me.canceladosField = value
            End Set
        End Property
        
        Public Property Disponibles() As Integer
            Get
                Return Me.disponiblesField
            End Get
            Set
                Me.disponiblesField = value
            End Set
        End Property
        
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property
        
        Public Property MensajeDeError() As String
            Get
                Return Me.mensajeDeErrorField
            End Get
            Set
                Me.mensajeDeErrorField = value
            End Set
        End Property
        
        Public Property Estado() As Integer
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response type shared by ConsultarAcuseCancelacion and ConsultarAcuseTimbrado. The document
    ''' arrives as an ordinary string in Xml, so the caller must parse it separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class resp_Acuse
        
        Private rFCEmisorField As String
        
        Private xmlField As String
        
        Private mensajeDeErrorField As String
        
        Private estadoField As Integer
        
        Public Property RFCEmisor() As String
            Get
                Return Me.rFCEmisorField
            End Get
            Set
                Me.rFCEmisorField = value
            End Set
        End Property
        
        Public Property Xml() As String
            Get
                Return Me.xmlField
            End Get
            Set
                Me.xmlField = value
            End Set
        End Property
        
        Public Property MensajeDeError() As String
            Get
                Return Me.mensajeDeErrorField
            End Get
            Set
                Me.mensajeDeErrorField = value
            End Set
        End Property
        
        Public Property Estado() As Integer
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of ConsultarCfdiUuid to a completion handler. The base
    ''' AsyncCompletedEventArgs keeps Error, Cancelled and UserState, and this class adds only typed
    ''' access to the first results element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCfdiUuidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array exactly as handed over. It may be Nothing when the call failed or was
        ''' cancelled, which is why Result checks state before indexing it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can build these arguments. The array is
        ''' stored by reference and not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Consulta_CFDI
            Get
                ' Throws before the array is touched: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                ' Read Error and Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                ' The reply is expected in slot 0. An object of another type there throws
                ' InvalidCastException, while a Nothing slot simply returns Nothing.
                Return CType(Me.results(0),resp_Consulta_CFDI)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as ConsultarCfdiUuidCompletedEventArgs, typed to resp_Acuse for the
    ''' cancellation acknowledgement query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarAcuseCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Acuse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Acuse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Shares resp_Acuse with the cancellation acknowledgement, so a handler cannot tell the two
    ''' apart by result type. Only the event it subscribed to identifies the operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarAcuseTimbradoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Acuse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Acuse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The only argument class typed to resp_Datos_Timbres. Reading Result after a failure throws
    ''' instead of returning zero counters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarSaldoTimbresCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Datos_Timbres
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Datos_Timbres)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ConsultarCfdi, ConsultarCfdiUuid, ConsultarCfdiUuidClave, ConsultarCancelacion and
    ''' ConsultarCfdisEmitidosTexto all resolve to resp_Consulta_CFDI. They differ only in class
    ''' name and the event that carries them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCfdiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Consulta_CFDI
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Consulta_CFDI)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same checks as its siblings. The key-based lookup still yields an ordinary
    ''' resp_Consulta_CFDI, so a handler reads Estado and MensajeDeError the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCfdiUuidClaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Consulta_CFDI
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Consulta_CFDI)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed to resp_Consulta_CFDI rather than resp_Acuse, so this cancellation query returns its
    ''' data in Xml and Estado, not in RFCEmisor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Consulta_CFDI
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resp_Consulta_CFDI)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike its siblings, this result is a DataTable rather than a resp_ object. Its columns are
    ''' whatever the reply carried, so code reading it should look columns up by name and handle
    ''' absent ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCfdisEmitidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' A reply without a table leaves Nothing in slot 0, so check for Nothing before
                ' reading Rows.
                Return CType(Me.results(0),DataTable)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Counterpart of ConsultarCfdisEmitidos that returns resp_Consulta_CFDI. Its data arrives in
    ''' the string and status fields rather than as a DataTable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCfdisEmitidosTextoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As resp_Consulta_CFDI
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as the other resp_Consulta_CFDI classes. Swapping the type here
                ' without changing the operation reply would throw InvalidCastException at first
                ' read.
                Return CType(Me.results(0),resp_Consulta_CFDI)
            End Get
        End Property
    End Class
    
End Namespace
