Imports clsConectorBD.clsConectorBD
Imports System.ComponentModel
Imports DevComponents.DotNetBar.Controls
Imports MySql.Data.MySqlClient

''' <summary>
''' Holds one company's data, loaded from the cat_empresas row by obtener_datos or written by
''' insertar_empresa and actualizar_datos. Methods report problems through mensajeDeError instead of
''' throwing, so callers read that property after each call; an empty string means the last
''' operation succeeded.
''' </summary>
Public Class clsEmpresas
    Implements IDisposable

    ''' <summary>
    ''' Series kinds (ser_tipo, the clas_ID of cat_clasificacion): 7 is Recibo de nómina.
    ''' </summary>
    Public Enum Operaciones As Integer
        ''' <summary>
        ''' The series queries in this class compare values like this one against
        ''' cat_series.ser_tipo, where 0 marks a general series that applies to any kind.
        ''' </summary>
        NOMINA_WEB = 7
    End Enum

    ''' <summary>
    ''' This is the shared error channel. Most database methods copy BD.mensaje_de_error here when
    ''' they finish, so it reflects only the last statement run. Some methods read it before they
    ''' write to it, so a message left by an earlier call on the same instance can change what they
    ''' do.
    ''' </summary>
    Private _strMensajeDeError As String
    ''' <summary>
    ''' Stored as an integer and exposed as text through ID. obtener_datos fills it, and so do both
    ''' branches of insertar_empresa. ConulstaWebManifiestoFirmado uses it as the company whose
    ''' manifest flag is updated.
    ''' </summary>
    Private _intID As Integer
    Private _strNombre, _strCurp As String
    Private _strNombreComercial, _strTelefono As String
    Private _strSitioweb, _strCorreo As String
    Private _strEslogan As String
    Private _strCalle, _strNoExterior As String
    Private _strNoInterior As String
    Private _strColonia, _strLocalidad As String
    Private _strReferencia As String
    Private _strMunicipio, _strEstado As String
    Private _strPais, _strCodigoPostal As String
    ''' <summary>
    ''' These are file-system paths. The Base64 content of the files is kept separately in
    ''' _strCertificadoB64 and _strLlaveB64.
    ''' </summary>
    Private _strArchivoCertificado, _strArchivoLlave As String
    ''' <summary>
    ''' Filled either from cat_certificados, where the key is decrypted on load, or by reading the
    ''' files directly when no complete certificate row exists.
    ''' </summary>
    Private _strCertificadoB64, _strLlaveB64 As String
    ''' <summary>
    ''' After cargar_certificados this is the decrypted password. In the fallback it is the plain
    ''' emp_clavellave value.
    ''' </summary>
    Private _strClaveLlave As String
    Private _strCarpetaxml As String
    Private _strCarpetapdf As String
    Private _strCarpetapagos As String
    Private _strArchivoLogo As String
    Private _strLeyendaPagare As String
    Private _strRegistroPatronal As String
    Private _strRFC As String
    ''' <summary>
    ''' When TipoDesarrollo is 4 or more, obtener_datos copies emp_usuario and emp_contrasena here
    ''' exactly as they are stored. obtenerUsuarioYContrasena overwrites both before each web query.
    ''' </summary>
    Private _strUsuario As String
    Private _strContrasena As String
    Private _bolManifiestoFirmado As Boolean


    ''' <summary>
    ''' Regime IDs queued by agregar_regimen and written as rel_empresa_regimen rows by
    ''' insertar_empresa or actualizar_datos. A VB Collection is indexed from 1, which is why the
    ''' loops that read it run from 1 to Count.
    ''' </summary>
    Private _colRegimenes As New Collection
    ''' <summary>
    ''' ConsultarManifiestoFirmado starts this worker with the RFC as its argument. WithEvents lets
    ''' the class handle the worker's events.
    ''' </summary>
    Private WithEvents back As New BackgroundWorker

#Region "Propiedades"
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the integer as text. The setter relies on Visual Basic's implicit
    ''' conversion, so "12" stores 12.
    ''' </summary>
    Public Property ID As String
        Get
            Return _intID.ToString
        End Get
        Set(ByVal value As String)
            ' A non-numeric string raises an InvalidCastException here rather than setting an
            ' error message.
            _intID = value
        End Set
    End Property

    Public ReadOnly Property nombre As String
        Get
            Return _strNombre
        End Get
    End Property

    Public ReadOnly Property curp As String
        Get
            Return _strCurp
        End Get
    End Property

    Public ReadOnly Property nombrecomercial As String
        Get
            Return _strNombreComercial
        End Get
    End Property

    Public ReadOnly Property telefono As String
        Get
            Return _strTelefono
        End Get
    End Property

    Public ReadOnly Property sitioweb As String
        Get
            Return _strSitioweb
        End Get
    End Property

    Public ReadOnly Property correo As String
        Get
            Return _strCorreo
        End Get
    End Property

    Public ReadOnly Property eslogan As String
        Get
            Return _strEslogan
        End Get
    End Property

    Public ReadOnly Property calle As String
        Get
            Return _strCalle
        End Get
    End Property

    Public ReadOnly Property noexterior As String
        Get
            Return _strNoExterior
        End Get
    End Property

    Public ReadOnly Property nointerior As String
        Get
            Return _strNoInterior
        End Get
    End Property

    Public ReadOnly Property colonia As String
        Get
            Return _strColonia
        End Get
    End Property

    Public ReadOnly Property localidad As String
        Get
            Return _strLocalidad
        End Get
    End Property

    Public ReadOnly Property referencia As String
        Get
            Return _strReferencia
        End Get
    End Property

    Public ReadOnly Property municipio As String
        Get
            Return _strMunicipio
        End Get
    End Property

    Public ReadOnly Property estado As String
        Get
            Return _strEstado
        End Get
    End Property

    Public ReadOnly Property pais As String
        Get
            Return _strPais
        End Get
    End Property

    Public ReadOnly Property codigopostal As String
        Get
            Return _strCodigoPostal
        End Get
    End Property

    Public ReadOnly Property archivocertificado As String
        Get
            Return _strArchivoCertificado
        End Get
    End Property

    Public ReadOnly Property archivollave As String
        Get
            Return _strArchivoLlave
        End Get
    End Property

    ''' <summary>
    ''' Holds the Base64 of the certificate file's bytes, not a path. It is empty until
    ''' obtener_datos finds either a stored copy or a readable file.
    ''' </summary>
    Public ReadOnly Property certificadoBase64 As String
        Get
            Return _strCertificadoB64
        End Get
    End Property

    ''' <summary>
    ''' Decrypted Base64 when it comes from cat_certificados. Raw file bytes in Base64 when the
    ''' fallback in obtener_datos read the .key file.
    ''' </summary>
    Public ReadOnly Property llaveBase64 As String
        Get
            Return _strLlaveB64
        End Get
    End Property

    Public ReadOnly Property clavellave As String
        Get
            Return _strClaveLlave
        End Get
    End Property

    Public ReadOnly Property carpetaxml As String
        Get
            Return _strCarpetaxml
        End Get
    End Property

    Public ReadOnly Property carpetapdf As String
        Get
            Return _strCarpetapdf
        End Get
    End Property

    Public ReadOnly Property carpetapagos As String
        Get
            Return _strCarpetapagos
        End Get
    End Property

    Public ReadOnly Property archivologo As String
        Get
            Return _strArchivoLogo
        End Get
    End Property

    Public ReadOnly Property leyendapagare As String
        Get
            Return _strLeyendaPagare
        End Get
    End Property

    Public ReadOnly Property registropatronal As String
        Get
            Return _strRegistroPatronal
        End Get
    End Property

    Public ReadOnly Property RFC As String
        Get
            Return _strRFC
        End Get
    End Property

    Public ReadOnly Property Usuario As String
        Get
            Return _strUsuario
        End Get
    End Property

    ''' <summary>
    ''' Returned in the form stored in emp_contrasena. cargar_otra_empresa is where it gets passed
    ''' through DesencriptarString.
    ''' </summary>
    Public ReadOnly Property Contraseña As String
        Get
            Return _strContrasena
        End Get
    End Property

    ''' <summary>
    ''' Once obtener_datos reaches its settings block, this is True for either TipoDesarrollo
    ''' branch.
    ''' </summary>
    Public ReadOnly Property ManifiestoFirmado As Boolean
        Get
            Return _bolManifiestoFirmado
        End Get
    End Property
#Region "Asignar Nombre de Propiedades"
#End Region
#End Region

#Region "Constructor de la clase"
    ''' <summary>
    ''' Creates an empty instance. No data exists until obtener_datos, insertar_empresa or an ID
    ''' assignment supplies it.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "Funciones"
    ''' <summary>
    ''' Proposes the next company code as MAX(emp_ID) + 1. For example, if the highest ID is 14, the
    ''' result is 15.
    ''' </summary>
    Public Function generar_codigo() As Integer
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim funcion As New clsFunciones
        Dim codigo As Integer
        _strMensajeDeError = ""
        Dim cadena_sql As String = BD.ejecutar_escalar("SELECT MAX(emp_ID) FROM cat_empresas")

        ' An empty scalar result, as for a table with no companies, gives code 1.
        If cadena_sql = "" Then
            codigo = 1
        Else
            codigo = CInt(cadena_sql) + 1
        End If

        ' A code is returned even when the query failed, so callers must also check
        ' mensajeDeError.
        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        funcion.Dispose()
        cadena_sql = Nothing
        GC.Collect()
        Return codigo
    End Function

    ''' <summary>
    ''' Inserts a company row and one rel_empresa_regimen row per queued regime, sends them together
    ''' to ejecuta_transaccion, and then stores the certificates in Base64. Regimes must be queued
    ''' with agregar_regimen before this call.
    ''' </summary>
    Public Sub insertar_empresa(ByVal intCodigo As Integer, ByVal strNombre As String, ByVal strCurp As String,
                                ByVal strNombreComercial As String, ByVal strTelefono As String, ByVal strSitioweb As String,
                                ByVal strCorreo As String, ByVal strEslogan As String, ByVal strCalle As String, ByVal strNoExterior As String,
                                ByVal strNoInterior As String, ByVal strColonia As String, ByVal strLocalidad As String,
                                ByVal strReferencia As String, ByVal strMunicipio As String, ByVal strEstado As String, ByVal strPais As String,
                                ByVal strCodigoPostal As String, ByVal strArchivoCertificado As String, ByVal strArchivoLlave As String,
                                ByVal strClaveLlave As String, ByVal strCarpetaxml As String, ByVal strCarpetapdf As String,
                                ByVal strCarpetapagos As String, ByVal strArchivoLogo As String, ByVal strLeyendaPagare As String,
                                ByVal strRegistroPatronal As String, ByVal strRFC As String, ByVal strUsuario As String,
                                ByVal strContrasena As String)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim mail As New clsCorreo
        Dim instrucionessql As New ArrayList
        Dim cadena_sql As String
        Dim contador As Integer

        ' A code of 0 asks for an automatic code. generar_codigo also resets _strMensajeDeError
        ' and leaves its own query error there, which the check below reads. With a nonzero code,
        ' the field keeps whatever the previous call left.
        If intCodigo = 0 Then
            _intID = generar_codigo()
        Else
            _intID = intCodigo
        End If

        ' An empty e-mail is accepted. Or does not short-circuit, so Validar_correos runs even for
        ' "", but its result is then irrelevant.
        If mail.Validar_correos(strCorreo) Or strCorreo = "" Then
            ' The insert happens only when no error is pending. This stops a company from being
            ' created with a code that came from a failed MAX query.
            If _strMensajeDeError = "" Then
                'se inserta el producto
                cadena_sql = "INSERT INTO cat_empresas " & _
                             "(emp_ID, emp_nombre, emp_curp, emp_nombrecomercial, emp_telefono, " & _
                             "emp_sitioweb, emp_correo, emp_eslogan, emp_calle, emp_noexterior, " & _
                             "emp_nointerior, emp_colonia, emp_localidad, emp_referencia, emp_municipio, " & _
                             "emp_estado, emp_pais, emp_codigopostal, emp_archivocertificado, emp_archivollave, " & _
                             "emp_clavellave, emp_carpetaxml, emp_carpetapdf, emp_carpetapagos, emp_archivologo, " & _
                             "emp_leyendapagare, emp_registropatronal, emp_rfc, emp_usuario, emp_contrasena) VALUES (" & _
                             _intID & " ,'" & strNombre.LimpiarBD & "', '" & strCurp.LimpiarBD & "', '" & strNombreComercial.LimpiarBD & "', '" & _
                             strTelefono.LimpiarBD & "', '" & strSitioweb.LimpiarBD & "', '" & strCorreo.LimpiarBD & "', '" & strEslogan.LimpiarBD & "', '" & _
                             strCalle.LimpiarBD & "', '" & strNoExterior.LimpiarBD & "', '" & strNoInterior.LimpiarBD & "', '" & strColonia.LimpiarBD & "', '" & _
                             strLocalidad.LimpiarBD & "', '" & strReferencia.LimpiarBD & "', '" & strMunicipio.LimpiarBD & "', '" & strEstado.LimpiarBD & "', '" & _
                             strPais.LimpiarBD & "', '" & strCodigoPostal.LimpiarBD & "', '" & strArchivoCertificado.LimpiarBD & "', '" & strArchivoLlave.LimpiarBD & "', '', '" & _
                             strCarpetaxml.LimpiarBD & "', '" & strCarpetapdf.LimpiarBD & "', '" & Replace(strCarpetapagos, "'", "''") & "', '" & strArchivoLogo.LimpiarBD & "', '" & _
                             Replace(strLeyendaPagare, "'", "''") & "', '" & strRegistroPatronal.LimpiarBD & "', '" & strRFC.LimpiarBD & "', '" & strUsuario.LimpiarBD & "', '" & strContrasena.LimpiarBD & "'); "

                ' The statement writes an empty emp_clavellave. The key password reaches the
                ' database only through guardar_certificados, encrypted in cat_certificados.
                ' carpetapagos and leyendapagare only have their quotes doubled, while the other
                ' values go through LimpiarBD.
                instrucionessql.Add(cadena_sql)

                ' One INSERT per queued regime, tied to the same _intID as the company row. For
                ' example, queued IDs 601 and 612 produce two link rows.
                For contador = 1 To _colRegimenes.Count
                    instrucionessql.Add("INSERT INTO rel_empresa_regimen (rel_empresaID, rel_regimenID) VALUES (" & _
                                        _intID & ", " & _colRegimenes.Item(contador).ToString.LimpiarBD & ");")
                Next

                ' The company row and its regime links are handed over as one list, so they
                ' succeed or fail together within ejecuta_transaccion.
                BD.ejecuta_transaccion(instrucionessql)
                ' The queue is emptied whether or not the transaction succeeded. After a failure,
                ' the caller must queue the regimes again before retrying.
                _colRegimenes.Clear()

                _strMensajeDeError = BD.mensaje_de_error

                ' Certificates are saved only once the company row exists. guardar_certificados
                ' can replace the empty message with a file-path error, so a company can be stored
                ' while its certificates are not.
                If _strMensajeDeError = "" Then
                    guardar_certificados(_intID, strArchivoCertificado, strArchivoLlave, strClaveLlave)
                End If
            End If
        Else
            ' On an invalid e-mail nothing is written, and clsCorreo's own message is passed on.
            _strMensajeDeError = mail.MensajeDeError
        End If

        cadena_sql = Nothing
        BD.Dispose()
        mail.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Rewrites every editable column of company intID and replaces its regime links. All existing
    ''' links are deleted first, then the queued ones are inserted, so calling this with an empty
    ''' queue leaves the company with no regime. cumple_condiciones then reports that.
    ''' </summary>
    Public Sub actualizar_datos(ByVal strNombre As String, ByVal strCurp As String, ByVal strNombreComercial As String, ByVal strTelefono As String,
                                ByVal strSitioweb As String, ByVal strCorreo As String, ByVal strEslogan As String,
                                ByVal strCalle As String, ByVal strNoExterior As String, ByVal strNoInterior As String, ByVal strColonia As String, _
                                ByVal strLocalidad As String, ByVal strReferencia As String, ByVal strMunicipio As String, ByVal strEstado As String, _
                                ByVal strPais As String, ByVal strCodigoPostal As String, ByVal strArchivoCertificado As String, _
                                ByVal strArchivoLlave As String, ByVal strClaveLlave As String, ByVal strCarpetaxml As String, ByVal strCarpetapdf As String, _
                                ByVal strCarpetapagos As String, ByVal strArchivoLogo As String, ByVal strLeyendaPagare As String, ByVal strRegistroPatronal As String,
                                ByVal intID As Integer, ByVal strRFC As String, ByVal strUsuario As String, ByVal strContrasena As String)
        Dim mail As New clsCorreo
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim instriccionessql As New ArrayList
        Dim cadena_sql As String
        Dim contador As Integer

        ' This uses the same e-mail rule as insertar_empresa: a valid address or an empty one.
        If mail.Validar_correos(strCorreo) Or strCorreo = "" Then

            'borrar los regimenes
            instriccionessql.Add("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = " & intID.ToString & "")

            ' This method doesn't reset the field, so any message still held from an earlier call
            ' on this instance stops the update and is kept.
            If _strMensajeDeError = "" Then
                ' emp_clavellave is not part of the UPDATE. The password is stored only by
                ' guardar_certificados below.
                cadena_sql = "UPDATE cat_empresas " & _
                             "SET emp_nombre = '" & Replace(strNombre, "'", "''") & _
                             "', emp_curp = '" & Replace(strCurp, "'", "''") & _
                             "', emp_nombrecomercial = '" & Replace(strNombreComercial, "'", "''") & _
                             "', emp_telefono = '" & Replace(strTelefono, "'", "''") & _
                             "', emp_sitioweb = '" & Replace(strSitioweb, "'", "''") & _
                             "', emp_correo = '" & Replace(strCorreo, "'", "''") & _
                             "', emp_eslogan = '" & Replace(strEslogan, "'", "''") & _
                             "', emp_calle = '" & Replace(strCalle, "'", "''") & _
                             "', emp_noexterior = '" & Replace(strNoExterior, "'", "''") & _
                             "', emp_nointerior = '" & Replace(strNoInterior, "'", "''") & _
                             "', emp_colonia = '" & Replace(strColonia, "'", "''") & _
                             "', emp_localidad = '" & Replace(strLocalidad, "'", "''") & _
                             "', emp_referencia = '" & Replace(strReferencia, "'", "''") & _
                             "', emp_municipio = '" & Replace(strMunicipio, "'", "''") & _
                             "', emp_estado = '" & Replace(strEstado, "'", "''") & _
                             "', emp_pais = '" & Replace(strPais, "'", "''") & _
                             "', emp_codigopostal = '" & Replace(strCodigoPostal, "'", "''") & _
                             "', emp_archivocertificado = '" & Replace(strArchivoCertificado, "'", "''") & _
                             "', emp_archivollave = '" & Replace(strArchivoLlave, "'", "''") & _
                             "', emp_carpetaxml = '" & Replace(strCarpetaxml, "'", "''") & _
                             "', emp_carpetapdf = '" & Replace(strCarpetapdf, "'", "''") & _
                             "', emp_carpetapagos = '" & Replace(strCarpetapagos, "'", "''") & _
                             "', emp_archivologo = '" & Replace(strArchivoLogo, "'", "''") & _
                             "', emp_leyendapagare = '" & Replace(strLeyendaPagare, "'", "''") & _
                             "', emp_registropatronal = '" & Replace(strRegistroPatronal, "'", "''") & _
                             "', emp_rfc = '" & Replace(strRFC, "'", "''") & _
                             "', emp_usuario = '" & Replace(strUsuario, "'", "''") & _
                             "', emp_contrasena = '" & Replace(strContrasena, "'", "''") & _
                             "' WHERE  emp_ID = " & intID & ";"
                ' The DELETE added earlier runs before this UPDATE and the inserts that follow,
                ' all within one transaction call.
                instriccionessql.Add(cadena_sql)

                ' Unlike insertar_empresa, this loop leaves the queue filled after the method
                ' ends, and the IDs are concatenated without LimpiarBD.
                For contador = 1 To _colRegimenes.Count
                    instriccionessql.Add("INSERT INTO rel_empresa_regimen (rel_empresaID, rel_regimenID) VALUES (" & intID & ", " & _colRegimenes.Item(contador).ToString & ");")
                Next

                ' If the DELETE succeeds but a later statement fails, what happens to the links
                ' depends on ejecuta_transaccion's handling of the whole list.
                BD.ejecuta_transaccion(instriccionessql)
                _strMensajeDeError = BD.mensaje_de_error

                If _strMensajeDeError = "" Then
                    ' Re-reads both files on every update, so the Base64 copies and the encrypted
                    ' password follow the current paths and password.
                    guardar_certificados(intID, strArchivoCertificado, strArchivoLlave, strClaveLlave)
                End If

            End If
        Else
            _strMensajeDeError = mail.MensajeDeError
        End If

        cadena_sql = Nothing
        BD.Dispose()
        mail.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Reads the certificate and key files, converts them to Base64, encrypts the key content and
    ''' the password, and then inserts or updates the single cat_certificados row for the company.
    ''' The first missing file stops the method with a message.
    ''' </summary>
    Private Sub guardar_certificados(ByVal intID As Integer, ByVal strArchivoCertificado As String, ByVal strArchivoLlave As String, _
                                     ByVal strClaveLlave As String)
        Dim cadena As String = ""
        Dim strCertificadoB64 As String = ""
        Dim strLlaveB64 As String = ""

        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' A missing or empty certificate path fails this check, and nothing is written.
        If IO.File.Exists(strArchivoCertificado) Then
            strCertificadoB64 = Convert.ToBase64String(IO.File.ReadAllBytes(strArchivoCertificado))
        Else
            _strMensajeDeError = "La ruta proporcionada del certificado no es válida."
            Exit Sub
        End If

        If IO.File.Exists(strArchivoLlave) Then
            strLlaveB64 = Convert.ToBase64String(IO.File.ReadAllBytes(strArchivoLlave))
        Else
            _strMensajeDeError = "La ruta proporcionada de la llave privada .key no es válida."
            Exit Sub
        End If

        Dim licencia As New clsLicenciaRV
        ' This is reached only after the key file exists. A zero-byte file gives an empty Base64
        ' string and stops the save here.
        If String.IsNullOrEmpty(strLlaveB64) Then
            _strMensajeDeError = "La contraseña de la llave privada está vacía."
            Exit Sub
        Else
            ' Both values go through Proc_Encriptado with the same second argument.
            ' cargar_certificados reverses them with Proc_Desencriptado using that same argument,
            ' so the two calls must stay matched. The certificate itself is stored unencrypted.
            strLlaveB64 = licencia.Proc_Encriptado(strLlaveB64, "<ENCRYPTION_KEY>")
            strClaveLlave = licencia.Proc_Encriptado(strClaveLlave, "<ENCRYPTION_KEY>")
        End If
        licencia.dispose()

        ' The count decides between insert and update. It is keyed on cer_empresaID, so each
        ' company is meant to have one row.
        cadena = BD.ejecutar_escalar("SELECT COUNT(cer_empresaID) FROM cat_certificados WHERE cer_empresaID = " & intID)

        ' After ActualizarBaseDeDatos runs, cadena still holds the result of the failed count. If
        ' that result is empty, the insert branch below is chosen.
        If BD.mensaje_de_error <> "" Then
            'es probable que la versión sea anterior a 1.2.1.3 por lo que el campo cer_empresa no existe

            Dim actualizar As New clsActualizacionBase
            actualizar.ActualizarBaseDeDatos("1.2.1.3", True)
            actualizar.Dispose()
        End If

        ' A count of "0", or an empty result, inserts a row. Any other count such as "1" updates
        ' the existing row in place.
        If cadena = "" Or cadena = "0" Then
            ' ejecutar_escalar is also used for statements that return nothing. Only its error
            ' text matters here.
            BD.ejecutar_escalar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada, cer_clavellave) VALUES (" & _
                intID & ",'" & _
                strCertificadoB64 & "', '" & _
                strLlaveB64 & "', '" & _
                strClaveLlave & "'); ")
        Else
            BD.ejecutar_escalar("UPDATE cat_certificados set cer_base64certificado = '" & strCertificadoB64 & "', cer_base64llaveprivada = '" & _
                                strLlaveB64 & "', cer_clavellave = '" & strClaveLlave & "' WHERE cer_empresaID = " & intID & ";")
        End If

        ' Only the insert or update error remains. Errors from the earlier count are overwritten
        ' by this line.
        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the stored certificate, key and password for a company and decrypts the key and
    ''' password. It returns True only when all three columns hold text.
    ''' </summary>
    Private Function cargar_certificados(ByVal intID As Integer) As Boolean
        Dim Encontrado As Boolean = False
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim ds As DataRow = BD.obtener_renglon("SELECT cer_base64certificado, cer_base64llaveprivada, cer_clavellave FROM cat_certificados WHERE cer_empresaID = " & intID & ";")

        ' On a query error the message is kept and the function returns False, which makes
        ' obtener_datos fall back to the files.
        If BD.mensaje_de_error = "" Then
            ' No row means no stored certificates. The function returns False without setting an
            ' error.
            If Not ds Is Nothing Then
                ' Each early False can leave some fields filled. For example, a row with a
                ' certificate but an empty key sets _strCertificadoB64 and then returns.
                If String.IsNullOrEmpty(ds("cer_base64certificado").ToString()) Then Return False
                _strCertificadoB64 = ds("cer_base64certificado").ToString()
                If String.IsNullOrEmpty(ds("cer_base64llaveprivada").ToString()) Then Return False
                _strLlaveB64 = ds("cer_base64llaveprivada").ToString()

                Dim RVLicencia As New clsLicenciaRV
                ' The key is decrypted before the password column is checked. If the password is
                ' empty, this decrypted key stays in the field when the function returns False.
                _strLlaveB64 = RVLicencia.Proc_Desencriptado(_strLlaveB64, "<ENCRYPTION_KEY>")

                If String.IsNullOrEmpty(ds("cer_clavellave").ToString()) Then Return False
                _strClaveLlave = ds("cer_clavellave").ToString()
                _strClaveLlave = RVLicencia.Proc_Desencriptado(_strClaveLlave, "<ENCRYPTION_KEY>")

                RVLicencia.dispose()
                Encontrado = True
            End If
        Else
            _strMensajeDeError = BD.mensaje_de_error
        End If

        BD.Dispose()
        Return Encontrado
    End Function

    ''' <summary>
    ''' Sets emp_manifiestoFirmado for one company. Visual Basic turns the Boolean into the text
    ''' True or False inside the SQL.
    ''' </summary>
    Public Sub firmarManifiestoEmpresa(ByVal intID As Integer, ByVal boolFirmado As Boolean)
        Dim cadena_consulta As String = ""

        Using BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            cadena_consulta = "UPDATE cat_empresas" & _
                                " SET emp_manifiestoFirmado = " & boolFirmado & _
                                " WHERE emp_ID = " & intID

            BD.ejecutar_escalar(cadena_consulta)

            ' The field is changed only on failure. A successful update leaves any earlier message
            ' in place.
            If BD.mensaje_de_error <> "" Then
                _strMensajeDeError = BD.mensaje_de_error
                BD.Dispose()
            End If
        End Using
    End Sub


    ''' <summary>
    ''' procedimiento obtener_datos
    ''' </summary>
    ''' <param name="EmpresaID"></param>
    ''' <remarks>
    ''' lee la información de una empresa
    ''' </remarks>
    Public Sub obtener_datos(ByVal EmpresaID As Object)
        ' If EmpresaID can't be converted, the empty Catch leaves the default, so for example
        ' "abc" loads company 1.
        Dim intCodigo As Integer = 1
        Try
            intCodigo = CInt(EmpresaID)
        Catch ex As Exception

        End Try

        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' If the lookup returns Nothing for a missing company, the first column read below throws,
        ' and the outer Catch stores that exception's message.
        Dim dr As DataRow = BD.obtener_renglon("SELECT * FROM cat_empresas WHERE emp_ID = " & intCodigo)

        If BD.mensaje_de_error = "" Then
            Try
                ' emp_ID arrives as text and is converted implicitly into the integer field.
                _intID = dr("emp_ID").ToString
                _strNombre = dr("emp_nombre").ToString
                _strCurp = dr("emp_curp").ToString
                _strNombreComercial = dr("emp_nombrecomercial").ToString
                _strTelefono = dr("emp_telefono").ToString
                _strSitioweb = dr("emp_sitioweb").ToString
                _strCorreo = dr("emp_correo").ToString
                _strEslogan = dr("emp_eslogan").ToString
                _strCalle = dr("emp_calle").ToString
                _strNoExterior = dr("emp_noexterior").ToString
                _strNoInterior = dr("emp_nointerior").ToString
                _strColonia = dr("emp_colonia").ToString
                _strLocalidad = dr("emp_localidad").ToString
                _strReferencia = dr("emp_referencia").ToString
                _strMunicipio = dr("emp_municipio").ToString
                _strEstado = dr("emp_estado").ToString
                _strPais = dr("emp_pais").ToString
                _strCodigoPostal = dr("emp_codigopostal").ToString

                'carga los certificados de base 64
                If Not cargar_certificados(intCodigo) Then
                    ' This fallback runs when the stored certificates are incomplete or absent.
                    ' The password is taken unencrypted from emp_clavellave, and the files are
                    ' read directly.
                    _strClaveLlave = dr("emp_clavellave").ToString

                    ' A file that doesn't exist leaves the field unchanged. It keeps either a
                    ' value set partway by cargar_certificados or one from an earlier load on this
                    ' instance.
                    If IO.File.Exists(dr("emp_archivocertificado").ToString()) Then
                        _strCertificadoB64 = Convert.ToBase64String(IO.File.ReadAllBytes(dr("emp_archivocertificado").ToString()))
                    End If

                    If IO.File.Exists(dr("emp_archivollave").ToString()) Then
                        _strLlaveB64 = Convert.ToBase64String(IO.File.ReadAllBytes(dr("emp_archivollave").ToString()))
                    End If
                End If
                ' The paths are loaded whichever source supplied the Base64 content, so
                ' cumple_condiciones and the edit form can still check them.
                _strArchivoCertificado = dr("emp_archivocertificado").ToString
                _strArchivoLlave = dr("emp_archivollave").ToString
                _strCarpetaxml = dr("emp_carpetaxml").ToString
                _strCarpetapdf = dr("emp_carpetapdf").ToString
                _strCarpetapagos = dr("emp_carpetapagos").ToString
                _strArchivoLogo = dr("emp_archivologo").ToString
                _strLeyendaPagare = dr("emp_leyendapagare").ToString
                _strRegistroPatronal = dr("emp_registropatronal").ToString

                ' Any exception in this block, such as a missing emp_rfc column, is swallowed. The
                ' affected fields then keep their earlier values and no error is reported.
                Try
                    _bolManifiestoFirmado = True
                    ' Below 4, the RFC comes from settings and credentials are not read. At 4 or
                    ' more, the RFC and the stored credentials come from the row.
                    If My.Settings.TipoDesarrollo < 4 Then
                        _bolManifiestoFirmado = True
                        _strRFC = My.Settings.RFCEmisor
                    Else
                        _strRFC = dr("emp_rfc").ToString()
                        _strUsuario = dr("emp_usuario").ToString()
                        _strContrasena = dr("emp_contrasena").ToString()
                    End If
                Catch

                End Try

            Catch ex As Exception
                ' Any failure while reading the row ends the load at that column. Fields already
                ' assigned keep their new values.
                _strMensajeDeError = ex.Message
            End Try
        Else
            _strMensajeDeError = BD.mensaje_de_error
        End If

        BD.Dispose()
        dr = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Binds a combo to the list of companies, selects the one named in nombreEmisor, and enables
    ''' or disables the combo according to the development type and add-ons.
    ''' </summary>
    Public Sub colocar_empresas(ByRef combo_sucursales As ComboBoxEx)
        Dim resultado As Boolean
        If My.Settings.TipoDesarrollo < 4 Then
            resultado = False
            ' Below 4: a ListaRFC with more than one row is bound as it is. One row or none
            ' triggers a query with only sucursal and nombre. A ListaRFC of Nothing leaves
            ' resultado False, and the query below, which includes rfc, is used instead.
            If Not My.Settings.ListaRFC Is Nothing Then
                If My.Settings.ListaRFC.Rows.Count > 1 Then
                    combo_sucursales.DataSource = My.Settings.ListaRFC
                    resultado = True
                Else
                    Dim BD1 As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    combo_sucursales.DataSource = BD1.consultar_tabla("SELECT emp_ID as sucursal, emp_nombre as nombre FROM cat_empresas ORDER BY emp_ID")
                    _strMensajeDeError = BD1.mensaje_de_error
                    BD1.Dispose()
                    resultado = True
                End If
            End If

            If Not resultado Then
                Dim BD2 As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                combo_sucursales.DataSource = BD2.consultar_tabla("SELECT emp_ID as sucursal, emp_nombre as nombre, emp_rfc as rfc FROM cat_empresas ORDER BY emp_ID")
                _strMensajeDeError = BD2.mensaje_de_error
                BD2.Dispose()
                GC.Collect()
                resultado = True
            End If

        Else
            ' At 4 or more, ListaRFC is always rebuilt from the database, credentials included,
            ' and then bound. The settings list and the combo therefore share the same table.
            Using BD1 As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                My.Settings.ListaRFC = BD1.consultar_tabla("SELECT emp_ID as sucursal, emp_nombre as nombre, emp_rfc as rfc, emp_usuario as usuario, emp_contrasena as contrasena FROM cat_empresas ORDER BY emp_ID")
                combo_sucursales.DataSource = My.Settings.ListaRFC
            End Using

        End If

        ' Display and value members are set only when rows exist. An empty combo keeps whatever
        ' members it had.
        If combo_sucursales.Items.Count > 0 Then
            combo_sucursales.DisplayMember = "nombre"
            combo_sucursales.ValueMember = "sucursal"
        End If

        ' Every branch above binds a DataTable, which the name lookup below filters.
        Dim table As DataTable = combo_sucursales.DataSource

        Try
            ' The row whose nombre equals nombreEmisor gives the emp_ID to select.
            Dim fila() As DataRow = table.Select("nombre ='" & My.Settings.nombreEmisor & "'")
            If fila.Count > 0 Then
                ' CodigoSucursal starts as an emp_ID and is replaced by that item's position in
                ' the combo. For example, with IDs 3, 5 and 9 and the emisor at 5, it becomes
                ' index 1.
                Dim CodigoSucursal As Integer = CInt(fila(0).Item("sucursal").ToString)
                Dim cont As Integer = 0

                For Each empresa As DataRowView In combo_sucursales.Items
                    If empresa.Item("sucursal").ToString = CodigoSucursal.ToString Then CodigoSucursal = cont
                    cont += 1
                Next

                combo_sucursales.SelectedItem = combo_sucursales.Items(CodigoSucursal)
            End If

            ' Below 4, the combo is enabled only if Addons contains RFC_MULTIPLE. An empty Addons
            ' leaves Enabled as it was. At 4 or more, any company in the list enables it.
            If My.Settings.TipoDesarrollo < 4 Then
                If Not String.IsNullOrEmpty(My.Settings.Addons) Then
                    Dim Addons As String = My.Settings.Addons
                    If Addons.Contains("RFC_MULTIPLE") Then
                        combo_sucursales.Enabled = True
                    Else
                        combo_sucursales.Enabled = False
                    End If
                End If
            Else
                If combo_sucursales.Items.Count > 0 Then
                    combo_sucursales.Enabled = True
                Else
                    combo_sucursales.Enabled = False
                End If

            End If
        Catch

            ' Any exception in selection or enabling, such as an index beyond the items, is
            ' reported with this generic message.
            _strMensajeDeError = "Error al colocar las empresas"
        End Try


    End Sub

    ''' <summary>
    ''' Returns the RFC for a company code, or "" when none is found. This branches on TipoVersion,
    ''' which is a different setting from the TipoDesarrollo used elsewhere in this class.
    ''' </summary>
    Public Function obtener_rfc(ByVal sucursal As String) As String
        If My.Settings.TipoVersion < 4 Then
            If My.Settings.ListaRFC IsNot Nothing Then
                Dim cont As Integer
                Dim tabla As DataTable
                tabla = My.Settings.ListaRFC
                ' Linear search of ListaRFC by sucursal. The first match wins, and the table must
                ' contain an rfc column.
                For cont = 0 To tabla.Rows.Count - 1
                    If tabla.Rows(cont).Item("sucursal").ToString = sucursal Then
                        Return tabla.Rows(cont).Item("rfc").ToString
                    End If
                Next
                tabla = Nothing
            End If
        Else
            Using BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                ' A non-numeric sucursal becomes NULL through id_numerico, which matches no row,
                ' so the scalar comes back without an RFC.
                Return BD.ejecutar_escalar("SELECT emp_rfc  FROM cat_empresas WHERE emp_ID = " & id_numerico(sucursal))
            End Using
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Makes intCodigo the active company. It stores the code in settings, validates the
    ''' configuration, copies the RFC, name and CFDI credentials into settings, and then either
    ''' checks the manifest or reports why the company is incomplete.
    ''' </summary>
    Public Sub cargar_otra_empresa(ByVal intCodigo As Integer, ByVal mostrarMensajes As Boolean)
        My.Settings.EmpresaID = intCodigo
        ' This runs first so its message is in place for the check at the end. obtener_datos below
        ' only overwrites the message when its own read fails.
        cumple_condiciones(intCodigo.ToString, False)
        With My.Settings
            If My.Settings.TipoDesarrollo < 4 Then
                ' Below 4, everything comes from ListaRFC. Credentials are copied only when the
                ' table has a usuario column and that row's user is not empty.
                For Each renglon As DataRow In .ListaRFC.Rows
                    If renglon.Item("sucursal").ToString = intCodigo.ToString Then
                        .RFCEmisor = renglon.Item("rfc").ToString
                        .nombreEmisor = renglon.Item("nombre").ToString
                        If My.Settings.ListaRFC.Columns.Contains("usuario") Then
                            If renglon.Item("usuario").ToString <> "" Then
                                .usuarioCFDI = renglon.Item("usuario").ToString
                                .contrasenaCFDI = renglon.Item("contrasena").ToString
                            End If
                        End If
                    End If
                Next
            Else
                ' At 4 or more, the full company row is loaded and its stored credentials are
                ' decrypted into settings.
                obtener_datos(intCodigo)
                .RFCEmisor = _strRFC
                .nombreEmisor = nombre

                Using cnsWeb As New clsConsultasWeb
                    Try
                        .usuarioCFDI = cnsWeb.DesencriptarString(_strUsuario)
                        .contrasenaCFDI = cnsWeb.DesencriptarString(_strContrasena)

                        ' When DesencriptarString returns this text instead of a decrypted value,
                        ' the stored values are used exactly as they are.
                        If .usuarioCFDI = "Longitud de datos para descifrado no válida." Then
                            .usuarioCFDI = _strUsuario
                            .contrasenaCFDI = _strContrasena
                        End If
                    Catch
                        ' Any exception from decryption falls back the same way, to the stored
                        ' values.
                        .usuarioCFDI = _strUsuario
                        .contrasenaCFDI = _strContrasena
                    End Try
                End Using
            End If
        End With

        ' mostrarMensajes decides whether the user sees a dialog. Without it, the message is left
        ' only in mensajeDeError.
        If mensajeDeError = "" Then
            verificarManifiestoSinFirmar(intCodigo.ToString, mostrarMensajes)
        Else
            If mostrarMensajes Then
                MessageBoxes.Show("La empresa " & nombre & " no esta configurada." & vbNewLine & mensajeDeError, "Empresa con datos incompletos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' At 4 or more, ListaRFC is refreshed from cat_empresas with the same columns colocar_empresas
    ''' uses. The table is stored with an empty TableName. Below 4, the settings list is left
    ''' unchanged.
    ''' </summary>
    Public Sub actualizar_cuentas_empresas()
        If My.Settings.TipoDesarrollo >= 4 Then
            Using BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Dim TablaListaRFC As DataTable
                TablaListaRFC = BD.consultar_tabla("SELECT emp_ID as sucursal, emp_nombre as nombre, emp_rfc as rfc, emp_usuario as usuario, emp_contrasena as contrasena FROM cat_empresas ORDER BY emp_ID")
                TablaListaRFC.TableName = ""
                My.Settings.ListaRFC = TablaListaRFC
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Returns False for any input and doesn't use its parameters.
    ''' </summary>
    Public Function verificarManifiestoSinFirmar(ByVal intID As String, ByVal alerta As Boolean) As Boolean
        ''En esta version no necesario

        Return False

    End Function

    ''' <summary>
    ''' Runs the manifest query in the background. A call made while the worker is still busy is
    ''' ignored and nothing is queued.
    ''' </summary>
    Public Sub ConsultarManifiestoFirmado(ByVal rfc As String)
        back.WorkerSupportsCancellation = True
        If Not back.IsBusy Then
            back.RunWorkerAsync(rfc)
        End If
    End Sub

    ''' <summary>
    ''' Asks the web service whether the manifest for strRFC is signed, and records a positive
    ''' answer in cat_empresas. One RFC returns True directly with no web call. Any exception gives
    ''' False.
    ''' </summary>
    Public Function ConulstaWebManifiestoFirmado(ByVal strRFC As String) As Boolean
        If strRFC = "AAD990814BP7" Then Return True
        Try
            Dim re As New clsLicenciaRV
            Dim ws As New BelraBex.Service
            Dim _encabezado As New BelraBex.AuthSoapHd
            ' Overwrites _strUsuario and _strContrasena with the credentials for this RFC before
            ' they go into the SOAP header.
            obtenerUsuarioYContrasena(strRFC)
            _encabezado.strRfc = strRFC
            _encabezado.strPassword = _strContrasena
            _encabezado.strUserName = _strUsuario
            ws.AuthSoapHdValue = _encabezado
            Dim estructura As BelraBex.Structconsulta = ws.consultarmanifiesto
            ' A status of 0 counts as signed. Any other status gives False and nothing is written.
            If estructura.status = 0 Then
                ConulstaWebManifiestoFirmado = True
            Else
                ConulstaWebManifiestoFirmado = False
            End If

            If ConulstaWebManifiestoFirmado Then
                ' The flag is written for this instance's _intID, not looked up by RFC. The
                ' instance must already hold the company that matches strRFC.
                firmarManifiestoEmpresa(_intID, True)
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills _strUsuario and _strContrasena for an RFC. Below 4, the settings defaults are
    ''' overridden by non-empty values from matching ListaRFC rows. At 4 or more, they come from a
    ''' web query and are decrypted.
    ''' </summary>
    Public Sub obtenerUsuarioYContrasena(ByVal strRFC As String)
        If My.Settings.TipoDesarrollo < 4 Then
            _strUsuario = My.Settings.usuarioCFDI
            _strContrasena = My.Settings.contrasenaCFDI

            ' ListaRFC must exist and contain rfc, usuario and contrasena columns. If several rows
            ' share the RFC, the last non-empty values win.
            For Each renglon As DataRow In My.Settings.ListaRFC.Rows
                If renglon.Item("rfc").ToString = strRFC Then
                    If renglon.Item("usuario").ToString <> "" Then
                        _strUsuario = renglon.Item("usuario").ToString
                    End If

                    If renglon.Item("contrasena").ToString <> "" Then
                        _strContrasena = renglon.Item("contrasena").ToString
                    End If
                End If
            Next
        Else
            Using cnsWeb As New clsConsultasWeb
                cnsWeb.ConsultarCredenciales(strRFC)
                cnsWeb.DesencriptarCredenciales()
                _strUsuario = cnsWeb.Usuario
                _strContrasena = cnsWeb.Contraseña
            End Using
        End If


    End Sub

    ''' <summary>
    ''' Checks that a company has the minimum configuration. Problems are reported in
    ''' mensajeDeError, and an empty message means every check passed. The first failing check wins,
    ''' and the alerta argument is not read.
    ''' </summary>
    Public Sub cumple_condiciones(ByVal intID As String, ByVal alerta As Boolean)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim ds, dr As DataRow
        ds = BD.obtener_renglon("SELECT emp_rfc as rfc, emp_usuario as usuario, emp_contrasena as contrasena, emp_manifiestoFirmado FROM cat_empresas WHERE emp_ID = " & id_numerico(intID))

        If ds.ItemArray.Count > 0 Then
            ' Only development type 4 or more requires an RFC and web credentials. Lower types go
            ' straight to the field checks.
            If My.Settings.TipoDesarrollo >= 4 Then
                If Not ds.Item("rfc") Is Nothing Then
                    If ds.Item("rfc").ToString = "" Then
                        _strMensajeDeError = "No se ha registrado un RFC a la empresa"
                        GoTo FinCumpleCondiciones
                    End If
                Else
                    _strMensajeDeError = "No se ha registrado un RFC a la empresa"
                    GoTo FinCumpleCondiciones
                End If

                ' NULL columns come back as DBNull rather than Nothing, so they reach the inner
                ' test, where ToString gives "". The check fails only when both values are empty,
                ' so a user with no password passes.
                If Not ds.Item("usuario") Is Nothing And Not ds.Item("contrasena") Is Nothing Then
                    If ds.Item("usuario").ToString = "" And ds.Item("contrasena").ToString = "" Then
                        _strMensajeDeError = "El RFC de la empresa no tiene verificada cuentas de acceso"
                        GoTo FinCumpleCondiciones
                    End If
                Else
                    _strMensajeDeError = "El RFC de la empresa no tiene verificada cuentas de acceso"
                    GoTo FinCumpleCondiciones
                End If
            End If
            'condiciones mínimas para timbrar
        End If

        ' The aliases become column names, so the message names the empty field. For example, an
        ' empty emp_municipio reports "El campo Municipio_del_domicilio_fiscal está vacío".
        dr = BD.obtener_renglon("SELECT " & _
                             "emp_archivocertificado AS Archivo_de_certificado, " & _
                             "emp_archivollave AS Archivo_de_llave_privada,emp_carpetaxml AS Carpeta_de_archivos_XML, " & _
                             " emp_carpetapdf AS Carpeta_de_archivos_PDF, emp_calle AS Calle_del_domicilio_fiscal, emp_municipio AS Municipio_del_domicilio_fiscal, " & _
                             "emp_estado AS Estado_del_domicilio_fiscal, emp_pais AS pais_del_domicilio_fiscal, emp_codigopostal AS Codigo_postal_del_domicilio_fiscal " & _
                             "FROM cat_empresas WHERE " & _
                             "emp_ID = " & id_numerico(intID))

        ' This line is reached only after the RFC and credential checks pass. It clears messages
        ' left by earlier calls so that only this company's result remains.
        _strMensajeDeError = ""

        Dim contador As Integer

        ' Columns are checked in SELECT order, and the loop stops at the first empty one.
        For contador = 0 To dr.Table.Columns.Count - 1
            If dr.Item(contador).ToString = "" Then
                _strMensajeDeError = "El campo " & dr.Table.Columns.Item(contador).ColumnName & " está vacío"
                Exit For
            End If
        Next

        ' Path and folder checks run only when every field has a value. Each failure jumps to the
        ' cleanup label.
        If _strMensajeDeError = "" Then
            If Not IO.File.Exists(dr.Item("Archivo_de_certificado").ToString) Then
                _strMensajeDeError = "El archivo del certificado no existe"
                GoTo FinCumpleCondiciones
            End If

            If Not IO.File.Exists(dr.Item("Archivo_de_llave_privada").ToString) Then
                _strMensajeDeError = "El archivo de llave privada no existe"
                GoTo FinCumpleCondiciones
            End If

            If Not IO.Directory.Exists(dr.Item("Carpeta_de_archivos_XML").ToString) Then
                _strMensajeDeError = "La carpeta de los archivos XML no existe"
                GoTo FinCumpleCondiciones
            End If

            If Not IO.Directory.Exists(dr.Item("Carpeta_de_archivos_PDF").ToString) Then
                _strMensajeDeError = "La carpeta de los archivos PDF no existe"
                GoTo FinCumpleCondiciones
            End If

            ' The length must be exactly 5. "64000" passes, while "6400" or "640000" fails.
            If dr.Item("Codigo_postal_del_domicilio_fiscal").ToString.Length <> 5 Then
                _strMensajeDeError = "El código postal deber ser de 5 caracteres"
                GoTo FinCumpleCondiciones
            End If

            ' obtener_numero_de_regimenes puts its own query error in the field, which is empty on
            ' success, before the count is compared.
            If obtener_numero_de_regimenes(intID) = 0 Then
                _strMensajeDeError = "No ha asignado ningún régimen fiscal"
                GoTo FinCumpleCondiciones
            End If
        End If


        ' The right outer join returns the company row even without a certificate row. In that
        ' case the certificate columns are DBNull, which triggers the migration below.
        ds = BD.obtener_renglon("SELECT cer_base64certificado, cer_base64llaveprivada, emp_clavellave FROM cat_certificados c right outer join cat_empresas e on c.cer_empresaID = e.emp_ID WHERE emp_ID = " & id_numerico(intID))
        ' The stored password comes from emp_clavellave, so the migration encrypts whatever that
        ' column holds.
        If IsDBNull(ds("cer_base64certificado")) Or IsDBNull(ds("cer_base64llaveprivada")) Then
            'guardar los certificados en base 64
            guardar_certificados(intID, dr.Item("Archivo_de_certificado").ToString, dr.Item("Archivo_de_llave_privada").ToString, ds.Item("emp_clavellave").ToString)

            ' The migration error is wrapped so the user knows the certificates must be loaded
            ' again.
            If _strMensajeDeError <> "" Then
                _strMensajeDeError = "Error al migrar certificados a base 64." & _strMensajeDeError & ". Vuelva a cargar sus certificados."
                ds = Nothing
            End If
        End If


