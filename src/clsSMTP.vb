' Loads and saves per-company SMTP mail settings (sender, subject, body, host, port, account,
' password, SSL) and exposes them through read-only properties. guardar_datos writes them to
' cat_smtp. obtener_datos_empresa reads them back, or uses fixed values and settings when
' TipoVersion is 1. Two other methods call the wsInternos service: one binds its list of SMTP
' servers to a combo box, and the other loads host, port and SSL for one entry. Problems are
' reported through mensajeDeError, so callers should read it right after each call.
Option Explicit On

Imports System.Data.SqlClient

Imports System.Security.Cryptography
Imports System.Net.Mail
Imports RVCFDI

Public Class clsSMTP
    Implements IDisposable

    ''' <summary>
    ''' Only Dispose(Boolean) reads and sets this flag.
    ''' </summary>
    Private _disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Error text from the last call that set it; an empty string means that call succeeded.
    ''' </summary>
    Dim _strMensajeDeError As String
    Dim _intEmpresaID As Integer
    Dim _strAsunto As String
    Dim _strCuerpo As String
    Dim _strHost As String
    Dim _intPuerto As Integer
    Dim _strCuenta As String
    Dim _strClave As String
    Dim _strCorreoDesde As String
    Dim _bolSSL As Boolean

    ''' <summary>
    ''' Key passed to consultarSmtp, assigned just before each service call.
    ''' </summary>
    Dim _variableAcceso As String

    ''' <summary>
    ''' Fields keep their defaults until obtener_datos_empresa or obtener_datos_SMTP fills them.
    ''' </summary>
    Sub New()

    End Sub

