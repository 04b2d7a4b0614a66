Imports System.IO
Imports System.Globalization
Imports QuaviVel

Namespace MetroBill
Friend NotInheritable Class Program
    <STAThread()> _
    Public Shared Sub Main()
        ValidarFormatoNumericoEquipo()
        LeerConfiguracion()
        Dim version As String

        Dim conexionString As String = LeerConexion()
        If conexionString = "error" Then
            MessageBoxes.Show("Ocurrió un error al leer la conexión del programa" + vbCrLf + "Contacte a soporte técnico" + vbCrLf + conexionString(1), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        'Se muestra el formulario de bienvenida
        Dim frmBien As New frmBienvenida
        ' 4 matches the four progress steps set below.
        frmBien.pbrBienvenida.Maximum = 4
        frmBien.lblVersion.Text = My.Application.Info.Version.ToString
        frmBien.lblEstatus.Text = "Cargando..."
        frmBien.pbrBienvenida.Value = 1
        frmBien.Show()

        'Actualiza la BD
        frmBien.lblEstatus.Text = "Verificando/Actualizando la versión de base de datos"
        version = ActualizarBD()
        ' An empty result means no new version was reported, so the splash keeps the application
        ' version.
        If version <> "" Then
            frmBien.lblVersion.Text = "Base de datos actualizada a versión: " & version
        End If

        BuscarActualizaciones()

        'Se leen los datos de la empresa
        frmBien.pbrBienvenida.Value = 2
        frmBien.lblEstatus.Text = "Leyendo la licencia"
        ' A license error is only shown. Startup continues either way.
        Using licencia As New clsLicencia
            licencia.cargar_licencia_instalada()
            If licencia.mensajeDeError <> "" Then
                MessageBoxes.Show(licencia.mensajeDeError, "Error al cargar la licencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using

        'Se muestra la ventana de Login
        frmBien.pbrBienvenida.Value = 3
        ' Only TipoVersion 2 or higher can ask for login. Lower values leave the bar at 3.
        If My.Settings.TipoVersion >= 2 Then
            frmBien.lblEstatus.Text = "Esperando datos de inicio"
            If CBool(clsConfiguracion.LeerVariable("AUTENTICACION")) Then
                Application.Run(New frmLogin)
                If My.Settings.UsuarioCD.ToString.Trim = "" Then End 'ESTO ES CUANDO SE DA EN CANCELAR EN EL LOGIN
            End If
            frmBien.pbrBienvenida.Value = 4

        End If
        ' 0 is the setting's default, so user 1 is assumed when no login set an ID.
        If My.Settings.UsuarioID = 0 Then My.Settings.UsuarioID = 1

        frmBien.Dispose()
        GC.Collect()

		VerifcarLicenciaRegistrada()

        Application.Run(New frmPrincipal)
        GC.Collect()
    End Sub

    Private Shared Sub ValidarFormatoNumericoEquipo()
        Dim formatoNumerico As NumberFormatInfo

        ' These calls come first because SetCompatibleTextRenderingDefault must run before any
        ' window exists, and the format check below may already show a message box.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        '///////////////////////////////////////////////////////////////////////////////////
        'Establece la cultura de la aplicacion independientemente de la cultura de la 
        'computadora.
        'OJO No usar CultureInfo.CreateSpecificCulture porque utiliza como simbolo de moneda el simbolo $ + NMN (pesos mexicanos)
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("es-MX")

        '///////////////////////////////////////////////////////////////////////////////////
        'Valida que el formato de la cultura actual para el manejo de numeros sea el 
        'aceptable por esta aplicacion. Para el caso de Mexico se tiene que evaluar que se
        'acepten los numeros con el formato en el que el separador de decimales es el punto
        'y en el que el separador de miles es la coma.
        formatoNumerico = New CultureInfo("es-MX").NumberFormat
        ' A new es-MX culture picks up the user's Control Panel overrides when es-MX is the
        ' Windows locale, so altered separators or currency symbol are caught here and the program
        ' ends.
        If formatoNumerico.CurrencyDecimalSeparator <> "." Or _
                formatoNumerico.CurrencyGroupSeparator <> "," Or _
                formatoNumerico.CurrencySymbol <> "$" Or _
                formatoNumerico.NumberDecimalSeparator <> "." Or _
                formatoNumerico.NumberGroupSeparator <> "," Then

            MessageBoxes.Show("El formato de configuración para números está alterado en su computadora" + vbCrLf + _
                              "(Ejemplo: En vez de $9.99 (punto) aparecerá " & FormatCurrency(9.99) & " (coma))." & vbCrLf & vbCrLf & _
                              "Para corregir esto cambie el formato de números y monedas en Panel de Control" + vbCrLf + _
                              "-> Configuración Regional y de Idioma -> Formatos -> Configuración adicional.", _
                                                   "Formato de configuración regional de México incorrecta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If
    End Sub

    Private Shared Sub LeerConfiguracion()
        clsConfiguracion.cargarConfiguracionArchivo()

        Dim archivosReportes As FileInfo() 'Contiene la lista de archivos que se encuentran en en la carpeta reportes
        Dim di As New IO.DirectoryInfo(Application.StartupPath)

        'Se instalan los reportes antes que el programa principal
        archivosReportes = di.GetFiles("*.rpt", SearchOption.TopDirectoryOnly)
        For Each Reporte As FileInfo In archivosReportes
            Try
                ' A report already in the reportes folder is kept, and the copy in the startup
                ' folder stays. Any error, such as a missing reportes folder, is swallowed and the
                ' next file is tried.
                If Not System.IO.File.Exists(Application.StartupPath + "\reportes\" + Reporte.Name) Then
                    System.IO.File.Move(Reporte.FullName, Application.StartupPath + "\reportes\" + Reporte.Name)
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Shared Function LeerConexion() As String
        Dim conector As New clsConector
        ' leer_cadena is expected as "type&connection string". Without an "&", tipo(1) throws, and
        ' a non-numeric type makes CInt throw.
        Dim tipo() As String
        Try
            tipo = conector.leer_cadena.Split("&"c)
            My.Settings.TipoConexion = CInt(tipo(0))
            My.Settings.CadenaConexion = tipo(1)
        Catch ex As Exception
            conector.Dispose()
            Return "error"
        End Try

        ' Only the type part is returned. The connection string itself goes to
        ' My.Settings.CadenaConexion.
        LeerConexion = tipo(0)
        conector.Dispose()
    End Function

    Private Shared Sub BuscarActualizaciones()
        Select Case My.Settings.NombreProducto
            Case "DORRILIA Escritorio"
                AutoUpdater.Start("https://updates.example/enlaces/actualizacionesDORRILIAEscritorio.xml", False, False)
            Case "TF Facturas"
                AutoUpdater.Start("https://updates.example/enlaces/actualizacionesTFFacturas.xml", False, False)
            Case "Ecco Facturas"
                AutoUpdater.Start("https://updates.example/enlaces/actualizacionesEccoFacturas.xml", False, False)
            Case Else 'QuaviVel
                AutoUpdater.Start("https://updates.example/enlaces/actualizacionesQuaviVel.xml", False, False)
        End Select
    End Sub

    Private Shared Function ActualizarBD() As String
        ActualizarBD = ""
        ' Any failure in the database update is swallowed, and the function returns "", so startup
        ' goes on.
        Try
            Using actBase As New clsActualizacionBase
                ' The first run calls the update with an empty version and True. EsPrimeraVez is
                ' cleared only if that call does not throw.
                If My.Settings.EsPrimeraVez Then
                    ActualizarBD = actBase.ActualizarBaseDeDatos("", True)
                    My.Settings.EsPrimeraVez = False
                ElseIf My.Settings.TipoDesarrollo >= 4 Then
                    ActualizarBD = actBase.ActualizarBaseDeDatos(My.Application.Info.Version.ToString)
                Else
                    ActualizarBD = actBase.ActualizarBaseDeDatos(My.Application.Info.Version.ToString)
                End If
            End Using
        Catch
        End Try
    End Function
	
	Private Shared Sub VerifcarLicenciaRegistrada()
        If Not CBool(clsConfiguracion.LeerVariable("LICENCIA_REGISTRADA")) Then
            Dim stringRegistro As String = ""
            If stringRegistro = "" Then
                clsConfiguracion.GuardarVariable("LICENCIA_REGISTRADA", "True")
            End If
        End If
    End Sub
End Class
End Namespace
