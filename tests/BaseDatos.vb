Imports Xunit

' Points the program's own settings at the test database that ./run test prepares on MariaDB.
Public Module BaseDatos
    Public Const Cadena As String = "Server=127.0.0.1;Port=3306;Database=metrobill;Uid=metrobill;Pwd=metrobill;SslMode=None"

    Public Sub Preparar()
        My.MySettings.Default.TipoConexion = clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL
        My.MySettings.Default.CadenaConexion = Cadena
    End Sub

    Public Function Conector() As clsConectorBD.clsConectorBD
        Preparar()
        Return New clsConectorBD.clsConectorBD(Cadena, clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL)
    End Function
End Module
