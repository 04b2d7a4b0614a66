Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Generated parts of the Timbrado web reference (Service1.vb): reply structures, completion
' delegates and event arguments, in the layout the proxy generator writes them.
Namespace Timbrado
    
    ''' <summary>
    ''' Reply structure that XmlSerializer fills from the SOAP response. The XmlType attribute
    ''' places its elements in the namespace named there, so a reply matches this class only while
    ''' that namespace agrees with the service's schema. Each public read/write property becomes a
    ''' child element with exactly the property's name, so renaming a property, even just its case,
    ''' changes the element it is read from. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructCfd
        
        ''' <summary>
        ''' Backing field for RfcEmisor. Each property in these classes passes its field straight
        ''' through, with no validation, trimming or conversion, so callers read exactly the text
        ''' the reply carried.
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
        ''' Integer status of the reply. Nothing shown gives its values a meaning, so callers decide
        ''' what counts as success. If the element is absent, XmlSerializer leaves the Integer
        ''' default of 0, which cannot be told apart from a 0 actually sent.
        ''' </summary>
        Private stateField As Integer
        
        ''' <summary>
        ''' Read-write so XmlSerializer can assign it during deserialization. A getter-only property
        ''' would be skipped and would stay Nothing.
        ''' </summary>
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
        
        ''' <summary>
        ''' The date is kept as text and nothing here parses or checks it. Its format is whatever
        ''' the service sends, and any conversion to Date is up to the caller.
        ''' </summary>
        Public Property FechaExpedicion() As String
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is a String, not a number, so deserialization does no rounding or
        ''' culture-dependent parsing. A caller that converts it must choose the culture explicitly,
        ''' because the text's decimal separator is fixed by the sender, not by this machine.
        ''' </summary>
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
        
        ''' <summary>
        ''' Like the other String members, it stays Nothing when the reply omits the element and
        ''' becomes an empty string when the element is present but empty. Callers should handle
        ''' both cases.
        ''' </summary>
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
        
        ''' <summary>
        ''' Taken as a plain string with no XML parsing of its own. If the service sends structured
        ''' content here, it arrives as the element's text and must be processed further by the
        ''' caller.
        ''' </summary>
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
        ''' The lower-case name makes XmlSerializer expect an element spelled exactly "state".
        ''' Pascal-casing the property would change the element name it reads from.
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
    ''' Result type of both CancelaDORRILIA and CancelaRV, as their event-args classes below show.
    ''' It is serialized under the same namespace and naming rules as StructCfd.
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
        ''' Held as one String rather than an array, despite the plural name. No splitting happens
        ''' here, so any list format inside the value is the caller's to interpret.
        ''' </summary>
        Private uUIDsField As String
        
        Private noSerieFirmanteField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Same default-0 rule as StructCfd.state: an omitted status reads as 0.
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
        
        ''' <summary>
        ''' Named "state" in lower case for the same element-name reason as in StructCfd.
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
    ''' Result type of ConsultarFolios. It holds only a description and a status, both read as plain
    ''' values with no conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructSaldo
        
        Private descripcionField As String
        
        Private stateField As Integer
        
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
    ''' Result type of Obtenerdatos. It is the only structure here that contains an array of another
    ''' of these types, in addition to its own message and status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructCliente
        
        ''' <summary>
        ''' Stays Nothing when the reply has no list element, and is an empty array when the element
        ''' is present with no items. Callers should check for both before indexing it.
        ''' </summary>
        Private lista_datosField As StructDatosCliente()
        
        Private mensajeField As String
        
        Private stateField As Integer
        
        ''' <summary>
        ''' With no array attributes given, XmlSerializer reads this as a wrapper element named
        ''' after the property, holding one element per item named after the item type. Renaming
        ''' either the property or StructDatosCliente changes the XML it expects.
        ''' </summary>
        Public Property lista_datos() As StructDatosCliente()
            Get
                Return Me.lista_datosField
            End Get
            Set
                Me.lista_datosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lower-case, unlike the Descripcion members of the other structures, so it maps to an
        ''' element named "mensaje". Code that reads messages generically cannot assume a common
        ''' member name across these replies.
        ''' </summary>
        Public Property mensaje() As String
            Get
                Return Me.mensajeField
            End Get
            Set
                Me.mensajeField = value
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
    ''' Item type of StructCliente.lista_datos. It has no status of its own, so success is judged
    ''' from the enclosing StructCliente.state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructDatosCliente
        
        Private cuentaField As String
        
        Private claveField As String
        
        ''' <summary>
        ''' Lower-case like state, so the element it reads is spelled "cuenta" exactly.
        ''' </summary>
        Public Property cuenta() As String
            Get
                Return Me.cuentaField
            End Get
            Set
                Me.cuentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as plain text with no masking or conversion. Whatever the reply carries ends up in
        ''' memory and in anything the caller logs.
        ''' </summary>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result type of RetencionRV. Its shape matches StructSaldo, but it is a separate type, so a
    ''' value of one cannot be cast to the other even though their members match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructRet
        
        Private descripcionField As String
        
        Private stateField As Integer
        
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
    ''' Result type of CancelRetRV. It has the same two members as StructRet but is distinct from
    ''' it, so each completion's Result must be read as its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructCancelRet
        
        Private descripcionField As String
        
        Private stateField As Integer
        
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
    ''' Result type of GeneraRet, with the same description-and-status layout as StructRet and
    ''' StructCancelRet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructRetencion
        
        Private descripcionField As String
        
        Private stateField As Integer
        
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
    ''' Result type shared by GenerarPDFRet, GenerarPdfCfdi and GeneraPdfCfdi. Unlike the other
    ''' replies, its status member is named Estado, so code written against a member named state
    ''' does not apply here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StructPDF
        
        ''' <summary>
        ''' XmlSerializer maps a Byte() to base64 text in the XML and decodes it on reading. The
        ''' array therefore holds the decoded file content, ready to write out, and stays Nothing
        ''' when the element is missing.
        ''' </summary>
        Private archivoField As Byte()
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Status with the same default-0 behaviour as state, read from an element named "Estado".
        ''' </summary>
        Private estadoField As Integer
        
        Public Property Archivo() As Byte()
            Get
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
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
        
        Public Property Estado() As Integer
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub TimbradoDORRILIACompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoDORRILIACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoDORRILIACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values gathered for the finished call. Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build it. The exception and cancelled
        ''' arguments go to AsyncCompletedEventArgs, which exposes them as Error and Cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception and cancelled to the base class is what lets Result refuse to
            ' return a value after a failed or cancelled call. Without it, Result would cast
            ' whatever the array held.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCfd
            Get
                ' Throws before anything is read from the results. When Error is set, it throws a
                ' TargetInvocationException wrapping that error; when the call was cancelled, it
                ' throws an InvalidOperationException. A completion handler should test Error and
                ' Cancelled before touching Result.
                Me.RaiseExceptionIfNecessary
                ' Reached only on success. CType returns Nothing when element 0 is Nothing and
                ' throws InvalidCastException when it holds an object of another type.
                Return CType(Me.results(0),StructCfd)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub CancelaDORRILIACompletedEventHandler(ByVal sender As Object, ByVal e As CancelaDORRILIACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelaDORRILIACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as in the other event-args classes: the raw results, read only by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCancel
            Get
                ' Result, with the same failure and cancellation checks, for the CancelaDORRILIA
                ' completion.
                Me.RaiseExceptionIfNecessary
                ' A null element gives Nothing, so a handler should check for Nothing before
                ' reading UUIDs or state.
                Return CType(Me.results(0),StructCancel)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub TimbradoRVCompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoRVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the TimbradoRV call, accessed only through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCfd
            Get
                ' Same check-then-cast order as the other Result properties: the exception check
                ' must come first, or a failed call would surface as a cast error instead of its
                ' real cause.
                Me.RaiseExceptionIfNecessary
                ' Returns the same StructCfd type as TimbradoDORRILIACompletedEventArgs.Result, so
                ' code that processes a StructCfd can serve both completions. Only the event-args
                ' types differ.
                Return CType(Me.results(0),StructCfd)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub CancelaRVCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelaRVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the CancelaRV call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCancel
            Get
                Me.RaiseExceptionIfNecessary
                ' Gives the same StructCancel type as the CancelaDORRILIA completion, so one
                ' routine that reads state and Descripcion can handle both.
                Return CType(Me.results(0),StructCancel)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ConsultarFoliosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarFoliosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarFoliosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the ConsultarFolios call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructSaldo
            Get
                ' Throws here rather than returning Nothing when the query failed, so a handler
                ' that only reads Result needs its own exception handling.
                Me.RaiseExceptionIfNecessary
                ' The cast yields StructSaldo, whose only contents are Descripcion and state.
                Return CType(Me.results(0),StructSaldo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ObtenerdatosCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerdatosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerdatosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the Obtenerdatos call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCliente
            Get
                Me.RaiseExceptionIfNecessary
                ' After this cast, the caller must still check lista_datos for Nothing or an empty
                ' array before looping over it. A successful call does not guarantee the list is
                ' there.
                Return CType(Me.results(0),StructCliente)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub RetencionRVCompletedEventHandler(ByVal sender As Object, ByVal e As RetencionRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetencionRVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the RetencionRV call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructRet
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields StructRet. Its status is read from state, as in the other non-PDF
                ' replies.
                Return CType(Me.results(0),StructRet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub CancelRetRVCompletedEventHandler(ByVal sender As Object, ByVal e As CancelRetRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelRetRVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the CancelRetRV call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructCancelRet
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields StructCancelRet, a separate type from StructCancel, so code written for
                ' the CancelaRV completion does not accept this value unchanged.
                Return CType(Me.results(0),StructCancelRet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub GeneraRetCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraRetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GeneraRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the GeneraRet call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructRetencion
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields StructRetencion after the usual error and cancellation checks.
                Return CType(Me.results(0),StructRetencion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub GenerarPDFRetCompletedEventHandler(ByVal sender As Object, ByVal e As GenerarPDFRetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerarPDFRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the GenerarPDFRet call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructPDF
            Get
                ' Failure surfaces here as an exception. After a successful call, Estado in the
                ' returned StructPDF still has to be checked for the service's own status.
                Me.RaiseExceptionIfNecessary
                ' The cast gives StructPDF, whose Archivo may be Nothing even when the call itself
                ' completed without error.
                Return CType(Me.results(0),StructPDF)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub GenerarPdfCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As GenerarPdfCfdiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerarPdfCfdiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the GenerarPdfCfdi call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructPDF
            Get
                ' Same check-before-read sequence as GenerarPDFRetCompletedEventArgs.Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the same StructPDF type as the other two PDF completions, so one routine
                ' that saves Archivo can serve all three.
                Return CType(Me.results(0),StructPDF)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub GeneraPdfCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPdfCfdiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GeneraPdfCfdiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the GeneraPdfCfdi call. Its name differs from GenerarPdfCfdi by only a
        ''' few letters, so handlers must be wired to the matching event.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StructPDF
            Get
                ' Throws for a failed or cancelled call before the cast on the next line is
                ' attempted.
                Me.RaiseExceptionIfNecessary
                ' Last of the three StructPDF results. As with the others, check Estado and
                ' whether Archivo is Nothing before writing the bytes anywhere.
                Return CType(Me.results(0),StructPDF)
            End Get
        End Property
    End Class
End Namespace
