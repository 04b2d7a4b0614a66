' Manages supplier rows in cat_proveedores. Lookups by RFC or by numeric prv_ID copy a row into
' private fields that the read-only properties expose, while insert, update, soft delete, block
' toggling and two LIKE searches write to or query the table directly. Each database method opens
' its own clsConectorBD from My.Settings and disposes it before returning, and most copy the
' connector's error text into _strMensajeDeError. That field is shared state: insertar_proveedor
' and actualizar_datos skip their SQL while it is non-empty, and only obtener_datos and
' obtener_datos_rfc clear it first, so an error left by an earlier call blocks later writes. Set
' EmpresaID before insertar_proveedor if prv_empresaID should be written.
Imports System.Net.Mail
Imports System.Globalization

Public Class clsProveedor
    Implements IDisposable


    ''' <summary>
    ''' Supplier values cached by obtener_datos or obtener_datos_rfc and read back through the
    ''' properties; strCodigo is also overwritten by insertar_proveedor and actualizar_datos, even
    ''' when their SQL is skipped.
    ''' </summary>
    Private strCodigo, strRFC, strRazonSocial, strPersona, strCalle As String
    Private strNoExterior, strNoInterior, strReferencia, strColonia, strPais, strEstado As String
    Private strMunicipio, strLocalidad, strCodigoPostal, strTelefono, strFax, strCorreo, strContacto, strCondicion As String
    Private strBorrado As String
    ''' <summary>
    ''' Error text of the last operation; empty means success, except after bloquear_proveedor
    ''' unblocks a supplier. A non-empty value left here makes insertar_proveedor and
    ''' actualizar_datos skip their statements.
    ''' </summary>
    Private _strMensajeDeError As String
    ''' <summary>
    ''' Appended unquoted to the INSERT as a numeric literal; when it is empty, the prv_empresaID
    ''' column is removed from the statement.
    ''' </summary>
    Private strEmpresaID As String



    Public ReadOnly Property codigoProveedor() As String
        Get
            Return strCodigo
        End Get
    End Property

    Public Property EmpresaID() As String
        Get
            Return strEmpresaID
        End Get
        Set(Value As String)
            strEmpresaID = Value
        End Set
    End Property

    Public ReadOnly Property RFC() As String
        Get
            Return strRFC
        End Get
    End Property

    Public ReadOnly Property razonSocial() As String
        Get
            Return strRazonSocial
        End Get
    End Property

    Public ReadOnly Property tipoPersona() As String
        Get
            Return strPersona
        End Get
    End Property

    ''' <summary>
    ''' Maps the cached person type to the enum: "F" gives Fisica (0), "M" gives Moral (1), and any
    ''' other value, including Nothing, also gives Fisica.
    ''' </summary>
    ReadOnly Property codigoTipoPersona() As Integer
        Get
            Select Case strPersona
                Case "F" : Return tipo_de_persona.Fisica
                Case "M" : Return tipo_de_persona.Moral
                Case Else
                    Return tipo_de_persona.Fisica
            End Select
        End Get
    End Property

    Public ReadOnly Property calle() As String
        Get
            Return strCalle
        End Get
    End Property

    Public ReadOnly Property noExterior() As String
        Get
            Return strNoExterior
        End Get
    End Property

    Public ReadOnly Property noInterior() As String
        Get
            Return strNoInterior
        End Get
    End Property

    Public ReadOnly Property referencia() As String
        Get
            Return strReferencia
        End Get
    End Property

    Public ReadOnly Property colonia() As String
        Get
            Return strColonia
        End Get
    End Property

    Public ReadOnly Property pais() As String
        Get
            Return strPais
        End Get
    End Property
    Public ReadOnly Property estado() As String
        Get
            Return strEstado
        End Get
    End Property

    Public ReadOnly Property municipio() As String
        Get
            Return strMunicipio
        End Get
    End Property

    Public ReadOnly Property localidad() As String
        Get
            Return strLocalidad
        End Get
    End Property
    Public ReadOnly Property codigoPostal() As String
        Get
            Return strCodigoPostal
        End Get
    End Property

    Public ReadOnly Property telefono() As String
        Get
            Return strTelefono
        End Get
    End Property

    Public ReadOnly Property fax() As String
        Get
            Return strFax
        End Get
    End Property
    Public ReadOnly Property Correo() As String
        Get
            Return strCorreo
        End Get
    End Property

    Public ReadOnly Property contacto() As String
        Get
            Return strContacto
        End Get
    End Property

    Public ReadOnly Property condicion() As String
        Get
            Return strCondicion
        End Get
    End Property

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

