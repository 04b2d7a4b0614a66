' Plain stand-in for the AccessDatabase helper that compacts and repairs the program's Access (Jet)
' data file through the Access engine (DAO/JRO), which can't be had here. It holds only the members
' clsActualizacionBase calls: CompactDataBase checks that the source file is there and, when the
' destination is another file, copies it there; the file itself is left as it is.
Imports System.IO

Public NotInheritable Class AccessDatabase

    Public Enum AccessDatabaseTypeEnum
        dbVersion40
    End Enum

    Private Sub New()
    End Sub

    Public Shared Sub CompactDataBase(ByVal sourceFile As String, ByVal sourcePassword As String, ByVal destinationFile As String, ByVal destinationPassword As String, ByVal version As AccessDatabaseTypeEnum)
        If Not File.Exists(sourceFile) Then Throw New FileNotFoundException("No se encontró la base de datos a compactar.", sourceFile)
        If Not String.Equals(Path.GetFullPath(sourceFile), Path.GetFullPath(destinationFile), StringComparison.OrdinalIgnoreCase) Then
            File.Copy(sourceFile, destinationFile, True)
        End If
    End Sub

End Class
