' Fetches account data from two timbrado web services for a given RFC and keeps the results as
' read-only properties. ConsultarCredenciales must run first: it stores the account and key
' returned by the service, and DesencriptarCredenciales then overwrites both fields with their
' Proc_Desencriptado results. Failures return False or an empty string and leave text in
' MensajeDeError. The exception is consultar_folios_DORRILIA, which reports its errors through the
' shared clsConfiguracion._MensajeError field.
Imports Timbrado.Service1
Imports Timbrado.StructCliente

Public Class clsConsultasWeb
    Implements IDisposable

    Private _esDisposedValue As Boolean = False

    Private _mensajeDeError As String

    Private _strUsuario As String
    Private _strContraseña As String

    Private _strFoliosEmitidos As String
    Private _strFoliosCancelados As String
    Private _strFoliosContratados As String
    Private _strFoliosDisponibles As String


    Public ReadOnly Property MensajeDeError() As String
        Get
            Return _mensajeDeError
        End Get
    End Property

    Public ReadOnly Property Usuario() As String
        Get
            Return _strUsuario
        End Get
    End Property

    Public ReadOnly Property Contraseña() As String
        Get
            Return _strContraseña
        End Get
    End Property

    Public ReadOnly Property FoliosEmitidos() As String
        Get
            Return _strFoliosEmitidos
        End Get
    End Property

    Public ReadOnly Property FoliosCancelados() As String
        Get
            Return _strFoliosCancelados
        End Get
    End Property

    Public ReadOnly Property FoliosContratados() As String
        Get
            Return _strFoliosContratados
        End Get
    End Property

    Public ReadOnly Property FoliosDisponibles() As String
        Get
            Return _strFoliosDisponibles
        End Get
    End Property

    ''' <summary>
    ''' Clears only the error message; credentials and folio values stay readable after disposal.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._esDisposedValue Then
            If disposing Then
                _mensajeDeError = ""
            End If
        End If
        Me._esDisposedValue = True
    End Sub

    Public Function ConsultarCredenciales(ByVal rfc As String) As Boolean

        Using wsTimbrar As New Timbrado.Service1
            Try
                Dim datos_user As New Timbrado.StructCliente

                datos_user = wsTimbrar.Obtenerdatos(rfc, "YOUR_SERVICE_KEY")

                ' A state of 0 means the RFC was found. Only the first lista_datos entry is read,
                ' and if the list is empty the index throws, which ends in the Catch with False.
                If datos_user.state = 0 Then
                    'el rfc consultado es correcto
                    'asignamos usuario y clave - encriptadas
                    _strUsuario = datos_user.lista_datos(0).cuenta.ToString
                    _strContraseña = datos_user.lista_datos(0).clave.ToString
                Else
                    _mensajeDeError = "RFC no encontrado. " & datos_user.mensaje
                    Return False
                End If
            Catch ex As Exception
                _mensajeDeError = "Error al consultar el servicio web. " & ex.Message
                Return False
            End Try
            Return True
        End Using
    End Function

    Public Function DesencriptarCredenciales() As Boolean
        ' Both fields are set only by a successful ConsultarCredenciales. They are overwritten in
        ' place, so a second call runs Proc_Desencriptado on values already processed. If the
        ' second decryption throws, _strUsuario keeps its new value while _strContraseña stays
        ' unchanged.
        If Not _strUsuario Is Nothing And Not _strContraseña Is Nothing Then
            Dim classDecrypt As New clsLicenciaRV
            Try
                _strUsuario = classDecrypt.Proc_Desencriptado(_strUsuario, "YOUR_DECRYPTION_KEY")
                _strContraseña = classDecrypt.Proc_Desencriptado(_strContraseña, "YOUR_DECRYPTION_KEY")
            Catch ex As Exception
                _mensajeDeError = "Error al desencriptar credenciales. " & ex.Message
                Return False
            End Try
            Return True

        Else
            _mensajeDeError = "Es necesario usar ConsultarCredenciales(rfc) antes."
            Return False
        End If
    End Function
    Public Function DesencriptarString(ByVal cadenaEncriptadaCuentas As String) As String
        ' In VB, Nothing compares equal to "", so both take the Else branch and return "", the
        ' same value the Catch returns.
        If cadenaEncriptadaCuentas <> "" Then
            Dim classDecrypt As New clsLicenciaRV
            Try
                Return classDecrypt.Proc_Desencriptado(cadenaEncriptadaCuentas, "YOUR_DECRYPTION_KEY")
            Catch ex As Exception
                _mensajeDeError = "Error al desencriptar credenciales. " & ex.Message
                Return ""
            End Try

        Else
            _mensajeDeError = "Es necesario usar ConsultarCredenciales(rfc) antes."
            Return ""
        End If
    End Function
    Public Sub consultar_folios_DORRILIA(ByVal rfc As String, ByVal WS_timbrado As String)
        Dim res_consulta As ServiceDORRILIA.datos_cliente_struct
        Dim ws As ServiceDORRILIA.Service1 = Nothing

        Try
            ws = New ServiceDORRILIA.Service1

            ' The endpoint passed by the caller replaces the proxy's default URL.
            ws.Url = WS_timbrado

            res_consulta = ws.Consultar_timbres(rfc)

            _strFoliosEmitidos = res_consulta.emitidos.ToString
            _strFoliosCancelados = res_consulta.cancelados.ToString
            _strFoliosContratados = res_consulta.contratados.ToString
            _strFoliosDisponibles = res_consulta.disponibles.ToString


        Catch ex As Exception
            ' Errors go to the shared clsConfiguracion field rather than to MensajeDeError. The
            ' four folio properties keep whatever an earlier call left in them.
            clsConfiguracion._MensajeError = "Error en la consulta de folios : " & ex.Message

            Exit Sub
        Finally
            ' Runs on both paths, including after the Exit Sub above.
            If ws IsNot Nothing Then ws.Dispose()
        End Try

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
