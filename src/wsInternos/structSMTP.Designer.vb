Option Strict Off
Option Explicit On

Namespace wsInternos
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class structSMTP

        Private dtSMTPsField As System.Data.DataTable

        Private mensajeErrorField As String

        Private codigoErrorField As Integer

        Private strHostField As String

        Private usaSeguridadSSLField As Boolean

        Private intPuertoField As Integer

        '''<remarks/>
        Public Property dtSMTPs() As System.Data.DataTable
            Get
                Return Me.dtSMTPsField
            End Get
            Set(value As System.Data.DataTable)
                Me.dtSMTPsField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property mensajeError() As String
            Get
                Return Me.mensajeErrorField
            End Get
            Set(value As String)
                Me.mensajeErrorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property codigoError() As Integer
            Get
                Return Me.codigoErrorField
            End Get
            Set(value As Integer)
                Me.codigoErrorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property strHost() As String
            Get
                Return Me.strHostField
            End Get
            Set(value As String)
                Me.strHostField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property usaSeguridadSSL() As Boolean
            Get
                Return Me.usaSeguridadSSLField
            End Get
            Set(value As Boolean)
                Me.usaSeguridadSSLField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property intPuerto() As Integer
            Get
                Return Me.intPuertoField
            End Get
            Set(value As Integer)
                Me.intPuertoField = Value
            End Set
        End Property
    End Class


End Namespace
