Imports System.Configuration
Imports System.Reflection
Imports Xunit

' The tests share the program's settings, its database and its Configuracion.txt: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Points the program's own settings at the test database that ./run test prepares on MariaDB.
' The program's Settings class is Friend, so it is reached through its public base class.
Public Module BaseDatos
    ' The database ./run prepares: $METROBILL_DB, or metrobill.
    Public ReadOnly Cadena As String = "Server=127.0.0.1;Port=3306;Database=" & If(Environment.GetEnvironmentVariable("METROBILL_DB"), "metrobill") & ";Uid=metrobill;Pwd=metrobill;SslMode=None"

    Public ReadOnly Property Ajustes As ApplicationSettingsBase
        Get
            Return CType(GetType(clsCliente).Assembly.GetType("Settings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        End Get
    End Property

    Private _iniciado As Boolean

    ''' <summary>
    ''' What the program's start (Program.Main) leaves behind, done once: the connection of
    ''' Conexion.txt, the product code RVFE (TipoDesarrollo 0), the servers' addresses, and the
    ''' licence load, which finds no Licencia.lic, is refused by the licence server's stand-in and
    ''' leaves the demo settings.
    ''' </summary>
    Public Sub Preparar()
        If Not _iniciado Then
            ' The program saves its user settings (e.g. on closing the main window); a run starts
            ' from their defaults, as a new installation does.
            Ajustes.Reset()
        End If
        Ajustes("TipoConexion") = CInt(clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL)
        Ajustes("CadenaConexion") = Cadena
        If _iniciado Then Return
        _iniciado = True
        ' The program makes documentos\ in its folder, which under a test is the test host's.
        Dim documentos As String = IO.Path.Combine(Application.StartupPath, "documentos")
        If Not IO.Directory.Exists(documentos) Then
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub(o, e) If IO.Directory.Exists(documentos) Then IO.Directory.Delete(documentos, True)
        End If
        Ajustes("TipoDesarrollo") = 0
        Servidores.Iniciar()
        Using licencia As New clsLicencia
            licencia.cargar_licencia_instalada()
        End Using
    End Sub

    Public Function Conector() As clsConectorBD.clsConectorBD
        Preparar()
        Return New clsConectorBD.clsConectorBD(Cadena, clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL)
    End Function

    ''' <summary>Runs a statement with parameters (test set-up and clean-up only).</summary>
    Public Sub Ejecutar(ByVal sql As String, ParamArray valores() As Object)
        Using con As New MySql.Data.MySqlClient.MySqlConnection(Cadena)
            con.Open()
            Using com As New MySql.Data.MySqlClient.MySqlCommand(sql, con)
                For i As Integer = 0 To valores.Length - 1
                    com.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                com.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A member of the program's window or control, public or not (its controls are Friend).</summary>
    Public Function Miembro(ByVal objeto As Object, ByVal nombre As String) As Object
        Const todos As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p As PropertyInfo = objeto.GetType().GetProperty(nombre, todos)
        If p IsNot Nothing Then Return p.GetValue(objeto)
        Return objeto.GetType().GetField(nombre, todos).GetValue(objeto)
    End Function

    ''' <summary>A press of a ribbon or bubble-bar button, as a click raises it.</summary>
    Public Sub Pulsar(ByVal boton As DevComponents.DotNetBar.BaseItem)
        GetType(DevComponents.DotNetBar.BaseItem).GetMethod("RaiseClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, Type.EmptyTypes, Nothing).Invoke(boton, Nothing)
    End Sub

    ''' <summary>
    ''' Shows the main window as the start does; without a licence it opens the set-up wizard over
    ''' the tabs, and the user leaves it.
    ''' </summary>
    Public Sub Abrir(ByVal ventana As MetroBill.frmPrincipal, ByVal d As Dialogos)
        ventana.Show()
        Application.DoEvents()
        Assert.True(d.Errores.Count = 0, d.Todo)
        CType(Miembro(Miembro(Miembro(ventana, "_Commands"), "WizardCommands"), "Cancel"), DevComponents.DotNetBar.Command).Execute()
        Application.DoEvents()
        Assert.True(d.Errores.Count = 0, d.Todo)
    End Sub
End Module