#Region "Propiedades"

    Public ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property

    Public ReadOnly Property empresaID() As Integer
        Get
            empresaID = _intEmpresaID
        End Get
    End Property

    Public ReadOnly Property asunto() As String
        Get
            asunto = _strAsunto
        End Get
    End Property

    Public ReadOnly Property cuerpo() As String
        Get
            cuerpo = _strCuerpo
        End Get
    End Property

    Public ReadOnly Property host() As String
        Get
            host = _strHost
        End Get
    End Property

    Public ReadOnly Property puerto() As Integer
        Get
            puerto = _intPuerto
        End Get
    End Property

    Public ReadOnly Property cuenta() As String
        Get
            cuenta = _strCuenta
        End Get
    End Property

    Public ReadOnly Property clave() As String
        Get
            clave = _strClave
        End Get
    End Property

    Public ReadOnly Property correoDesde() As String
        Get
            correoDesde = _strCorreoDesde
        End Get
    End Property

    Public ReadOnly Property SSL() As Boolean
        Get
            SSL = _bolSSL
        End Get
    End Property
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Saves one row per company. A COUNT query picks INSERT or UPDATE. Text values have single
    ''' quotes doubled, and the body goes through LimpiarBD. bolSSL.ToString puts the literal True
    ''' or False into the statement.
    ''' </summary>
    Public Sub guardar_datos(ByVal intEmpresaID As Integer, ByVal strAsunto As String, ByVal strCuerpo As String, _
                             ByVal strHost As String, ByVal intPuerto As Integer, ByVal strCuenta As String, _
                             ByVal strClave As String, ByVal strCorreoDesde As String, ByVal bolSSL As Boolean)

        Dim objBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim strSQL As String

        _strMensajeDeError = ""

        'verifica si el registro ya existe
        strSQL = objBD.ejecutar_escalar("SELECT COUNT(*) FROM cat_smtp WHERE smtp_empresaID = " & intEmpresaID)
        If objBD.mensaje_de_error = "" Then
            ' An empty result is treated like zero. A count of 2 takes the UPDATE branch, which
            ' rewrites both rows for that company.
            If strSQL = "0" Or strSQL = "" Then
                'hay que hacer la inserción
                strSQL = "INSERT INTO cat_smtp (smtp_empresaID, smtp_correodesde, smtp_asunto, smtp_cuerpo, smtp_host, smtp_puerto, smtp_cuenta, smtp_clave, smtp_ssl) " & _
                    "VALUES (" & intEmpresaID.ToString & ", '" & Replace(strCorreoDesde, "'", "''") & "', '" & Replace(strAsunto, "'", "''") & "', '" & strCuerpo.LimpiarBD & "', '" & Replace(strHost, "'", "''") & "', " & intPuerto.ToString & ", " & _
                    "'" & Replace(strCuenta, "'", "''") & "', '" & Replace(strClave, "'", "''") & "', " & bolSSL.ToString & ");"
            Else
                'hay que hacer la actualización
                strSQL = "UPDATE cat_smtp SET smtp_correodesde = '" & Replace(strCorreoDesde, "'", "''") & "', smtp_asunto = '" & Replace(strAsunto, "'", "''") & "', smtp_cuerpo = '" & strCuerpo.LimpiarBD & "', smtp_host = '" & Replace(strHost, "'", "''") & "', " & _
                    "smtp_puerto = " & intPuerto.ToString & ", smtp_cuenta = '" & Replace(strCuenta, "'", "''") & "', smtp_clave = '" & Replace(strClave, "'", "''") & "', smtp_ssl = " & bolSSL.ToString & " WHERE smtp_empresaID = " & intEmpresaID.ToString
            End If

            ' The same connector runs the write, so the mensaje_de_error read afterwards reflects
            ' this statement.
            objBD.ejecuta_sentencia(strSQL)
        End If

        _strMensajeDeError = objBD.mensaje_de_error

        strSQL = Nothing
        objBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Fills the fields for one company from cat_smtp, or from built-in values when TipoVersion is
    ''' 1.
    ''' </summary>
    Public Sub obtener_datos_empresa(ByVal intEmpresaID As Integer)
        Dim objBD As clsConectorBD.clsConectorBD
        Dim rowSMTP As DataRow

        If My.Settings.TipoVersion <> 1 Then
            objBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

            _strMensajeDeError = ""

            ' Any exception while reading columns, such as a failed conversion, is caught below
            ' and its message stored.
            rowSMTP = objBD.obtener_renglon("SELECT * FROM cat_smtp WHERE smtp_empresaID = " & intEmpresaID)

            If objBD.mensaje_de_error = "" Then

                Try

                    ' When smtp_empresaID is DBNull, every field keeps the value it had before
                    ' this call.
                    If rowSMTP("smtp_empresaID") IsNot DBNull.Value Then
                        _intEmpresaID = CInt(rowSMTP("smtp_empresaID"))

                        _strCorreoDesde = rowSMTP("smtp_correodesde").ToString
                        _strAsunto = rowSMTP("smtp_asunto").ToString
                        _strCuerpo = rowSMTP("smtp_cuerpo").ToString
                        _strHost = rowSMTP("smtp_host").ToString
                        ' Empty port text becomes 0. Text such as "587" is converted to 587.
                        If rowSMTP("smtp_puerto").ToString <> "" Then
                            _intPuerto = CInt(rowSMTP("smtp_puerto").ToString)
                        Else
                            _intPuerto = 0
                        End If

                        _strCuenta = rowSMTP("smtp_cuenta").ToString
                        _strClave = rowSMTP("smtp_clave").ToString

                        ' Empty SSL text means False. Any other value goes through CBool.
                        If rowSMTP("smtp_ssl").ToString <> "" Then
                            _bolSSL = CBool(rowSMTP("smtp_ssl"))
                        Else
                            _bolSSL = False
                        End If

                    End If
                Catch ex As Exception
                    _strMensajeDeError = ex.Message
                End Try
            Else
                _strMensajeDeError = objBD.mensaje_de_error
            End If

            ' Disposed only in this branch, because only this branch creates the connector.
            objBD.Dispose()
        Else
            'es la LITE
            _intEmpresaID = 1
            ' In this branch mensajeDeError is not reset, so it may still hold an earlier error.
            _strCorreoDesde = "notificaciones@correo.example"
            _strAsunto = "Envío de Factura Electrónica."
            _strCuerpo = "Gracias por ser nuestro cliente, agradecemos su compra."
            ' Host and port come from application settings. The other values are fixed.
            _strHost = My.Settings.ServidorSMTPLite
            _intPuerto = My.Settings.PuertoSMTPLite
            _strCuenta = "contacto@correo.example"
            _strClave = "<SMTP_PASSWORD>"
            _bolSSL = False
        End If

        rowSMTP = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Calls consultarSmtp in mode 1 with index 0 and binds the returned table. The list shows
    ''' smtp_nombre, and SelectedValue yields smtp_ID.
    ''' </summary>
    Public Sub llenar_combo_cuenta_SMTP(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim objSMTP As New wsInternos.Servicios
        Dim strStructSMTP As wsInternos.structSMTP

        _variableAcceso = "<ACCESS_KEY>"

        strStructSMTP = objSMTP.consultarSmtp(1, 0, _variableAcceso)

        combo.DataSource = strStructSMTP.dtSMTPs
        combo.DisplayMember = "smtp_nombre"
        combo.ValueMember = "smtp_ID"

        _strMensajeDeError = strStructSMTP.mensajeError
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Calls consultarSmtp in mode 2 for the given index. Only host, port and SSL are replaced.
    ''' Account, password, sender, subject and body keep whatever was loaded before.
    ''' </summary>
    Public Sub obtener_datos_SMTP(ByVal index As Integer)
        Dim objSMTP As New wsInternos.Servicios
        Dim strStructSMTP As wsInternos.structSMTP

        _variableAcceso = "<ACCESS_KEY>"

        strStructSMTP = objSMTP.consultarSmtp(2, index, _variableAcceso)

        _strHost = strStructSMTP.strHost
        _intPuerto = strStructSMTP.intPuerto
        _bolSSL = strStructSMTP.usaSeguridadSSL
        _strMensajeDeError = strStructSMTP.mensajeError
        System.GC.Collect()
    End Sub

#End Region

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing branch is empty, so disposal only sets the flag. Repeated calls have no
        ' further effect.
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Stops finalization of this object, since Dispose has already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
