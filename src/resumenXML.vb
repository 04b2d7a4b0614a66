' Holds the summary fields and raw text of one XML document; vigencia starts as an empty string.
Imports System.Xml

Public Class resumenXML
    Public serie As String
    Public folio As String
    Public RFCEmisor As String
    Public RFCReceptor As String
    Public total As String
    Public UUID As String
    Public XML As String
    Public vigencia As String = ""

End Class
