Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

' Generated part of the GeneraLic web reference (Reference.vb): the reply state of StructLic,
' in the layout the proxy generator writes it. enOK (0) is a licence found.
Namespace GeneraLic
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum eStateSL
        
        '''<remarks/>
        enOK
    End Enum
End Namespace