#Region "metodos"

    ''' <summary>
    ''' Drops the cached strings and suppresses finalization; every method keeps its connector in a
    ''' local variable, so no connection outlives a call.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        strCodigo = Nothing
        strRFC = Nothing
        strRazonSocial = Nothing
        strPersona = Nothing
        strCalle = Nothing
        strNoExterior = Nothing
        strNoInterior = Nothing
        strReferencia = Nothing
        strColonia = Nothing
        strPais = Nothing
        strEstado = Nothing
        strMunicipio = Nothing
        strLocalidad = Nothing
        strCodigoPostal = Nothing
        strTelefono = Nothing
        strFax = Nothing
        strContacto = Nothing
        strCondicion = Nothing
        strBorrado = Nothing
        _strMensajeDeError = Nothing

        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Builds the next supplier code by reading MAX(prv_codigo), adding one and passing the integer
    ''' to llena_ceros with a width of 6; for example, a maximum of "000041" gives 42. A non-numeric
    ''' maximum makes CInt throw.
    ''' </summary>
    Public Function generar_codigo() As String
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim func As New clsFunciones
        Dim resultado, nuevo_codigo As String
        Dim nuevo_entero As Integer
        resultado = bd.ejecutar_escalar("SELECT MAX(prv_codigo) FROM cat_proveedores")
        ' An empty scalar is read as 0, so when no maximum comes back the code is built from 1.
        If resultado = "" Then resultado = "0"
        nuevo_entero = CInt(resultado) + 1
        nuevo_codigo = func.llena_ceros(nuevo_entero, 6)
        bd.Dispose()
        func.Dispose()
        nuevo_entero = Nothing
        GC.Collect()
        Return nuevo_codigo
    End Function
    ''' <summary>
    ''' Reports whether any row has the trimmed RFC by counting matches; "0" or an empty result
    ''' means absent. On a connector error it returns False and records the message, so False is
    ''' ambiguous until mensajeDeError is checked, and on success that field is left as it was.
    ''' </summary>
    Public Function obtenerProveedor(ByVal rfc_proveedor As String) As Boolean
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim resultado As String
        Dim existe_proveedor As Boolean
        resultado = bd.ejecutar_escalar("SELECT COUNT(*) FROM cat_proveedores " & _
                                        "WHERE prv_rfc = '" & Replace(rfc_proveedor.Trim, "'", "''") & "'")
        If bd.mensaje_de_error = "" Then
            If resultado = "0" Or resultado = "" Then existe_proveedor = False Else existe_proveedor = True
        Else
            existe_proveedor = False
            _strMensajeDeError = bd.mensaje_de_error
        End If
        bd.Dispose()
        resultado = Nothing
        GC.Collect()
        Return existe_proveedor
    End Function

    ''' <summary>
    ''' Returns the prv_ID of the supplier with the trimmed RFC, or 0 when none is found or the
    ''' query fails; as in obtenerProveedor, only mensajeDeError tells those cases apart, and it is
    ''' not cleared beforehand.
    ''' </summary>
    Public Function obtenerProveedorID(ByVal rfc_proveedor As String) As Integer
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim resultado As String
        Dim prv_id As Integer
        resultado = bd.ejecutar_escalar("SELECT prv_ID FROM cat_proveedores " & _
                                        "WHERE prv_rfc = '" & Replace(rfc_proveedor.Trim, "'", "''") & "'")
        If bd.mensaje_de_error = "" Then
            If resultado = "0" Or resultado = "" Then prv_id = 0 Else prv_id = CInt(resultado)
        Else
            prv_id = 0
            _strMensajeDeError = bd.mensaje_de_error
        End If
        bd.Dispose()
        resultado = Nothing
        GC.Collect()
        Return prv_id
    End Function

    Public Function insertar_proveedor(ByVal rfc_proveedor As String, ByVal razon_social As String, _
                                     ByVal calle_proveedor As String, ByVal no_exterior As String, _
                                     ByVal no_interior As String, ByVal referencia_proveedor As String, _
                                     ByVal colonia_proveedor As String, ByVal localidad_proveedor As String, _
                                     ByVal municipio_proveedor As String, ByVal estado_proveedor As String, _
                                     ByVal pais_proveedor As String, ByVal codigo_postal As String, _
                                     ByVal telefono_proveedor As String, ByVal fax_proveedor As String, _
                                     ByVal correo_electronico As String, ByVal persona_contacto As String, _
                                     ByVal condicion_compra As Integer) As String
        Dim bd As clsConectorBD.clsConectorBD
        Dim id_proveedor As String = "1"
        Dim arreglo As New ArrayList
        Dim nuevo_codigo As String

        bd = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The code is generated and stored in strCodigo before the RFC is checked, so
        ' codigoProveedor changes even when nothing is inserted.
        strCodigo = generar_codigo()

        If rfc_proveedor.Trim <> "" Then
            ' This gate only sees errors left by earlier calls, since generar_codigo never writes
            ' _strMensajeDeError.
            If _strMensajeDeError = "" Then
                ' Text values go through StringExtensions.LimpiarBD inside quotes, while
                ' condicion_compra and strEmpresaID are appended bare as numbers; the VALUES order
                ' must stay aligned with the column list.
                arreglo.Add("INSERT INTO cat_proveedores (prv_codigo, prv_rfc, prv_nombre, prv_calle, prv_noExt, prv_noInt, prv_referencia, prv_colonia, prv_pais, prv_estado, prv_municipio, prv_localidad, prv_CP, prv_correo, prv_telefono, prv_fax, prv_contacto, prv_condicionID, prv_empresaID) VALUES ('" & strCodigo & "', '" & StringExtensions.LimpiarBD(rfc_proveedor) & "', '" & StringExtensions.LimpiarBD(razon_social) & "', '" & StringExtensions.LimpiarBD(calle_proveedor) & "', '" & StringExtensions.LimpiarBD(no_exterior) & "', '" & StringExtensions.LimpiarBD(no_interior) & "', '" & StringExtensions.LimpiarBD(referencia_proveedor) & "', '" & StringExtensions.LimpiarBD(colonia_proveedor) & "', '" & StringExtensions.LimpiarBD(pais_proveedor) & "', '" & StringExtensions.LimpiarBD(estado_proveedor) & "', '" & StringExtensions.LimpiarBD(municipio_proveedor) & "', '" & StringExtensions.LimpiarBD(localidad_proveedor) & "', '" & StringExtensions.LimpiarBD(codigo_postal) & "', '" & StringExtensions.LimpiarBD(correo_electronico) & "', '" & StringExtensions.LimpiarBD(telefono_proveedor) & "', '" & StringExtensions.LimpiarBD(fax_proveedor) & "', '" & StringExtensions.LimpiarBD(persona_contacto) & "', " & condicion_compra & ", " & strEmpresaID & ");")
                ' With no company ID and condicion_compra 3, the statement ends "..., 3, );". The
                ' two replacements drop the column name and the dangling ", ", so it ends "...,
                ' 3);". Both tests are true for Nothing as well as for an empty string.
                If strEmpresaID = "" Or EmpresaID = Nothing Then
                    arreglo(0) = arreglo(0).ToString.Replace(", prv_empresaID", "")
                    arreglo(0) = arreglo(0).ToString.Replace(", );", ");")
                End If
                ' The identity query follows the INSERT in the list handed to
                ' ejecuta_transaccion_id, and bd.id is read afterwards as the new row's ID.
                arreglo.Add("SELECT @@IDENTITY")

                If _strMensajeDeError = "" Then
                    bd.ejecuta_transaccion_id(arreglo)
                    id_proveedor = bd.id.ToString
                End If
                ' Replaces the gate's empty value with the connector's result, so a successful
                ' insert leaves mensajeDeError empty.
                _strMensajeDeError = bd.mensaje_de_error
            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
        End If

        arreglo = Nothing
        nuevo_codigo = Nothing
        bd.Dispose()
        GC.Collect()
        Return id_proveedor

    End Function

    ''' <summary>
    ''' Rewrites every listed column of the row identified by id_proveedor, including prv_codigo,
    ''' from the arguments; prv_empresaID and prv_bloqueado are not touched. strCodigo takes
    ''' codigo_prov whether or not the update runs. Nothing is sent if the RFC is blank or an
    ''' earlier error is pending.
    ''' </summary>
    Public Sub actualizar_datos(ByVal codigo_prov As String, ByVal rfc_proveedor As String, ByVal razon_social As String, _
                               ByVal calle_proveedor As String, ByVal no_exterior As String, _
                               ByVal no_interior As String, ByVal referencia_proveedor As String, ByVal colonia_proveedor As String, _
                               ByVal localidad_proveedor As String, ByVal municipio_proveedor As String, ByVal estado_proveedor As String, _
                               ByVal pais_proveedor As String, ByVal codigo_postal As String, ByVal telefono_proveedor As String, _
                               ByVal fax_proveedor As String, ByVal correo_electronico As String, ByVal persona_contacto As String, _
                               ByVal condicion_compra As Integer, ByVal id_proveedor As Integer)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        strCodigo = codigo_prov
        Dim strInsertaProveedor, nuevo_codigo As String
        If rfc_proveedor.Trim <> "" Then

            If _strMensajeDeError = "" Then
                ' Every text value has its single quotes doubled before it is placed in quotes;
                ' id_proveedor and condicion_compra are integers and go in bare.
                strInsertaProveedor = "UPDATE cat_proveedores SET prv_codigo = '" & Replace(codigo_prov, "'", "''") & "', prv_rfc = '" & (Replace(rfc_proveedor, "'", "''")) & "', " & _
                                      "prv_nombre = '" & (Replace(razon_social, "'", "''")) & "', prv_calle = '" & (Replace(calle_proveedor, "'", "''")) & "', " & _
                                      "prv_noExt = '" & (Replace(no_exterior, "'", "''")) & "', prv_noInt = '" & (Replace(no_interior, "'", "''")) & "', " & _
                                      "prv_referencia = '" & (Replace(referencia_proveedor, "'", "''")) & "', prv_colonia = '" & (Replace(colonia_proveedor, "'", "''")) & "', " & _
                                      "prv_pais = '" & (Replace(pais_proveedor, "'", "''")) & "', prv_estado = '" & (Replace(estado_proveedor, "'", "''")) & "', " & _
                                      "prv_municipio = '" & (Replace(municipio_proveedor, "'", "''")) & "', prv_localidad = '" & (Replace(localidad_proveedor, "'", "''")) & "', " & _
                                      "prv_CP = '" & (Replace(codigo_postal, "'", "''")) & "', prv_correo = '" & (Replace(correo_electronico, "'", "''")) & "', " & _
                                      "prv_telefono = '" & (Replace(telefono_proveedor, "'", "''")) & "', prv_fax = '" & (Replace(fax_proveedor, "'", "''")) & "', " & _
                                      "prv_contacto = '" & (Replace(persona_contacto, "'", "''")) & "', prv_condicionID = " & condicion_compra & " WHERE prv_ID = " & id_proveedor & ";"

                bd.ejecuta_sentencia(strInsertaProveedor)
                _strMensajeDeError = bd.mensaje_de_error

            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
        End If


        strInsertaProveedor = Nothing
        nuevo_codigo = Nothing
        bd.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Loads the supplier whose prv_rfc equals the argument exactly into the cached fields; unlike
    ''' obtenerProveedor, the RFC is not trimmed. The error text is cleared first, and any exception
    ''' while reading columns becomes the message. Fields already assigned keep their new values,
    ''' while the rest keep their old ones. Database NULLs become empty strings through ToString.
    ''' </summary>
    Public Sub obtener_datos_rfc(ByVal rfc As String)
        Dim renglon As DataRow
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        _strMensajeDeError = ""
        renglon = bd.obtener_renglon("SELECT * FROM cat_proveedores WHERE prv_rfc = '" & Replace(rfc, "'", "''") & "'")
        If bd.mensaje_de_error = "" Then
            Try
                strCodigo = renglon.Item("prv_codigo").ToString
                strRFC = renglon.Item("prv_rfc").ToString
                strRazonSocial = renglon.Item("prv_nombre").ToString
                strCalle = renglon.Item("prv_calle").ToString
                strNoExterior = renglon.Item("prv_noExt").ToString
                strNoInterior = renglon.Item("prv_noInt").ToString
                strReferencia = renglon.Item("prv_referencia").ToString
                strColonia = renglon.Item("prv_colonia").ToString
                strPais = renglon.Item("prv_pais").ToString
                strEstado = renglon.Item("prv_estado").ToString
                strMunicipio = renglon.Item("prv_municipio").ToString
                strLocalidad = renglon.Item("prv_localidad").ToString
                strCodigoPostal = renglon.Item("prv_CP").ToString
                strCorreo = renglon.Item("prv_correo").ToString
                strTelefono = renglon.Item("prv_telefono").ToString
                strFax = renglon.Item("prv_fax").ToString
                strContacto = renglon.Item("prv_contacto").ToString
                strCondicion = renglon.Item("prv_condicionID").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try

        Else
            _strMensajeDeError = bd.mensaje_de_error
        End If
        bd.Dispose()
        renglon = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Accepts an ID only if its trimmed text parses as a 32-bit integer under the invariant
    ''' culture, and returns its canonical text in id. For example, " 042" yields "42" and "-7"
    ''' yields "-7", while "4a", an empty string, Nothing or a value beyond Int32 returns False with
    ''' id set to Nothing. Callers splice the normalized text directly into their SQL.
    ''' </summary>
    Private Function id_proveedor_numerico(ByVal valor As String, ByRef id As String) As Boolean
        Dim numero As Integer
        id = Nothing
        If valor Is Nothing OrElse Not Integer.TryParse(valor.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, numero) Then
            Return False
        End If
        id = numero.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Loads the row the same way as obtener_datos_rfc, but treats the argument as the numeric
    ''' prv_ID and validates it first. An invalid value sets the message, disposes the connector and
    ''' returns without querying, leaving the cached fields unchanged.
    ''' </summary>
    Public Sub obtener_datos(ByVal codigo_proveedor As String)
        Dim renglon As DataRow = Nothing
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim id_prov As String = Nothing
        _strMensajeDeError = ""
        If Not id_proveedor_numerico(codigo_proveedor, id_prov) Then
            _strMensajeDeError = "El ID del proveedor no es válido"
            bd.Dispose()
            GC.Collect()
            Exit Sub
        End If
        renglon = bd.obtener_renglon("SELECT * FROM cat_proveedores WHERE prv_ID = " & id_prov & "")
        If bd.mensaje_de_error = "" Then
            Try
                strCodigo = renglon.Item("prv_codigo").ToString
                strRFC = renglon.Item("prv_rfc").ToString
                strRazonSocial = renglon.Item("prv_nombre").ToString
                strCalle = renglon.Item("prv_calle").ToString
                strNoExterior = renglon.Item("prv_noExt").ToString
                strNoInterior = renglon.Item("prv_noInt").ToString
                strReferencia = renglon.Item("prv_referencia").ToString
                strColonia = renglon.Item("prv_colonia").ToString
                strPais = renglon.Item("prv_pais").ToString
                strEstado = renglon.Item("prv_estado").ToString
                strMunicipio = renglon.Item("prv_municipio").ToString
                strLocalidad = renglon.Item("prv_localidad").ToString
                strCodigoPostal = renglon.Item("prv_CP").ToString
                strCorreo = renglon.Item("prv_correo").ToString
                strTelefono = renglon.Item("prv_telefono").ToString
                strFax = renglon.Item("prv_fax").ToString
                strContacto = renglon.Item("prv_contacto").ToString
                strCondicion = renglon.Item("prv_condicionID").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try

        Else
            _strMensajeDeError = bd.mensaje_de_error
        End If
        bd.Dispose()
        renglon = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Soft-deletes by setting prv_bloqueado to true for the validated ID. The row stays in the
    ''' table, drops out of busqueda_proveedor, and still appears in busqueda_catalogo with BORR
    ''' set.
    ''' </summary>
    Public Sub eliminar_proveedor(ByVal strProvID As String)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim id_prov As String = Nothing
        If id_proveedor_numerico(strProvID, id_prov) Then
            bd.ejecuta_sentencia("UPDATE cat_proveedores SET prv_bloqueado = true WHERE prv_ID = '" & id_prov & "'")
            _strMensajeDeError = bd.mensaje_de_error
        Else
            _strMensajeDeError = "El ID del proveedor no es válido"
        End If
        bd.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Searches non-blocked suppliers by substring on code, name and RFC, all combined with AND. An
    ''' empty or Nothing argument leaves the pattern '%%', which matches any non-NULL value, while
    ''' rows whose searched column is NULL never match. The aliased names are the column names
    ''' callers see in the returned DataTable.
    ''' </summary>
    Public Function busqueda_proveedor(ByVal codigo_proveedor As String, ByVal rfc_proveedor As String, ByVal razon_social As String) As DataTable
        Dim tabla_proveedor As DataTable
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim add_cadena As String
        add_cadena = "SELECT prv_codigo AS Codigo, prv_rfc AS RFC, prv_nombre AS Nombre, prv_pais AS Pais, " & _
                     "prv_correo AS Correo, prv_referencia AS Referencia, prv_CP AS CP, prv_calle AS Calle, prv_noExt AS NoExt, " & _
                     "prv_noInt AS NoInt, prv_estado AS Estado, prv_municipio AS Municipio, prv_colonia AS Colonia, " & _
                     "prv_localidad AS Localidad, prv_condicionID AS Condicion FROM cat_proveedores WHERE prv_bloqueado = 0 " & _
                     " AND prv_codigo LIKE '%" & Replace(codigo_proveedor, "'", "''") & "%' AND prv_nombre LIKE '%" & Replace(razon_social, "'", "''") & "%' AND prv_rfc LIKE '%" & Replace(rfc_proveedor, "'", "''") & "%'"
        tabla_proveedor = bd.consultar_tabla(add_cadena)
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        GC.Collect()
        Return tabla_proveedor
    End Function


    ''' <summary>
    ''' Unlike busqueda_proveedor, this search also filters by email, returns prv_ID and the
    ''' prv_bloqueado flag as BORR, and includes blocked suppliers. Its parameters strCodigo and
    ''' strRazonSocial shadow the class fields of the same name, so the cached supplier is neither
    ''' read nor changed here.
    ''' </summary>
    Public Function busqueda_catalogo(ByVal strCodigo As String, _
                                      ByVal strRfc As String, _
                                      ByVal strRazonSocial As String, _
                                      ByVal correo As String) As DataTable
        Dim tabla_clientes As DataTable
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim add_cadena As String
        add_cadena = "SELECT prv_ID, prv_codigo AS CODIGO, prv_rfc AS RFC, " & _
                    "prv_nombre AS NOMBRE, prv_telefono as TELEFONO, prv_pais AS PAIS, " & _
                    "prv_correo AS CORREO, prv_referencia AS REFERENCIA, " & _
                    "prv_CP AS CP, prv_calle AS CALLE, prv_noExt AS NOEXT, prv_noInt AS NOINT, " & _
                    "prv_estado AS ESTADO, prv_municipio AS MUNICIPIO, prv_colonia AS COLONIA, " & _
                    "prv_localidad AS LOCALIDAD, prv_bloqueado AS BORR " & _
                    "FROM cat_proveedores WHERE prv_codigo LIKE '%" & (Replace(strCodigo, "'", "''")) & "%'" & _
                    " AND prv_correo LIKE '%" & Replace(correo, "'", "''") & "%'" & _
                    " AND prv_nombre LIKE '%" & (Replace(strRazonSocial, "'", "''")) & "%'" & _
                    " AND prv_rfc LIKE '%" & Replace(strRfc, "'", "''") & "%'"

        tabla_clientes = bd.consultar_tabla(add_cadena)
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        add_cadena = Nothing
        GC.Collect()
        Return tabla_clientes
    End Function

    ''' <summary>
    ''' Toggles prv_bloqueado for a validated ID. The current flag is read first, then set to 1 if
    ''' CBool turns it into False or to 0 if it turns into True; CBool accepts "0" and "1" as well
    ''' as "False" and "True".
    ''' </summary>
    Public Sub bloquear_proveedor(ByVal strProvID As String)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim proveedor_bloqueado As String = ""
        Dim id_prov As String = Nothing
        If id_proveedor_numerico(strProvID, id_prov) Then
            proveedor_bloqueado = bd.ejecutar_escalar("SELECT prv_bloqueado FROM cat_proveedores WHERE prv_ID = " & id_prov)
        End If
        ' An empty flag, whether from an invalid ID or an empty scalar, skips both updates and
        ' leaves mensajeDeError as it was.
        If proveedor_bloqueado <> "" Then
            If CBool(proveedor_bloqueado) = False Then
                bd.ejecuta_sentencia("UPDATE cat_proveedores SET prv_bloqueado = 1 WHERE prv_ID = " & id_prov)
                _strMensajeDeError = bd.mensaje_de_error
            Else
                bd.ejecuta_sentencia("UPDATE cat_proveedores SET prv_bloqueado = 0 WHERE prv_ID = " & id_prov)
                ' After a successful unblock, mensajeDeError holds this text instead of staying empty, so
                ' callers must not read a non-empty value as a failure here.
                _strMensajeDeError = bd.mensaje_de_error
                If _strMensajeDeError = "" Then _strMensajeDeError = "proveedor desbloqueado"
            End If
        End If
        bd.Dispose()
        GC.Collect()
    End Sub


#End Region

#Region "Enums"
    ''' <summary>
    ''' Values returned by codigoTipoPersona: 0 for Fisica and 1 for Moral.
    ''' </summary>
    Enum tipo_de_persona
        Fisica = 0
        Moral = 1
    End Enum

#End Region
End Class
