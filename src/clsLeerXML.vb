' Declares part of a disposable class holding two empty-initialised strings and a private integer
' property.
Imports MySql.Data.MySqlClient

Partial Public Class clsLeerXML
    Implements IDisposable

    Public MensajeDeError As String = ""
    Private Property dbDecrypt As Integer

    Public VersionesActualizadas As String = ""

End Class