' Every early exit lands here, so the connector is disposed on each path.
FinCumpleCondiciones:

        BD.Dispose()
        dr = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lists each series that appears in top_cfd for the company. GROUP BY returns each series
    ''' once.
    ''' </summary>
    Public Sub coloca_distintas_series_topcfd(ByRef comboSeries As ComboBoxEx, ByVal empresaID As Integer)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        comboSeries.DataSource = BD.consultar_tabla("SELECT cfdi_serie AS serie FROM top_cfd WHERE cfdi_empresaID = " & empresaID & " GROUP BY cfdi_serie")
        If comboSeries.Items.Count > 0 Then
            comboSeries.ValueMember = "serie"
            comboSeries.DisplayMember = "serie"
        End If
        BD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Same as the top_cfd version, but reads the series defined in cat_series, including inactive
    ''' ones.
    ''' </summary>
    Public Sub coloca_distintas_series_catseries(ByRef comboSeries As ComboBoxEx, ByVal empresaID As Integer)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        comboSeries.DataSource = BD.consultar_tabla("SELECT ser_serie AS serie FROM cat_series WHERE ser_empresaID = " & empresaID & " GROUP BY ser_serie")
        If comboSeries.Items.Count > 0 Then
            comboSeries.ValueMember = "serie"
            comboSeries.DisplayMember = "serie"
        End If
        BD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns a text ID into canonical integer text for SQL. For example, "12" becomes "12" and " 7
    ''' " becomes "7". Anything unparsable becomes the literal NULL, and "= NULL" matches no row.
    ''' </summary>
    Private Function id_numerico(ByVal strID As String) As String
        Dim valor As Integer
        If Integer.TryParse(strID, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, valor) Then
            Return valor.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Counts the company's regime links. An empty scalar result counts as 0.
    ''' </summary>
    Private Function obtener_numero_de_regimenes(ByVal intID As String) As Integer
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim cadena As String = BD.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID = " & id_numerico(intID))

        If cadena = "" Then
            obtener_numero_de_regimenes = 0
        Else
            obtener_numero_de_regimenes = CInt(cadena)
        End If
        _strMensajeDeError = BD.mensaje_de_error

        BD.Dispose()
        cadena = Nothing
        GC.Collect()
    End Function

    ''' <summary>
    ''' The aliases here match the SELECT that guardar_series gives to actualizar_tabla_parcial, so
    ''' a table loaded here can be edited and saved back.
    ''' </summary>
    Public Function obtener_series(ByVal intID As Integer) As DataTable
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim cadena_sql As String
        Dim tabla As DataTable

        cadena_sql = "SELECT ser_ID, ser_empresaID as sucursal, " & _
                      "ser_serie as serie, ser_inicioFolio as inicioFolio , " & _
                      "ser_finFolio as finFolio, ser_ultimoFolio as ultimoFolio, " & _
                      "ser_estatus as vigente, ser_tipo AS tipo FROM cat_series WHERE ser_empresaID = " & intID

        tabla = BD.consultar_tabla(cadena_sql)
        _strMensajeDeError = BD.mensaje_de_error

        BD.Dispose()
        cadena_sql = Nothing
        GC.Collect()
        Return tabla
    End Function

    ''' <summary>
    ''' ejecutar_escalar yields the first row, which is the lowest emp_ID. For example, companies 4
    ''' and 7 give 4, and no companies give 0.
    ''' </summary>
    Public Function obtener_codigo_sucursal_unica() As Integer
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim codigo As Integer
        _strMensajeDeError = ""
        Dim cadena_sql As String = BD.ejecutar_escalar("SELECT emp_ID FROM cat_empresas ORDER BY emp_ID")

        If cadena_sql = "" Then
            codigo = 0
        Else
            codigo = CInt(cadena_sql)
        End If

        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        GC.Collect()
        Return codigo
    End Function

    ''' <summary>
    ''' Lists every company under the column aliases given here. It has no filter.
    ''' </summary>
    Public Function busqueda_empresas() As DataTable
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tabla As DataTable
        Dim cadena_sql As String

        cadena_sql = "SELECT emp_ID as CODSUCURSAL, emp_rfc as rfcEmpresa, " & _
                        "emp_nombre AS nombreemp, emp_nombrecomercial as nombrecorto, " & _
                        "emp_telefono as telefonoemp, emp_sitioweb as paginadeinternetemp FROM cat_empresas"

        tabla = BD.consultar_tabla(cadena_sql)
        _strMensajeDeError = BD.mensaje_de_error

        BD.Dispose()
        cadena_sql = Nothing
        GC.Collect()
        Return tabla
    End Function

    ''' <summary>
    ''' Deletes the company's series, SMTP settings and regime links before the company row, all in
    ''' one transaction call. It returns the error text, which is "" on success. A non-numeric ID
    ''' becomes NULL and matches nothing.
    ''' </summary>
    Public Function eliminar_empresa(ByVal empresaID As String) As String
        Dim instriccionessql As New ArrayList
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        Dim strEmpresaID As String = id_numerico(empresaID)

        instriccionessql.Add("DELETE * FROM cat_series WHERE ser_empresaID = " & strEmpresaID)
        instriccionessql.Add("DELETE * FROM cat_smtp WHERE smtp_empresaID = " & strEmpresaID)
        instriccionessql.Add("DELETE * FROM rel_empresa_regimen WHERE rel_empresaID = " & strEmpresaID)

        instriccionessql.Add("DELETE * FROM cat_empresas WHERE emp_ID = " & strEmpresaID)

        BD.ejecuta_transaccion(instriccionessql)

        eliminar_empresa = BD.mensaje_de_error

        BD.Dispose()
        instriccionessql = Nothing
        GC.Collect()
    End Function

    ''' <summary>
    ''' Queues a regime for the next insertar_empresa or actualizar_datos. Duplicates are not
    ''' filtered, so adding the same ID twice produces two link rows.
    ''' </summary>
    Public Sub agregar_regimen(ByVal id_regimen As Integer)
        _colRegimenes.Add(id_regimen)
    End Sub

    ''' <summary>
    ''' Binds every fiscal regime, with reg_ID as the value and the combined text as what is
    ''' displayed.
    ''' </summary>
    Public Sub colocar_regimenes(ByRef combo_regimenes As ComboBoxEx)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        combo_regimenes.DataSource = BD.consultar_tabla("SELECT reg_ID, reg_clave + '-' + reg_descripcion AS reg_descripcion FROM cat_RegimenFiscal")
        combo_regimenes.DisplayMember = "reg_descripcion"
        combo_regimenes.ValueMember = "reg_ID"

        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
    End Sub

    ''' <summary>
    ''' Anterior selects the older shape, with columns idRegimen and Regimen. Otherwise the result
    ''' has reg_ID, reg_clave and reg_descripcion. Both shapes list only the company's linked
    ''' regimes.
    ''' </summary>
    Public Function obtener_regimenes(ByVal empresaID As Integer, ByVal Anterior As Boolean) As DataTable
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tabla As DataTable
        If Anterior Then
            tabla = BD.consultar_tabla("SELECT reg_ID AS idRegimen, reg_descripcion AS Regimen FROM rel_empresa_regimen, cat_RegimenFiscal WHERE rel_empresaID = " & empresaID & _
                                   " AND rel_regimenID = reg_ID")
        Else
            tabla = BD.consultar_tabla("SELECT reg_ID, reg_clave, reg_descripcion FROM rel_empresa_regimen, cat_RegimenFiscal WHERE rel_empresaID = " & empresaID & _
                                   " AND rel_regimenID = reg_ID")
        End If

        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()

        Return tabla
    End Function

    ''' <summary>
    ''' Only active series, those with ser_estatus other than 0, are listed, ordered by ser_ID.
    ''' </summary>
    Public Sub colocar_series(ByVal intEmpresaID As Integer, ByVal combo_series As ComboBoxEx)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        combo_series.DataSource = BD.consultar_tabla("SELECT ser_serie FROM cat_series WHERE ser_empresaID = " & intEmpresaID & " AND ser_estatus <> 0 ORDER BY ser_ID")
        If BD.mensaje_de_error = "" Then
            combo_series.DisplayMember = "ser_serie"
            combo_series.ValueMember = "ser_serie"
        End If
        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lists the active series of the requested kind together with the general ones, whose type is
    ''' 0. Sorting by type descending puts the specific ones first. For example, kind 7 lists type 7
    ''' series before type 0, and kind 0 yields each general series once because UNION removes
    ''' duplicate rows.
    ''' </summary>
    Public Sub colocar_series(ByVal intEmpresaID As Integer, ByVal combo_series As ComboBoxEx, ByVal tipoComprobante As Integer)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim instruccion_sql As String
        instruccion_sql = "SELECT ser_serie, ser_tipo FROM cat_series WHERE ser_empresaID = " & intEmpresaID & _
                          " AND ser_estatus <> 0  AND ser_tipo = " & tipoComprobante & _
                          " UNION SELECT ser_serie, ser_tipo FROM cat_series WHERE ser_empresaID = " & intEmpresaID & _
                          " AND ser_estatus <> 0  AND ser_tipo = 0 ORDER BY ser_tipo desc"
        combo_series.DataSource = BD.consultar_tabla(instruccion_sql)
        If BD.mensaje_de_error = "" Then
            combo_series.DisplayMember = "ser_serie"
            combo_series.ValueMember = "ser_serie"
        End If
        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The first SELECT yields a General row with ID 0 for each cat_clasificacion row, and UNION
    ''' collapses these into one. If the classification table is empty, no General entry appears.
    ''' </summary>
    Public Sub colocar_tipoComprobantes(ByRef combo_series As DataGridViewComboBoxColumn)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        combo_series.DataSource = BD.consultar_tabla("SELECT 0 AS clas_ID, 'General' AS clas_descripcion FROM cat_clasificacion UNION SELECT clas_ID, clas_descripcion FROM cat_clasificacion")
        If BD.mensaje_de_error = "" Then
            combo_series.DisplayMember = "clas_descripcion"
            combo_series.ValueMember = "clas_ID"
        End If

        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Fills defaults on new grid rows and then saves inserts, edits and deletions back to
    ''' cat_series through a SELECT whose aliases match obtener_series.
    ''' </summary>
    Public Sub guardar_series(ByVal sucursal As String, ByVal tabla_series As DataTable)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        Dim contador As Integer

        For contador = 0 To tabla_series.Rows.Count - 1
            ' Deleted rows are skipped because reading their values raises an exception.
            ' actualizar_tabla_parcial still receives them as deletions.
            If tabla_series.Rows.Item(contador).RowState <> DataRowState.Deleted Then
                ' The defaults are type 0 for a general series, the current company for sucursal,
                ' and a first folio of 1. Values already present are not changed.
                If tabla_series.Rows.Item(contador).Item("tipo").ToString = "" Then tabla_series.Rows.Item(contador).Item("tipo") = 0
                If tabla_series.Rows.Item(contador).Item("sucursal").ToString = "" Then tabla_series.Rows.Item(contador).Item("sucursal") = sucursal
                If tabla_series.Rows.Item(contador).Item("inicioFolio").ToString = "" Then tabla_series.Rows.Item(contador).Item("inicioFolio") = "1"
            End If
        Next

        BD.actualizar_tabla_parcial(tabla_series, "SELECT ser_ID, " & _
                                                  "ser_empresaID as sucursal, " & _
                                                  "ser_serie as serie, ser_inicioFolio as inicioFolio , " & _
                                                  "ser_finFolio as finFolio, ser_ultimoFolio as ultimoFolio, " & _
                                                  "ser_estatus as vigente, " & _
                                                  "ser_tipo AS tipo FROM cat_series")
        _strMensajeDeError = BD.mensaje_de_error
        BD.Dispose()
        GC.Collect()
    End Sub
#End Region

#Region "IDisposable Support"
    Private _disposedValue As Boolean = False

    ' Para detectar llamadas redundantes
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The class keeps no connections between calls, since each method opens and disposes its
        ' own connector, so there is nothing extra to release here.
        If Not _disposedValue Then
            If disposing Then
            End If
        End If
        _disposedValue = True
    End Sub

    ''' <summary>
    ''' Runs the cleanup once and suppresses finalization. _disposedValue prevents repeated work.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' NO CAMBIE este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
