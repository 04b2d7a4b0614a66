' Defines the message types for a SOAP web-service client. Three plain data classes are mapped by
' XmlSerializer to and from the service's XML, and three completion-event argument classes each
' hand one of those data classes back from an asynchronous call. Every data class keeps each value
' in a private backing field behind a public read/write property, which XmlSerializer needs in
' order to fill an instance from a response. Each event-args class receives the raw results array
' when it is built, and casts its first element only when Result is read, after checking for an
' error or cancellation. No Shared state exists; all state lives in each object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServiceDORRILIA
    
    ''' <summary>
    ''' XmlType places the type in the service's XML namespace. The properties carry no XmlElement
    ''' attributes, so each element name is the property name exactly, and XmlSerializer writes
    ''' elements in declaration order. Renaming or reordering a property therefore changes the wire
    ''' format, and a renamed element in a response would simply not be read into this object.
    ''' Serializable also lets runtime serializers copy the private fields, and DebuggerStepThrough
    ''' makes the debugger skip over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructCfd
        
        ''' <summary>
        ''' Every value here is stored as text, including the amounts and the issue date. Nothing is
        ''' parsed or validated, so callers must convert MontoOperacion, MontoImpuesto and
        ''' FechaExpedicion themselves, and an element absent from a response leaves its field
        ''' Nothing.
        ''' </summary>
        Private rfcEmisorField As String
        
        Private rfcReceptorField As String
        
        Private versionField As String
        
        Private serieField As String
        
        Private folioField As String
        
        Private fechaExpedicionField As String
        
        Private montoOperacionField As String
        
        Private montoImpuestoField As String
        
        Private tipoComprobanteField As String
        
        Private cadenaField As String
        
        Private firmaField As String
        
        Private serieCertificadoField As String
        
        Private cfdiField As String
        
        Private timbreField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Integer status code; when its element is missing from a response it stays at the default
        ''' 0, which cannot be told apart from a 0 that was actually sent.
        ''' </summary>
        Private stateField As Integer
        
        Public Property RfcEmisor() As String
            Get
                Return Me.rfcEmisorField
            End Get
            Set
                Me.rfcEmisorField = value
            End Set
        End Property
        
        Public Property RfcReceptor() As String
            Get
                Return Me.rfcReceptorField
            End Get
            Set
                Me.rfcReceptorField = value
            End Set
        End Property
        
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        Public Property Folio() As String
            Get
                Return Me.folioField
            End Get
            Set
                Me.folioField = value
            End Set
        End Property
        
        Public Property FechaExpedicion() As String
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        Public Property MontoOperacion() As String
            Get
                Return Me.montoOperacionField
            End Get
            Set
                Me.montoOperacionField = value
            End Set
        End Property
        
        Public Property MontoImpuesto() As String
            Get
                Return Me.montoImpuestoField
            End Get
            Set
                Me.montoImpuestoField = value
            End Set
        End Property
        
        Public Property TipoComprobante() As String
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        Public Property Cadena() As String
            Get
                Return Me.cadenaField
            End Get
            Set
                Me.cadenaField = value
            End Set
        End Property
        
        Public Property Firma() As String
            Get
                Return Me.firmaField
            End Get
            Set
                Me.firmaField = value
            End Set
        End Property
        
        Public Property SerieCertificado() As String
            Get
                Return Me.serieCertificadoField
            End Get
            Set
                Me.serieCertificadoField = value
            End Set
        End Property
        
        Public Property Cfdi() As String
            Get
                Return Me.cfdiField
            End Get
            Set
                Me.cfdiField = value
            End Set
        End Property
        
        Public Property Timbre() As String
            Get
                Return Me.timbreField
            End Get
            Set
                Me.timbreField = value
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
        
        ''' <summary>
        ''' The lowercase name is the XML element name as written; changing its case would stop it
        ''' from matching the element.
        ''' </summary>
        Public Property state() As Integer
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds four integer counters plus two text values. The class computes nothing and checks no
    ''' relation among the counters, so each is whatever the service sent, or 0 when its element is
    ''' omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class datos_cliente_struct
        
        ''' <summary>
        ''' Integer counters default to 0 rather than Nothing, so an omitted counter reads as zero.
        ''' </summary>
        Private contratadosField As Integer
        
        Private emitidosField As Integer
        
        Private canceladosField As Integer
        
        Private disponiblesField As Integer
        
        Private rfcField As String
        
        Private _ERRORField As String
        
        Public Property contratados() As Integer
            Get
                Return Me.contratadosField
            End Get
            Set
                Me.contratadosField = value
            End Set
        End Property
        
        Public Property emitidos() As Integer
            Get
                Return Me.emitidosField
            End Get
            Set
                Me.emitidosField = value
            End Set
        End Property
        
        Public Property cancelados() As Integer
            Get
                Return Me.canceladosField
            End Get
            Set
                Me.canceladosField = value
            End Set
        End Property
        
        Public Property disponibles() As Integer
            Get
                Return Me.disponiblesField
            End Get
            Set
                Me.disponiblesField = value
            End Set
        End Property
        
        Public Property rfc() As String
            Get
                Return Me.rfcField
            End Get
            Set
                Me.rfcField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The leading underscore is legal in an XML element name, so this property serializes
        ''' under the name _ERROR exactly as spelled.
        ''' </summary>
        Public Property _ERROR() As String
            Get
                Return Me._ERRORField
            End Get
            Set
                Me._ERRORField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same serialization rules as StructCfd: property names are element names, and declaration
    ''' order is write order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructCancel
        
        Private rfcSolicitanteField As String
        
        Private fechaField As String
        
        ''' <summary>
        ''' UUIDs is a single String rather than an array, so it maps to one XML element holding one
        ''' text value; any splitting of that value is left to the caller.
        ''' </summary>
        Private uUIDsField As String
        
        Private noSerieFirmanteField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Integer, unlike the text fields, so an absent element yields 0 instead of Nothing.
        ''' </summary>
        Private stateField As Integer
        
        Public Property RfcSolicitante() As String
            Get
                Return Me.rfcSolicitanteField
            End Get
            Set
                Me.rfcSolicitanteField = value
            End Set
        End Property
        
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        Public Property UUIDs() As String
            Get
                Return Me.uUIDsField
            End Get
            Set
                Me.uUIDsField = value
            End Set
        End Property
        
        Public Property NoSerieFirmante() As String
            Get
                Return Me.noSerieFirmanteField
            End Get
            Set
                Me.noSerieFirmanteField = value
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
        
        Public Property state() As Integer
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous operation. The base class stores the exception, the
    ''' cancellation flag and the caller's user state, while this class keeps the untyped results
    ''' array for Result to unwrap.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_TicketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference that was passed in, not a copy, so later changes to that array
        ''' are visible through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build one; the base constructor records
        ''' the exception, cancellation and user state before the results are kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructCfd
            Get
                ' Throws before any cast. The base class raises a TargetInvocationException
                ' wrapping Error when the call failed, or an InvalidOperationException when it was
                ' cancelled, so Result is readable only on success. Check Error and Cancelled
                ' first to avoid the throw.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is used. A Nothing array throws NullReferenceException and an
                ' empty one throws IndexOutOfRangeException. An element of another type raises
                ' InvalidCastException, while a Nothing element is returned as Nothing.
                Return CType(Me.results(0),StructCfd)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Cancel_TicketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Identical construction to the other event-args types; only the type Result casts to
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As StructCancel
            Get
                Me.RaiseExceptionIfNecessary
                ' Same unwrap as above, but the first element must be a StructCancel or be
                ' Nothing; any other type fails the cast here.
                Return CType(Me.results(0),StructCancel)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Consultar_timbresCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results untouched; no conversion happens until Result is read, so a bad
        ''' payload surfaces only at that point.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As datos_cliente_struct
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the counters object. After a successful call whose first result is
                ' Nothing, the caller receives Nothing and must check it before reading any
                ' counter.
                Return CType(Me.results(0),datos_cliente_struct)
            End Get
        End Property
    End Class
End Namespace
