' Reads a license file and copies its user, credentials, issuer RFC, dates, version tier and
' branch list into My.Settings, with the path taken chosen by My.Settings.TipoDesarrollo. In mode
' 0, if the default file is missing, recuperar_licencia_servicio_web downloads a license from the
' web service and writes it to the same default path. That method reports failure through
' clsConfiguracion._MensajeError, which cargar_licencia checks before reading the file. Load
' errors are kept in a private field exposed by mensajeDeError. Branches listed in the license are
' added as companies by agregar_sucursales_licencia, after the settings are written.
Imports System.IO
Imports TimbradoRV

Public Class clsLicencia
    Implements IDisposable
    ''' <summary>
    ''' cargar_licencia resets this to empty on entry, but licencia_a_B64 only ever sets it, so it
    ''' can still hold a message from an earlier call.
    ''' </summary>
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Private version As String
    Private usuario As String
    Private contraseña As String
    Private rfc As String
    Private fecha_inicio As String
    Private fecha_fin As String
    Private Multiple_rfc As DataTable
    Private uuid As String

    ''' <summary>
    ''' Public so callers can read the parsed license; each mode-0 load that gets past the shared
    ''' error check replaces it.
    ''' </summary>
    Public claseLicencia As clsLicenciaRV
    ''' <summary>
    ''' cargar_licencia_instalada reads from this path and recuperar_licencia_servicio_web writes to
    ''' it, so a downloaded license lands exactly where the installed load looks.
    ''' </summary>
    Private rutaLicDefault As String = Path.GetDirectoryName(Application.ExecutablePath) + "\Licencia.lic"
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Passes nuevo = True, so a failed download still falls back to trial settings but does not
    ''' set the "Ruta o nombre no válidos" message.
    ''' </summary>
    Public Sub cargar_licencia_instalada()
        cargar_licencia(rutaLicDefault, True)
    End Sub

    Public Sub cargar_licencia(rutalic As String, ByVal nuevo As Boolean)
        _strMensajeDeError = ""

        ' Only the values 4 and 0 act here; any other TipoDesarrollo leaves the settings untouched
        ' and the error empty.
        Select Case My.Settings.TipoDesarrollo
            ' Mode 4 never reads a license file: it forces TipoVersion 3 and a distant expiry,
            ' then loads company 1 and refreshes the company accounts.
            Case 4
                My.Settings.TipoVersion = 3
                My.Settings.FechaVencimiento = "2100-01-01"

                Using mis_empresas As New clsEmpresas
                    mis_empresas.cargar_otra_empresa(1, False)
                    mis_empresas.actualizar_cuentas_empresas()
                End Using

            Case 0
                ' The download is keyed by the RFCEmisor already in settings. That call clears
                ' clsConfiguracion._MensajeError first and sets it on any failure.
                If Not File.Exists(rutalic) Then
                    recuperar_licencia_servicio_web(My.Settings.RFCEmisor)
                End If

                ' The shared message is tested even when no download ran, so a message left by an
                ' earlier call also sends this load into the trial branch below.
                If clsConfiguracion._MensajeError = "" Then
                    Try

                        claseLicencia = New clsLicenciaRV
                        claseLicencia.leer_licencia(rutalic)

                        ' A reader error stops the load before any setting has changed.
                        If Not claseLicencia.Error = "" Then
                            _strMensajeDeError = claseLicencia.Error
                            Exit Sub
                        End If

                        ' The product code is the part of the uuid before the first underscore;
                        ' for example, "RV_123" gives "RV", and a uuid with no underscore is used
                        ' whole.
                        _strMensajeDeError = Me.validar_licencia_producto(claseLicencia.uuid.Split("_"c)(0))
                        If Not _strMensajeDeError = "" Then
                            Try
                                ' This relative name resolves against the process's current
                                ' directory, not against rutalic.
                                File.Delete("Licencia.lic")
                            Catch
                            End Try
                            Exit Sub
                        End If

                        My.Settings.usuarioCFDI = claseLicencia.usuario
                        My.Settings.contrasenaCFDI = claseLicencia.contrasena
                        My.Settings.RFCEmisor = claseLicencia.rfc.ToUpper
                        My.Settings.nombreEmisor = claseLicencia.nombre

                        My.Settings.FechaInicio = claseLicencia.fecha_inicio
                        My.Settings.FechaVencimiento = claseLicencia.fecha_fin

                        ' Maps the version names to TipoVersion 1, 2 and 3; any other name leaves
                        ' the previous TipoVersion in place.
                        Select Case claseLicencia.version
                            Case "Gratuito"
                                My.Settings.TipoVersion = 1
                            Case "Estandar"
                                My.Settings.TipoVersion = 2
                            Case "Master"
                                My.Settings.TipoVersion = 3
                        End Select

                        'Multiples sucursales
                        If Not claseLicencia.Multiple_rfc Is Nothing Then
                            ' ListaRFC must be stored before the call, because
                            ' agregar_sucursales_licencia reads the list back from My.Settings
                            ' rather than taking it as a parameter.
                            My.Settings.ListaRFC = claseLicencia.Multiple_rfc
                            agregar_sucursales_licencia()
                        End If

                        claseLicencia.dispose()
                        _strMensajeDeError = ""

                    Catch ex As Exception
                        _strMensajeDeError = ex.Message
                    End Try
                Else
                    ' Trial fallback: the free tier, blank credentials, a placeholder issuer and
                    ' no branch list. Start and expiry are both set to the current time in
                    ' sortable "s" format (yyyy-MM-ddTHH:mm:ss).
                    If Not nuevo Then _strMensajeDeError = "Ruta o nombre no válidos"

                    My.Settings.TipoVersion = 1
                    My.Settings.usuarioCFDI = ""
                    My.Settings.contrasenaCFDI = ""
                    My.Settings.nombreEmisor = "Este es un usuario de prueba"
                    My.Settings.RFCEmisor = "AAD990814BP7"
                    My.Settings.ListaRFC = Nothing

                    My.Settings.FechaInicio = DateTime.Now.ToString("s")
                    My.Settings.FechaVencimiento = DateTime.Now.ToString("s")
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Returns empty when the product code suits the running mode, and the incompatibility message
    ''' otherwise. "RV" or "null" passes only when TipoDesarrollo is 0, and any other code passes
    ''' only when it is not 0; for example, "RV" under mode 4 fails.
    ''' </summary>
    Private Function validar_licencia_producto(producto As String) As String
        Dim mensaje_error As String = ""
        Select Case producto
            Case "RV", "null" 'Solo se da soporte a este formato
                If Not My.Settings.TipoDesarrollo = 0 Then
                    mensaje_error = "La licencia cargada no es compatible con el producto actual"
                End If
            Case Else
                If My.Settings.TipoDesarrollo = 0 Then
                    mensaje_error = "La licencia cargada no es compatible con el producto actual"
                End If
        End Select

        Return mensaje_error
    End Function

    ''' <summary>
    ''' Adds each branch in My.Settings.ListaRFC as a company unless cat_empresas already holds its
    ''' ID; agregar_regimen(1) runs first in every case.
    ''' </summary>
    Private Sub agregar_sucursales_licencia()
        Dim mis_empresas As New clsEmpresas
        Dim db_global As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim respuesta_global As String

        mis_empresas.agregar_regimen(1)

        If Not My.Settings.ListaRFC Is Nothing Then
            For Each sucursal As DataRow In My.Settings.ListaRFC.Rows
                ' Rows are processed only when TipoDesarrollo is below 4; at 4 or above every row
                ' is skipped.
                If My.Settings.TipoDesarrollo < 4 Then
                    Dim idSucursal As Integer = 0
                    ' A non-numeric sucursal value leaves idSucursal at 0, so the query looks up
                    ' emp_ID 0.
                    Integer.TryParse(sucursal("sucursal").ToString, idSucursal)
                    respuesta_global = db_global.ejecutar_escalar("SELECT emp_ID FROM cat_empresas WHERE emp_ID =" + idSucursal.ToString)
                    ' Only an exact text match between the scalar result and the raw sucursal
                    ' value counts as an existing company, and for those nothing is done.
                    If respuesta_global = sucursal("sucursal").ToString Then
                        'Actualizar datos
                    Else
                        'Insertar
                        mis_empresas.insertar_empresa(CInt(sucursal("sucursal").ToString), sucursal("nombre").ToString, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Else
                    'Vacio
                End If
            Next
        End If

        mis_empresas.Dispose()

        db_global.Dispose()
        respuesta_global = Nothing

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns the license file's bytes as Base64, or an empty string on failure. It prefers
    ''' Licencia.lic in the startup folder, and otherwise takes the first *.lic that
    ''' Directory.GetFiles returns anywhere below that folder.
    ''' </summary>
    Public Function licencia_a_B64() As String
        Dim ruta As String = Application.StartupPath & "\Licencia.lic"
        Dim resultado As String = ""

        If Not File.Exists(ruta) Then
            Dim archivosLic() As String = Directory.GetFiles(Application.StartupPath, "*.lic", SearchOption.AllDirectories)
            If archivosLic.Length > 0 Then
                ruta = archivosLic(0)
            Else
                ' ruta still points at the missing default, so ReadAllBytes then throws and this
                ' message is replaced by the conversion error text.
                _strMensajeDeError = "Licencia no encontrada."
            End If
        End If

        Try
            resultado = Convert.ToBase64String(IO.File.ReadAllBytes(ruta))
        Catch ex As Exception
            _strMensajeDeError = "Error de conversión de licencia: " & ex.Message
        End Try

        Return resultado
    End Function
    ''' <summary>
    ''' Returns True only when the service answers enOK and the file write succeeds. The returned
    ''' licencia string is written as text, exactly as received, to the default path.
    ''' </summary>
    Public Function recuperar_licencia_servicio_web(ByVal RFCEmisor As String) As Boolean
        Dim servLic As New GeneraLic.Service1
        Dim sResult As GeneraLic.StructLic
        Dim respuesta As Boolean = False

        sResult = New GeneraLic.StructLic
        ' Cleared first so that cargar_licencia can treat an empty value as success.
        clsConfiguracion._MensajeError = ""
        Try
            ' Primer parametro es la ID del Servicio Web y el segundo es el RFC del emisor
            sResult = servLic.BuscaLicencia("ID_SERVICIO_WEB", RFCEmisor)
        Catch ex As Exception
            clsConfiguracion._MensajeError = "Error interno al consultar servicio web de licencias: " & ex.Message
        End Try

        ' If BuscaLicencia threw, sResult is still the freshly constructed StructLic, so this test
        ' reads its default state, and whichever branch runs may replace the exception message.
        If sResult.state = GeneraLic.eStateSL.enOK Then
            Dim licenciaB64 As String = sResult.licencia
            ' Guardamos la licencia recién traída
            Try
                IO.File.WriteAllText(rutaLicDefault, licenciaB64)
                respuesta = True
            Catch ex As Exception
                clsConfiguracion._MensajeError = "Error al guardar la licencia recuperada de web: " & ex.Message
            End Try
        Else
            clsConfiguracion._MensajeError = "Respuesta del servidor: " & sResult.descripcion
        End If
        Return respuesta
    End Function

#Region " Eliminar objetos utilizados "
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The body runs once; its only work is clearing the error message.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            _strMensajeDeError = Nothing

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
