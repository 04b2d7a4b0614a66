' Writes Conexion.txt ("tipo&cadena&producto") encrypted with the program's own clsLicenciaRV,
' as ConnectorControl does. Usage: Conexion.exe <Conexion.txt> <tipo> <cadena> <producto>
Module EscribirConexion
    Sub Main(args As String())
        IO.File.WriteAllText(args(0), New clsLicenciaRV().encriptar_conexion(args(1) & "&" & args(2) & "&" & args(3)))
    End Sub
End Module
