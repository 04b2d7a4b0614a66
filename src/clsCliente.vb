' Manages customer and recipient records in a relational database through a connector object built
' from application settings. It generates customer codes; inserts, updates, blocks, looks up and
' searches rows in cat_clientes and cat_destinatarios; links customers to companies in
' rel_cli_emp; and fills combo boxes with payment conditions and person types. Most database
' methods open their own connector, build SQL text, run it, copy the connector's error text into
' mensajeDeError and dispose the connector before returning. Results come back either as return
' values or through the read-only properties, which the obtener_datos methods fill from a single
' row. The caller sets EmpresaID beforehand to switch several methods between a company-scoped
' query and a global one. When My.Settings.TipoVersion is 1, customer inserts and search results
' are capped at two rows.
Imports clsConectorBD.clsConectorBD
Imports System.Data
Imports RVCFDI
Imports System.Text.RegularExpressions
Imports System.Globalization

''' <summary>
''' An instance carries caller-set state (EmpresaID and mensajeDeError) and the last customer loaded
''' from one call to the next. When one instance is reused, read mensajeDeError right after each
''' call, before the next call changes or depends on it.
''' </summary>
Public Class clsCliente
    Implements IDisposable

    Private _disposedValue As Boolean = False        ' Para detectar llamadas redundantes.
    ''' <summary>
    ''' Acts as the error channel for every method: an empty string means the last operation
    ''' reported no error. The insert and update methods test it before building SQL and do nothing
    ''' when it is not empty. A message left over from an earlier call therefore blocks them, unless
    ''' something clears it first.
    ''' </summary>
    Private _strMensajeDeError As String
    ''' <summary>
    ''' The fields from _intID to _strNumCtaPago mirror the cat_clientes columns of the last row
    ''' loaded by an obtener_datos method, and nothing clears them between lookups. After a failed
    ''' lookup they still hold the previous customer's values. If the failure happened partway
    ''' through the column copy, they hold a mix of old and new values.
    ''' </summary>
    Private _intID As Integer
    Private _strCodigo As String
    Private _intPersona As Integer
    Private _strRazonSocial As String
    Private _strRFC As String
    Private _strFolioRFC As String
    Private _strCURP As String
    Private _strFolioCURP As String
    Private _strCorreo As String
    Private _strTelefono As String
    Private _strFax As String
    Private _strContacto As String
    Private _intVendedorID As Integer
    Private _intCondicionPagoID As Integer
    Private _strCalle As String
    Private _strNoExterior As String
    Private _strNoInterior As String
    Private _strColonia As String
    Private _strLocalidad As String
    Private _strReferencia As String
    Private _strMunicipio As String
    Private _strEstado As String
    Private _strPais As String
    Private _strCodigoPostal As String
    ''' <summary>
    ''' This can differ from the stored cli_metodopagoID. During a lookup, a method not flagged
    ''' met_sat is replaced by the first method that is flagged.
    ''' </summary>
    Private _intMetodoDePagoID As Integer
    Private _strNumCtaPago As String
    ''' <summary>
    ''' Loaded from cli_bloqueado, but every lookup filters on cli_bloqueado = 0, so it reads False
    ''' after any successful load.
    ''' </summary>
    Private _bolBloqueado As Boolean
    ''' <summary>
    ''' Company scope, held as text. An empty value makes bloquear_cliente, busqueda_cliente and
    ''' busqueda_catalogo act on all companies, and a numeric value restricts them to that company.
    ''' Left unset it is Nothing, which VB string comparison treats as equal to an empty string, so
    ''' the global branches run. insertar_cliente links a new customer only when this is numeric and
    ''' not "0". insertar_destinatario replaces "0" with My.Settings.EmpresaID.
    ''' </summary>
    Private _strEmpresaID As String

    ''' <summary>
    ''' Writable, so callers can reset it to an empty string before calling the insert and update
    ''' methods, which only act while it is empty.
    ''' </summary>
    Public Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
        Set(ByVal value As String)
            _strMensajeDeError = value
        End Set
    End Property
    Public Property EmpresaID As String
        Set(value As String)
            _strEmpresaID = value
        End Set
        Get
            Return _strEmpresaID
        End Get
    End Property
    ''' <summary>
    ''' These read-only properties expose the values set by the obtener_datos methods. codigo is
    ''' also set by insertar_cliente to the code it actually used, including one produced by
    ''' generar_codigo.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            ID = _intID
        End Get
    End Property
    Public ReadOnly Property codigo() As String
        Get
            codigo = _strCodigo
        End Get
    End Property
    Public ReadOnly Property persona() As Integer
        Get
            persona = _intPersona
        End Get
    End Property
    Public ReadOnly Property razonSocial() As String
        Get
            razonSocial = _strRazonSocial
        End Get
    End Property
    Public ReadOnly Property RFC() As String
        Get
            RFC = _strRFC
        End Get
    End Property
    Public ReadOnly Property folioRFC() As String
        Get
            folioRFC = _strFolioRFC
        End Get
    End Property
    Public ReadOnly Property CURP() As String
        Get
            CURP = _strCURP
        End Get
    End Property
    Public ReadOnly Property folioCURP() As String
        Get
            folioCURP = _strFolioCURP
        End Get
    End Property
    Public ReadOnly Property correo() As String
        Get
            correo = _strCorreo
        End Get
    End Property
    Public ReadOnly Property telefono() As String
        Get
            telefono = _strTelefono
        End Get
    End Property
    Public ReadOnly Property fax() As String
        Get
            fax = _strFax
        End Get
    End Property
    Public ReadOnly Property contacto() As String
        Get
            contacto = _strContacto
        End Get
    End Property
    Public ReadOnly Property vendedorID() As Integer
        Get
            vendedorID = _intVendedorID
        End Get
    End Property
    Public ReadOnly Property condicionPagoID() As Integer
        Get
            condicionPagoID = _intCondicionPagoID
        End Get
    End Property
    Public ReadOnly Property calle() As String
        Get
            calle = _strCalle
        End Get
    End Property
    Public ReadOnly Property noExterior() As String
        Get
            noExterior = _strNoExterior
        End Get
    End Property
    Public ReadOnly Property noInterior() As String
        Get
            noInterior = _strNoInterior
        End Get
    End Property
    Public ReadOnly Property colonia() As String
        Get
            colonia = _strColonia
        End Get
    End Property
    Public ReadOnly Property localidad() As String
        Get
            localidad = _strLocalidad
        End Get
    End Property
    Public ReadOnly Property referencia() As String
        Get
            referencia = _strReferencia
        End Get
    End Property
    Public ReadOnly Property municipio() As String
        Get
            municipio = _strMunicipio
        End Get
    End Property
    Public ReadOnly Property estado() As String
        Get
            estado = _strEstado
        End Get
    End Property
    Public ReadOnly Property pais() As String
        Get
            pais = _strPais
        End Get
    End Property
    Public ReadOnly Property codigoPostal() As String
        Get
            codigoPostal = _strCodigoPostal
        End Get
    End Property
    ''' <summary>
    ''' Returns the payment method ID after the met_sat substitution done during lookup, which is
    ''' not necessarily the stored column value.
    ''' </summary>
    Public ReadOnly Property MetodoDePago() As Integer
        Get
            MetodoDePago = _intMetodoDePagoID
        End Get
    End Property
    Public ReadOnly Property NumCtaPago() As String
        Get
            NumCtaPago = _strNumCtaPago
        End Get
    End Property
    Public ReadOnly Property bloqueado() As Boolean
        Get
            bloqueado = _bolBloqueado
        End Get
    End Property

    ''' <summary>
    ''' Calcula el siguiente código para el catálogo de clientes
    ''' </summary>
    ''' <returns> Un string con el código</returns>
    Public Function generar_codigo() As String
        ' Derives the next code from the highest cli_ID rather than from existing codes. With
        ' MAX(cli_ID) = 41 the first candidate is 42, zero-filled to six characters as "000042".
        ' If a customer already holds that code, the loop tries "000043", and so on until the
        ' probe finds no holder.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim strSigID As String
        Dim objFunciones As New clsFunciones
        Dim intID As Integer
        Dim strMaximoID As String

        ' Clearing the message here also clears it for insertar_cliente, which calls this method
        ' before testing mensajeDeError. A stale message therefore does not block an insert whose
        ' code is generated.
        _strMensajeDeError = ""
        strMaximoID = objBaseDeDatos.ejecutar_escalar("SELECT MAX(cli_ID) FROM cat_clientes")
        ' ejecutar_escalar returns text, so an empty string stands for a null MAX, meaning the
        ' table has no rows. The first code is then "1", with no zero-fill and no collision probe.
        If strMaximoID = "" Then
            'Regresa nulo
            strSigID = "1" 'Siguiente ID a utilizar
        Else
            strSigID = CStr(CInt(strMaximoID) + 1)

            'Le "rellena con ceros" el resto del código
            strSigID = objFunciones.llena_ceros(CInt(strSigID), 6)
            ' The probe selects cli_rfc, so a code counts as taken only when the row holding it
            ' has a non-empty RFC.
            Do While objBaseDeDatos.ejecutar_escalar("SELECT cli_rfc FROM cat_clientes WHERE cli_codigo = '" & strSigID & "'") <> ""
                ' CInt drops the leading zeros ("000042" becomes 42), so the increment works on
                ' the number. The next line puts the zeros back, so the probe keeps comparing
                ' six-character codes.
                strSigID = CInt(strSigID) + 1

                'Le "rellena con ceros" el resto del código
                strSigID = objFunciones.llena_ceros(CInt(strSigID), 6)
            Loop
        End If
        ' The code is returned even when the connector reported an error, so callers must check
        ' mensajeDeError before using it.
        _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        objBaseDeDatos.Dispose()
        objFunciones.Dispose()
        intID = Nothing
        GC.Collect()
        Return strSigID
    End Function

    ''' <summary>
    ''' Inserta el nuevo registro en la tabla cat_clientes
    ''' </summary>
    ''' <param name="strCodigo">Código de cliente</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <param name="strRfc">RFC</param>
    ''' <param name="strFolioRfc">Folio RFC</param>
    ''' <param name="strCurp">CURP</param>
    ''' <param name="strFolioCurp">Folio CURP</param>
    ''' <param name="strCorreo">Correo electrónico</param>
    ''' <param name="strTelefono">Teléfono</param>
    ''' <param name="strFax">Fax</param>
    ''' <param name="strContacto">Contacto</param>
    ''' <param name="intVendedorID">ID del vendedor</param>
    ''' <param name="intCondicionPagoID">ID de la condición de pago</param>
    ''' <param name="strCalle">Calle</param>
    ''' <param name="strNoExterior">Número exterior</param>
    ''' <param name="strNoInterior">Número interior</param>
    ''' <param name="strColonia">Colonia</param>
    ''' <param name="strLocalidad">Localidad</param>
    ''' <param name="strReferencia">Referencia</param>
    ''' <param name="strMunicipio">Municipio</param>
    ''' <param name="strEstado">Estado</param>
    ''' <param name="strPais">País</param>
    ''' <param name="strCodigoPostal">Código postal</param>
    ''' <param name="bolBloqueado">Bloqueado</param>
    Public Function insertar_cliente(ByVal strCodigo As String, ByVal tipo_persona As Integer, ByVal strRazonSocial As String, ByVal strRfc As String, ByVal strFolioRfc As String, ByVal strCurp As String, ByVal strFolioCurp As String, ByVal strCorreo As String, ByVal strTelefono As String, ByVal strFax As String, ByVal strContacto As String, ByVal intMetodoDePagoID As Integer, ByVal intVendedorID As Integer, ByVal intCondicionPagoID As Integer, ByVal strCalle As String, ByVal strNoExterior As String, ByVal strNoInterior As String, ByVal strColonia As String, ByVal strLocalidad As String, ByVal strReferencia As String, ByVal strMunicipio As String, ByVal strEstado As String, ByVal strPais As String, ByVal strCodigoPostal As String, ByVal strNumCuentaPago As String, ByVal bolBloqueado As Boolean) As String
        ' Returns the new cli_ID as text, or an empty string on any rejection or failure, with the
        ' reason left in mensajeDeError. The steps run in this order: assign the code, require an
        ' RFC, reject a duplicate RFC, accept a valid or blank e-mail, require an empty message,
        ' apply the free-version limit, insert, read the ID back by code, then link the customer
        ' to the company.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objCorreo As New clsCorreo
        Dim strSentenciaSQL As String
        Dim strIDCliente As String = ""

        ' An empty code asks generar_codigo for one, and that call also resets mensajeDeError. A
        ' supplied code is used as given, with no uniqueness check in this method.
        If strCodigo = "" Then
            _strCodigo = generar_codigo()
        Else
            _strCodigo = strCodigo
        End If

        ' Trim is used only for the emptiness test, so an RFC made only of spaces counts as empty.
        ' The duplicate check below receives the untrimmed value.
        If Not CStr(strRfc.Trim) = "" Then
            ' The duplicate check covers every row of cat_clientes, blocked or not and across all
            ' companies, because no client ID is passed to exclude one.
            If ExisteRfcCliente(strRfc) Then
                'Ya existe el rfc del cliente
                _strMensajeDeError = "El RFC del cliente ya se encuentra registrado"
                objBaseDeDatos.Dispose()
                objCorreo.Dispose()
                Return ""
            End If
            ' VB's Or evaluates both sides, so Validar_correos runs even for an empty address. The
            ' separate empty test is what lets a blank e-mail through whatever the validator
            ' returns.
            If objCorreo.Validar_correos(strCorreo) Or strCorreo = "" Then


                'Procede validación del correo 
                If _strMensajeDeError = "" Then
                    ' In the free version the insert is refused once cat_clientes holds two rows
                    ' with a code, blocked ones included. With two customers already stored, a
                    ' third call returns an empty string and the limit message.
                    If My.Settings.TipoVersion = 1 Then
                        If CInt(objBaseDeDatos.ejecutar_escalar("SELECT COUNT(cli_codigo) FROM cat_clientes")) >= 2 Then
                            _strMensajeDeError = "¡Ups! Lo sentimos, parece que ha llegado al límite de clientes para su versión gratuita."
                            Return ""
                        End If
                    End If
                    ' Text values pass through LimpiarBD, except the code and the contact, which
                    ' get their single quotes doubled. Integer IDs are concatenated as their
                    ' digits and bolBloqueado as "True" or "False". cli_bloqueado,
                    ' cli_metodopagoID and cli_numeropago come last in both the column list and
                    ' the VALUES list, out of parameter order, so any new column must be added at
                    ' matching positions in both.
                    strSentenciaSQL = "INSERT INTO cat_clientes (cli_codigo, cli_tipopersonaID, cli_razonsocial, cli_rfc, " & _
                                        "cli_foliorfc, cli_curp, cli_foliocurp, " & _
                                        "cli_correo, cli_telefono, cli_fax, cli_contacto, cli_vendedorID, cli_condicionpagoID, cli_calle, " & _
                                        "cli_noExt, cli_noInt, cli_colonia, " & _
                                        "cli_localidad, cli_referencia, " & _
                                        "cli_municipio, cli_estado, cli_pais, cli_CP, cli_bloqueado, cli_metodopagoID, cli_numeropago) " & _
                                        "VALUES ('" & _
                                        Replace(_strCodigo, "'", "''") & "', " & _
                                        tipo_persona & ", '" & _
                                        strRazonSocial.LimpiarBD & "', '" & _
                                        strRfc.LimpiarBD & "', '" & _
                                        strFolioRfc.LimpiarBD & "', '" & _
                                        strCurp.LimpiarBD & "', '" & _
                                        strFolioCurp.LimpiarBD & "', '" & _
                                        strCorreo.LimpiarBD & "', '" & _
                                        strTelefono.LimpiarBD & "', '" & _
                                        strFax.LimpiarBD & "', '" & _
                                        Replace(strContacto, "'", "''") & "', " & _
                                        intVendedorID & ", " & _
                                        intCondicionPagoID & ", '" & _
                                        strCalle.LimpiarBD & "', '" & _
                                        strNoExterior.LimpiarBD & "', '" & _
                                        strNoInterior.LimpiarBD & "', '" & _
                                        strColonia.LimpiarBD & "', '" & _
                                        strLocalidad.LimpiarBD & "', '" & _
                                        strReferencia.LimpiarBD & "', '" & _
                                        strMunicipio.LimpiarBD & "', '" & _
                                        strEstado.LimpiarBD & "', '" & _
                                        strPais.LimpiarBD & "', '" & _
                                        strCodigoPostal.LimpiarBD & "', " & _
                                        bolBloqueado & ", " & _
                                        intMetodoDePagoID & ", '" & _
                                        strNumCuentaPago.LimpiarBD & "'" & "); "
                    ' ejecuta_sentencia reports failure only through mensaje_de_error. It is
                    ' copied immediately, so the ID lookup runs only after an insert that reported
                    ' no error.
                    objBaseDeDatos.ejecuta_sentencia(strSentenciaSQL)
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                    'verificamos que se inserto correctamente el registro
                    If _strMensajeDeError = "" Then
                        ' The new ID is read back by code rather than returned by the insert, so
                        ' the code must belong to this row alone for the right ID to come back.
                        strIDCliente = objBaseDeDatos.ejecutar_escalar("SELECT cli_ID from cat_clientes where cli_codigo = '" & Replace(_strCodigo, "'", "''") & "'")
                        ' The customer is linked as tipo_de_cliente.Cliente only for a numeric,
                        ' non-zero company. A link error overwrites mensajeDeError while
                        ' strIDCliente is still returned. A non-empty return together with a
                        ' message therefore means the row exists without its company link.
                        If IsNumeric(EmpresaID) And EmpresaID <> "0" Then
                            asignar_cliente_empresa(strIDCliente, tipo_de_cliente.Cliente)
                        End If
                    Else
                        strIDCliente = ""
                    End If
                End If
            Else
                'regresa mensaje de error del correo
                _strMensajeDeError = objCorreo.MensajeDeError
            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
            strIDCliente = ""
        End If
        strSentenciaSQL = Nothing
        objBaseDeDatos.Dispose()
        objCorreo.Dispose()
        GC.Collect()
        Return strIDCliente

    End Function
    ''' <summary>
    ''' Inserta el nuevo registro en la tabla de destinatarios
    ''' </summary>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <param name="strRfc">RFC</param>
    ''' <param name="strCorreo">Correo electrónico</param>
    ''' <param name="strTelefono">Teléfono</param>
    ''' <param name="strDomicilio">Dirección</param>
    Public Function insertar_destinatario(ByVal strRazonSocial As String, ByVal strRfc As String, _
                              ByVal strCorreo As String, ByVal strTelefono As String, _
                              ByVal strDomicilio As String) As String
        ' Returns the new dest_ID as text, or an empty string, with the reason in mensajeDeError.
        ' Unlike insertar_cliente, it checks for no duplicate RFC, applies no free-version limit
        ' and never resets mensajeDeError on entry. A leftover message therefore makes it return
        ' an empty string without inserting and without a new message.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objCorreo As New clsCorreo
        Dim objArreglo As New ArrayList
        Dim strIDCliente As String = ""

        If Not CStr(strRfc.Trim) = "" Then
            ' As in insertar_cliente, a blank e-mail passes whatever the validator returns,
            ' because Or evaluates both sides.
            If objCorreo.Validar_correos(strCorreo) Or strCorreo = "" Then

                'Procede validación del correo 
                If _strMensajeDeError = "" Then
                    ' Only "0" is replaced by the configured company, and the replacement stays on
                    ' the instance for later calls. An unset or empty EmpresaID is not replaced,
                    ' so ValorNumerico writes NULL into dest_empresaID.
                    If _strEmpresaID = "0" Then
                        _strEmpresaID = My.Settings.EmpresaID.ToString
                    End If

                    ' The company ID goes through ValorNumerico and is written unquoted. The text
                    ' fields go through LimpiarBD inside quotes.
                    objArreglo.Add("INSERT INTO cat_destinatarios (dest_empresaID, dest_razonsocial, dest_rfc, " & _
                                    "dest_correo, dest_telefono, dest_direccion) " & _
                                    "VALUES (" & _
                                    ValorNumerico(_strEmpresaID) & ", '" & _
                                    strRazonSocial.LimpiarBD & "', '" & _
                                    strRfc.LimpiarBD & "', '" & _
                                    strCorreo.LimpiarBD & "', '" & _
                                    strTelefono.LimpiarBD & "', '" & _
                                    strDomicilio.LimpiarBD & "'); ")
                    ' The insert is sent to the connector's transaction routine as a list with one
                    ' statement.
                    objBaseDeDatos.ejecuta_transaccion_id(objArreglo)
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                    If _strMensajeDeError = "" Then
                        ' The returned ID is the highest dest_ID once the insert succeeds. That is
                        ' the new row only when no other insert lands between the two statements.
                        strIDCliente = objBaseDeDatos.ejecutar_escalar("SELECT max(dest_ID) from cat_destinatarios")
                    Else
                        strIDCliente = ""
                    End If
                End If
            Else
                'regresa mensaje de error del correo
                _strMensajeDeError = objCorreo.MensajeDeError
            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
            strIDCliente = ""
        End If
        objBaseDeDatos.Dispose()
        objCorreo.Dispose()
        Return strIDCliente
    End Function

    ''' <summary>
    ''' Asigna el cliente a una empresa determinada
    ''' </summary>
    ''' <param name="strIDCliente">Identificador del cliente</param>
    Public Sub asignar_cliente_empresa(ByVal strIDCliente As String, ByVal tipoCliente As tipo_de_cliente)
        ' Inserts the (company, client, type) row into rel_cli_emp only when the SELECT finds
        ' none, so calling it twice still leaves one link. Both IDs pass through ValorNumerico, so
        ' a non-numeric value becomes NULL. The lookup then finds nothing and the insert writes
        ' that NULL. tipoCliente is concatenated as its numeric value, for example 1 for Cliente.
        Dim strExiste As String = ""
        Dim strIDRelacion As String = ""

        Using objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            'verificamos que no exista la relación
            strExiste = "SELECT * FROM rel_cli_emp WHERE rce_empresaID = " & _
                                ValorNumerico(EmpresaID) & " AND rce_clienteID = " & ValorNumerico(strIDCliente) & " AND rce_tipoclienteID = " & tipoCliente & ""
            strIDRelacion = objBaseDeDatos.ejecutar_escalar(strExiste)
            If strIDRelacion = "" Then
                strExiste = "INSERT INTO rel_cli_emp (rce_empresaID, rce_clienteID, rce_tipoclienteID) VALUES(" & ValorNumerico(EmpresaID) & ", " & ValorNumerico(strIDCliente) & ", " & tipoCliente & ")"
                objBaseDeDatos.ejecutar_escalar(strExiste)
            End If
            ' Only a connector error replaces mensajeDeError. On success the caller's earlier
            ' message is left unchanged.
            If Not objBaseDeDatos.mensaje_de_error = "" Then
                _strMensajeDeError = objBaseDeDatos.mensaje_de_error
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Actualiza los datos del cliente
    ''' </summary>
    ''' <param name="strIDCliente">Identificador del cliente</param>
    ''' <param name="strCodigoNuevo">Codigo del cliente</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <param name="strRfc">RFC</param>
    ''' <param name="strFolioRfc">Folio RFC</param>
    ''' <param name="strCurp">CURP</param>
    ''' <param name="strFolioCurp">Folio CURP</param>
    ''' <param name="strCorreo">Correo electrónico</param>
    ''' <param name="strTelefono">Teléfono</param>
    ''' <param name="strFax">Fax</param>
    ''' <param name="strContacto">Contacto</param>
    ''' <param name="intVendedorID">ID del vendedor</param>
    ''' <param name="intCondicionPagoID">ID de la condición de pago</param>
    ''' <param name="strCalle">Calle</param>
    ''' <param name="strNoExterior">Número exterior</param>
    ''' <param name="strNoInterior">Número interior</param>
    ''' <param name="strColonia">Colonia</param>
    ''' <param name="strLocalidad">Localidad</param>
    ''' <param name="strReferencia">Referencia</param>
    ''' <param name="strMunicipio">Municipio</param>
    ''' <param name="strEstado">Estado</param>
    ''' <param name="strPais">País</param>
    ''' <param name="strCodigoPostal">Código postal</param>
    ''' <param name="bolBloqueado">Bloqueado</param>
    Public Sub actualizar_datos(ByVal strIDCliente As String, ByVal strCodigoNuevo As String, ByVal tipo_persona As Integer, ByVal strRazonSocial As String, ByVal strRfc As String, ByVal strFolioRfc As String, ByVal strCurp As String, ByVal strFolioCurp As String, ByVal strCorreo As String, ByVal strTelefono As String, ByVal strFax As String, ByVal strContacto As String, ByVal intMetodoDePagoID As Integer, ByVal intVendedorID As Integer, ByVal intCondicionPagoID As Integer, ByVal strCalle As String, ByVal strNoExterior As String, ByVal strNoInterior As String, ByVal strColonia As String, ByVal strLocalidad As String, ByVal strReferencia As String, ByVal strMunicipio As String, ByVal strEstado As String, ByVal strPais As String, ByVal strCodigoPostal As String, ByVal strNumCuentaPago As String, ByVal bolBloqueado As Boolean)
        ' Overwrites every column of the customer identified by strIDCliente, code and block flag
        ' included. No duplicate check is made on the new code or RFC. Unlike insertar_cliente,
        ' every text value here has its single quotes doubled with Replace. A non-numeric ID
        ' becomes NULL through ValorNumerico, so the UPDATE matches no row.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objCorreo As New clsCorreo
        Dim strSentenciaSQL As String

        If Not CStr(strRfc.Trim) = "" Then
            If objCorreo.Validar_correos(strCorreo) Or strCorreo = "" Then

                ' mensajeDeError is not cleared on entry. A message from an earlier call skips the
                ' UPDATE, and the caller then sees that old message as the result.
                If _strMensajeDeError = "" Then
                    ' cli_bloqueado is rewritten from bolBloqueado, so this call can block or
                    ' unblock the customer globally. The per-company flag rce_bloqueado in
                    ' rel_cli_emp is not touched.
                    strSentenciaSQL = "UPDATE cat_clientes SET cli_codigo ='" & Replace(strCodigoNuevo, "'", "''") & "', cli_tipopersonaID = " & tipo_persona & ", cli_razonsocial = '" & _
                                        Replace(strRazonSocial, "'", "''") & "', cli_rfc = '" & _
                                        Replace(strRfc, "'", "''") & "', cli_foliorfc = '" & _
                                        Replace(strFolioRfc, "'", "''") & "', cli_curp = '" & _
                                        Replace(strCurp, "'", "''") & "', cli_foliocurp = '" & _
                                        Replace(strFolioCurp, "'", "''") & "', cli_correo = '" & _
                                        Replace(strCorreo, "'", "''") & "', cli_telefono = '" & _
                                        Replace(strTelefono, "'", "''") & "', cli_fax = '" & _
                                        Replace(strFax, "'", "''") & "', cli_contacto = '" & _
                                        Replace(strContacto, "'", "''") & "', cli_vendedorID = " & _
                                        intVendedorID & ", cli_condicionpagoID = " & _
                                        intCondicionPagoID & ", cli_calle = '" & _
                                        Replace(strCalle, "'", "''") & "', cli_noExt = '" & _
                                        Replace(strNoExterior, "'", "''") & "', cli_noInt = '" & _
                                        Replace(strNoInterior, "'", "''") & "', cli_colonia = '" & _
                                        Replace(strColonia, "'", "''") & "', cli_localidad = '" & _
                                        Replace(strLocalidad, "'", "''") & "', cli_referencia = '" & _
                                        Replace(strReferencia, "'", "''") & "', cli_municipio = '" & _
                                        Replace(strMunicipio, "'", "''") & "', cli_estado = '" & _
                                        Replace(strEstado, "'", "''") & "', cli_pais = '" & _
                                        Replace(strPais, "'", "''") & "', cli_CP = '" & _
                                        Replace(strCodigoPostal, "'", "''") & "', cli_bloqueado = " & _
                                        bolBloqueado & ", cli_metodopagoID = " & _
                                        intMetodoDePagoID & ", cli_numeropago = '" & _
                                        Replace(strNumCuentaPago, "'", "''") & "' WHERE cli_ID = " & _
                                        ValorNumerico(strIDCliente) & ";"
                    objBaseDeDatos.ejecuta_sentencia(strSentenciaSQL)
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                End If
            Else
                _strMensajeDeError = objCorreo.MensajeDeError
            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
        End If

        strSentenciaSQL = Nothing
        objBaseDeDatos.Dispose()
        objCorreo.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Actualiza los datos del destinatario
    ''' </summary>
    ''' <param name="strIDDest">Identificador del destinatario</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <param name="strRfc">RFC</param>
    ''' <param name="strCorreo">Correo electrónico</param>
    ''' <param name="strTelefono">Teléfono</param>
    ''' <param name="strDomicilio">Dirección</param>
    Public Sub actualizar_datos_destinatario(ByVal strIDDest As String, ByVal strRazonSocial As String, ByVal strRfc As String, ByVal strCorreo As String, ByVal strTelefono As String, ByVal strDomicilio As String)
        ' Follows the same validation chain and precondition as actualizar_datos, but for
        ' cat_destinatarios. The RFC is required and the e-mail must be valid or blank. A
        ' non-numeric strIDDest becomes NULL, which matches no row.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objCorreo As New clsCorreo
        Dim strSentenciaSQL As String

        If Not CStr(strRfc.Trim) = "" Then
            If objCorreo.Validar_correos(strCorreo) Or strCorreo = "" Then

                If _strMensajeDeError = "" Then
                    strSentenciaSQL = "UPDATE cat_destinatarios SET dest_razonsocial = '" & _
                                        Replace(strRazonSocial, "'", "''") & "', dest_rfc = '" & _
                                        Replace(strRfc, "'", "''") & "', dest_correo = '" & _
                                        Replace(strCorreo, "'", "''") & "', dest_telefono = '" & _
                                        Replace(strTelefono, "'", "''") & "', dest_direccion = '" & _
                                        Replace(strDomicilio, "'", "''") & "' WHERE dest_ID = " & _
                                        ValorNumerico(strIDDest) & ";"
                    objBaseDeDatos.ejecuta_sentencia(strSentenciaSQL)
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                End If
            Else
                _strMensajeDeError = objCorreo.MensajeDeError
            End If
        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
        End If

        strSentenciaSQL = Nothing
        objBaseDeDatos.Dispose()
        objCorreo.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Obtiene los datos del cliente según su ID
    ''' </summary>
    ''' <param name="strIDCliente">Identificador del cliente</param>
    Public Sub obtener_datos_clienteID(ByVal strIDCliente As String)
        ' Loads one unblocked customer by ID into the fields behind the read-only properties. The
        ' message is cleared first, so an empty mensajeDeError afterwards means every column was
        ' copied. A blocked customer, or an ID with no match, is not detected separately. Whatever
        ' obtener_renglon returns is read, and any exception raised while reading it ends up in
        ' mensajeDeError.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objDatos As DataRow
        _strMensajeDeError = ""
        ' ValorNumerico turns a non-numeric ID into NULL, and a comparison with NULL matches no
        ' row.
        objDatos = objBaseDeDatos.obtener_renglon("SELECT * " & _
                                                "FROM cat_clientes WHERE cli_ID = " & ValorNumerico(strIDCliente) & _
                                                " AND cli_bloqueado = 0")
        If objBaseDeDatos.mensaje_de_error = "" Then
            Try
                ' Going through ToString makes a DBNull column an empty string, which CInt rejects
                ' by throwing. The Catch below handles that.
                _intID = CInt(objDatos.Item("cli_ID").ToString)
                _strCodigo = objDatos.Item("cli_codigo").ToString
                _intPersona = CInt(objDatos.Item("cli_tipopersonaID").ToString)
                _strRazonSocial = objDatos.Item("cli_razonsocial").ToString
                _strRFC = objDatos.Item("cli_rfc").ToString
                _strFolioRFC = objDatos.Item("cli_foliorfc").ToString
                _strCURP = objDatos.Item("cli_curp").ToString
                _strFolioCURP = objDatos.Item("cli_foliocurp").ToString
                _strCorreo = objDatos.Item("cli_correo").ToString
                _strTelefono = objDatos.Item("cli_telefono").ToString
                _strFax = objDatos.Item("cli_fax").ToString
                _strContacto = objDatos.Item("cli_contacto").ToString
                ' These integer columns are converted directly. A DBNull value throws
                ' InvalidCastException and stops the copy, so the fields after it keep their
                ' previous values.
                _intVendedorID = CInt(objDatos.Item("cli_vendedorID"))
                _intCondicionPagoID = CInt(objDatos.Item("cli_condicionpagoID"))
                _strCalle = objDatos.Item("cli_calle").ToString
                _strNoExterior = objDatos.Item("cli_noExt").ToString
                _strNoInterior = objDatos.Item("cli_noInt").ToString
                _strColonia = objDatos.Item("cli_colonia").ToString
                _strLocalidad = objDatos.Item("cli_localidad").ToString
                _strReferencia = objDatos.Item("cli_referencia").ToString
                _strMunicipio = objDatos.Item("cli_municipio").ToString
                _strEstado = objDatos.Item("cli_estado").ToString
                _strPais = objDatos.Item("cli_pais").ToString
                _strCodigoPostal = objDatos.Item("cli_CP").ToString
                _bolBloqueado = CBool(objDatos.Item("cli_bloqueado"))
                _intMetodoDePagoID = CInt(objDatos.Item("cli_metodopagoID"))
                ' When the stored payment method is not flagged met_sat, the first flagged row the
                ' database returns replaces it. An empty scalar cannot be converted by CBool or
                ' CInt and ends in the Catch. That happens for a method ID with no row, or when no
                ' method is flagged.
                If Not CBool(objBaseDeDatos.ejecutar_escalar("SELECT met_sat from cat_metodopago where met_id =" & _intMetodoDePagoID.ToString)) Then
                    _intMetodoDePagoID = CInt(objBaseDeDatos.ejecutar_escalar("SELECT top 1 met_ID FROM cat_metodopago WHERE met_sat = True"))
                End If
                ' This is read after the payment-method substitution, so an exception there leaves
                ' _strNumCtaPago from the previous load.
                _strNumCtaPago = objDatos.Item("cli_numeropago").ToString

            Catch ex As Exception
                ' Only the exception text is kept. Fields copied before the failure keep their new
                ' values and the rest keep their old ones.
                _strMensajeDeError = ex.Message

            End Try
        Else
            ' A query failure leaves every field untouched.
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        End If
        objBaseDeDatos.Dispose()
        objDatos = Nothing
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Performs the same copy as obtener_datos_clienteID, but matches cli_codigo on the given text.
    ''' It also excludes customers whose ID appears as empl_clienteID in cat_empleados, except ID 1,
    ''' which the subquery never lists. A row in the Detached state is taken as no matching
    ''' customer, so the method returns early with its own message and leaves every field unchanged.
    ''' </summary>
    Public Sub obtener_datos_codigo(ByVal strIDCliente As String)
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objDatos As DataRow
        _strMensajeDeError = ""
        objDatos = objBaseDeDatos.obtener_renglon("SELECT * " & _
                                                "FROM cat_clientes WHERE cli_codigo = '" & Replace(strIDCliente, "'", "''") & _
                                                "' AND cli_bloqueado = 0 AND cli_ID NOT IN (SELECT empl_clienteID FROM cat_empleados where empl_clienteID <> 1)")
        If objDatos.RowState = DataRowState.Detached Then
            _strMensajeDeError = "No existe el cliente con este código"
            ' The early return skips the cleanup at the end, so the connector is disposed here.
            objBaseDeDatos.Dispose()
            Return
        End If
        If objBaseDeDatos.mensaje_de_error = "" Then
            Try
                _intID = CInt(objDatos.Item("cli_ID").ToString)
                _strCodigo = objDatos.Item("cli_codigo").ToString
                _intPersona = CInt(objDatos.Item("cli_tipopersonaID").ToString)
                _strRazonSocial = objDatos.Item("cli_razonsocial").ToString
                _strRFC = objDatos.Item("cli_rfc").ToString
                _strFolioRFC = objDatos.Item("cli_foliorfc").ToString
                _strCURP = objDatos.Item("cli_curp").ToString
                _strFolioCURP = objDatos.Item("cli_foliocurp").ToString
                _strCorreo = objDatos.Item("cli_correo").ToString
                _strTelefono = objDatos.Item("cli_telefono").ToString
                _strFax = objDatos.Item("cli_fax").ToString
                _strContacto = objDatos.Item("cli_contacto").ToString
                _intVendedorID = CInt(objDatos.Item("cli_vendedorID"))
                _intCondicionPagoID = CInt(objDatos.Item("cli_condicionpagoID"))
                _strCalle = objDatos.Item("cli_calle").ToString
                _strNoExterior = objDatos.Item("cli_noExt").ToString
                _strNoInterior = objDatos.Item("cli_noInt").ToString
                _strColonia = objDatos.Item("cli_colonia").ToString
                _strLocalidad = objDatos.Item("cli_localidad").ToString
                _strReferencia = objDatos.Item("cli_referencia").ToString
                _strMunicipio = objDatos.Item("cli_municipio").ToString
                _strEstado = objDatos.Item("cli_estado").ToString
                _strPais = objDatos.Item("cli_pais").ToString
                _strCodigoPostal = objDatos.Item("cli_CP").ToString
                _bolBloqueado = CBool(objDatos.Item("cli_bloqueado"))
                _intMetodoDePagoID = CInt(objDatos.Item("cli_metodopagoID"))
                If Not CBool(objBaseDeDatos.ejecutar_escalar("SELECT met_sat from cat_metodopago where met_id =" & _intMetodoDePagoID.ToString)) Then
                    _intMetodoDePagoID = CInt(objBaseDeDatos.ejecutar_escalar("SELECT top 1 met_ID FROM cat_metodopago WHERE met_sat = True"))
                End If
                _strNumCtaPago = objDatos.Item("cli_numeropago").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message

            End Try
        Else
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        End If
        objBaseDeDatos.Dispose()
        objDatos = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Obtiene los datos del cliente
    ''' </summary>
    ''' <param name="strIDCliente">Identificador del cliente</param>
    Public Sub obtener_datos(ByVal strIDCliente As String)
        ' Uses the same query, exception handling and payment-method substitution as
        ' obtener_datos_clienteID, so either method loads a customer by cli_ID with identical
        ' results.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objDatos As DataRow
        _strMensajeDeError = ""
        objDatos = objBaseDeDatos.obtener_renglon("SELECT * " & _
                                                "FROM cat_clientes WHERE cli_ID = " & ValorNumerico(strIDCliente) & _
                                                " AND cli_bloqueado = 0")

        If objBaseDeDatos.mensaje_de_error = "" Then
            Try
                _intID = CInt(objDatos.Item("cli_ID").ToString)
                _strCodigo = objDatos.Item("cli_codigo").ToString
                _intPersona = CInt(objDatos.Item("cli_tipopersonaID").ToString)
                _strRazonSocial = objDatos.Item("cli_razonsocial").ToString
                _strRFC = objDatos.Item("cli_rfc").ToString
                _strFolioRFC = objDatos.Item("cli_foliorfc").ToString
                _strCURP = objDatos.Item("cli_curp").ToString
                _strFolioCURP = objDatos.Item("cli_foliocurp").ToString
                _strCorreo = objDatos.Item("cli_correo").ToString
                _strTelefono = objDatos.Item("cli_telefono").ToString
                _strFax = objDatos.Item("cli_fax").ToString
                _strContacto = objDatos.Item("cli_contacto").ToString
                _intVendedorID = CInt(objDatos.Item("cli_vendedorID"))
                _intCondicionPagoID = CInt(objDatos.Item("cli_condicionpagoID"))
                _strCalle = objDatos.Item("cli_calle").ToString
                _strNoExterior = objDatos.Item("cli_noExt").ToString
                _strNoInterior = objDatos.Item("cli_noInt").ToString
                _strColonia = objDatos.Item("cli_colonia").ToString
                _strLocalidad = objDatos.Item("cli_localidad").ToString
                _strReferencia = objDatos.Item("cli_referencia").ToString
                _strMunicipio = objDatos.Item("cli_municipio").ToString
                _strEstado = objDatos.Item("cli_estado").ToString
                _strPais = objDatos.Item("cli_pais").ToString
                _strCodigoPostal = objDatos.Item("cli_CP").ToString
                _bolBloqueado = CBool(objDatos.Item("cli_bloqueado"))
                _intMetodoDePagoID = CInt(objDatos.Item("cli_metodopagoID"))
                If Not CBool(objBaseDeDatos.ejecutar_escalar("SELECT met_sat from cat_metodopago where met_id =" & _intMetodoDePagoID.ToString)) Then
                    _intMetodoDePagoID = CInt(objBaseDeDatos.ejecutar_escalar("SELECT top 1 met_ID FROM cat_metodopago WHERE met_sat = True"))
                End If
                _strNumCtaPago = objDatos.Item("cli_numeropago").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message

            End Try
        Else
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        End If
        objBaseDeDatos.Dispose()
        objDatos = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Obtiene los datos del cliente según su RFC
    ''' </summary>
    ''' <param name="strRfc">RFC del cliente</param>
    Public Sub obtener_datos_rfc(ByVal strRfc As String)
        ' Matches cli_rfc exactly after doubling single quotes, with the same unblocked filter and
        ' copy as the ID lookup. If several unblocked customers share the RFC, the row
        ' obtener_renglon returns is the one loaded.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objDatos As DataRow
        _strMensajeDeError = ""
        objDatos = objBaseDeDatos.obtener_renglon("SELECT * " & _
                                                "FROM cat_clientes WHERE cli_rfc = '" & Replace(strRfc, "'", "''") & _
                                                "' AND cli_bloqueado = 0")

        If objBaseDeDatos.mensaje_de_error = "" Then
            Try
                ' This lookup also sets _intID, so ID matches the client found by RFC.
                _intID = CInt(objDatos.Item("cli_ID").ToString)
                _strCodigo = objDatos.Item("cli_codigo").ToString
                _intPersona = CInt(objDatos.Item("cli_tipopersonaID").ToString)
                _strRazonSocial = objDatos.Item("cli_razonsocial").ToString
                _strRFC = objDatos.Item("cli_rfc").ToString
                _strFolioRFC = objDatos.Item("cli_foliorfc").ToString
                _strCURP = objDatos.Item("cli_curp").ToString
                _strFolioCURP = objDatos.Item("cli_foliocurp").ToString
                _strCorreo = objDatos.Item("cli_correo").ToString
                _strTelefono = objDatos.Item("cli_telefono").ToString
                _strFax = objDatos.Item("cli_fax").ToString
                _strContacto = objDatos.Item("cli_contacto").ToString
                _intVendedorID = CInt(objDatos.Item("cli_vendedorID"))
                _intCondicionPagoID = CInt(objDatos.Item("cli_condicionpagoID"))
                _strCalle = objDatos.Item("cli_calle").ToString
                _strNoExterior = objDatos.Item("cli_noExt").ToString
                _strNoInterior = objDatos.Item("cli_noInt").ToString
                _strColonia = objDatos.Item("cli_colonia").ToString
                _strLocalidad = objDatos.Item("cli_localidad").ToString
                _strReferencia = objDatos.Item("cli_referencia").ToString
                _strMunicipio = objDatos.Item("cli_municipio").ToString
                _strEstado = objDatos.Item("cli_estado").ToString
                _strPais = objDatos.Item("cli_pais").ToString
                _strCodigoPostal = objDatos.Item("cli_CP").ToString
                _bolBloqueado = CBool(objDatos.Item("cli_bloqueado"))
                _intMetodoDePagoID = CInt(objDatos.Item("cli_metodopagoID"))
                If Not CBool(objBaseDeDatos.ejecutar_escalar("SELECT met_sat from cat_metodopago where met_id =" & _intMetodoDePagoID.ToString)) Then
                    _intMetodoDePagoID = CInt(objBaseDeDatos.ejecutar_escalar("SELECT top 1 met_ID FROM cat_metodopago WHERE met_sat = True"))
                End If
                _strNumCtaPago = objDatos.Item("cli_numeropago").ToString
            Catch ex As Exception
                _strMensajeDeError = ex.Message

            End Try
        Else
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        End If
        objBaseDeDatos.Dispose()
        objDatos = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Habilita o deshabilita el cliente
    ''' </summary>
    ''' <param name="strClienteID">Identificador del cliente</param>
    Public Sub bloquear_cliente(ByVal strClienteID As String)

        ' Toggles the block flag by reading the current value and writing the opposite one.
        ' Without a company, it flips cli_bloqueado in cat_clientes, which hides the customer from
        ' the obtener_datos lookups and busqueda_cliente. With a company, it flips rce_bloqueado
        ' in that company's rel_cli_emp row only. Blocking stores -1 and unblocking stores 0, and
        ' CBool reads the text "0" as False and "-1" as True.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim bolBloqueado As String = ""
        If EmpresaID = "" Then
            bolBloqueado = objBaseDeDatos.ejecutar_escalar("SELECT cli_bloqueado FROM cat_clientes WHERE cli_ID = " & ValorNumerico(strClienteID))
            ' An empty scalar means the ID matched no customer. Nothing changes, and
            ' mensajeDeError keeps whatever it held.
            If Not bolBloqueado = "" Then
                If Not CBool(bolBloqueado) Then
                    objBaseDeDatos.ejecuta_sentencia("UPDATE cat_clientes SET cli_bloqueado = -1 WHERE cli_ID =" & ValorNumerico(strClienteID))
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                Else
                    objBaseDeDatos.ejecuta_sentencia("UPDATE cat_clientes SET cli_bloqueado = 0 WHERE cli_ID =" & ValorNumerico(strClienteID))
                    ' On unblocking, the message is set to a status text rather than the connector
                    ' error. A non-empty mensajeDeError after this call therefore does not by
                    ' itself mean failure.
                    _strMensajeDeError = "Cliente desbloqueado"
                End If
            End If
        Else

            ' The join limits the read to this company's link. If the customer is not linked to
            ' EmpresaID, the scalar is empty and nothing changes.
            bolBloqueado = objBaseDeDatos.ejecutar_escalar("SELECT rce_bloqueado FROM cat_clientes AS C INNER JOIN rel_cli_emp as R ON C.cli_ID = R.rce_clienteID WHERE R.rce_empresaID = " & ValorNumerico(EmpresaID) & " AND cli_ID = " & ValorNumerico(strClienteID))
            If Not bolBloqueado = "" Then
                If Not CBool(bolBloqueado) Then
                    objBaseDeDatos.ejecutar_escalar("UPDATE rel_cli_emp SET rce_bloqueado = -1 WHERE rce_clienteID = " & ValorNumerico(strClienteID) & " AND rce_empresaID =" & ValorNumerico(EmpresaID))
                    _strMensajeDeError = objBaseDeDatos.mensaje_de_error
                Else
                    objBaseDeDatos.ejecutar_escalar("UPDATE rel_cli_emp SET rce_bloqueado = 0 WHERE rce_clienteID = " & ValorNumerico(strClienteID) & " AND rce_empresaID =" & ValorNumerico(EmpresaID))
                    ' The same status text is set here, so callers can read both branches in the
                    ' same way.
                    _strMensajeDeError = "Cliente desbloqueado"
                End If
            End If
        End If
        objBaseDeDatos.Dispose()
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Deshabilita el destinatario
    ''' </summary>
    ''' <param name="strDestinatarioID">Identificador del destinatario</param>
    Public Sub bloquear_destinatario(ByVal strDestinatarioID As String)

        ' Only blocks, never unblocks: both branches set dest_bloqueado to -1 for the given
        ' recipient, with no company condition. Repeating the call on an already blocked recipient
        ' leaves it blocked.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim bolBloqueado As String = ""
        If EmpresaID = "" Then
            objBaseDeDatos.ejecuta_sentencia("UPDATE cat_destinatarios SET dest_bloqueado = -1 WHERE dest_ID =" & ValorNumerico(strDestinatarioID))
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        Else
            objBaseDeDatos.ejecutar_escalar("UPDATE cat_destinatarios SET dest_bloqueado = -1 WHERE dest_ID = " & ValorNumerico(strDestinatarioID))
            _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        End If
        objBaseDeDatos.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Realiza la búsqueda del cliente
    ''' </summary>
    ''' <param name="strCodigo">Código del cliente</param>
    ''' <param name="strRfc">RFC del cliente</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <returns>Un DataTable con el resultado de la búsqueda</returns>
    Public Function busqueda_cliente(ByVal strCodigo As String, ByVal strRfc As String, ByVal strRazonSocial As String) As DataTable
        ' Returns unblocked customers linked with relation type 1 (tipo_de_cliente.Cliente) whose
        ' name and RFC contain the given fragments, ordered by name. Customers whose ID appears as
        ' an employee's client are excluded, except ID 1. An empty fragment becomes LIKE '%%',
        ' which matches any non-null value.
        Dim tablaBusqueda As New DataTable
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        Dim strSentenciaSQL As String
        If EmpresaID = "" Then
            ' No rel_cli_emp column is selected here, so DISTINCT collapses the repeated rows the
            ' join produces when one customer is linked to several companies.
            strSentenciaSQL = "SELECT DISTINCT cli_ID, cli_codigo AS CODIGO, per_descripcion AS TIPO, cli_razonsocial AS " & _
                            "NOMBRE, cli_rfc AS RFC, cli_correo AS CORREO, cli_telefono AS TELEFONO, " & _
                            " cli_condicionpagoID AS CONDICION, cli_calle AS CALLE, cli_noExt AS NOEXT, cli_noInt AS NOINT, " & _
                            "cli_colonia AS COLONIA, cli_referencia AS REFERENCIA, cli_localidad AS LOCALIDAD, cli_municipio AS MUNICIPIO, " & _
                            "cli_estado AS ESTADO, cli_pais AS PAIS, cli_CP AS CP, cli_bloqueado AS BLOQUEADO " & _
                            "FROM ((cat_clientes as C INNER JOIN cat_tipopersona as T ON C.cli_tipopersonaID=T.per_ID) " & _
                            "INNER JOIN rel_cli_emp AS R ON R.rce_clienteID = C.cli_ID) " & _
                            "WHERE cli_bloqueado = 0 AND R.rce_tipoclienteID = 1 AND " & _
                            "cli_razonsocial LIKE '%" & _
                            Replace(strRazonSocial, "'", "''") & "%' AND cli_rfc LIKE '%" & _
                            Replace(strRfc, "'", "''") & "%' AND cli_ID NOT IN (SELECT empl_clienteID FROM cat_empleados where empl_clienteID <>1) ORDER BY cli_razonsocial"
        Else
            ' With a company, the customer must also be unblocked in that company's link
            ' (rce_bloqueado = 0). A customer blocked for one company still appears when searching
            ' under another.
            strSentenciaSQL = "SELECT DISTINCT cli_ID, cli_codigo AS CODIGO, per_descripcion AS TIPO, cli_razonsocial AS " & _
                    "NOMBRE, cli_rfc AS RFC, cli_correo AS CORREO, cli_telefono AS TELEFONO, " & _
                    "cli_condicionpagoID AS CONDICION, cli_calle AS CALLE, cli_noExt AS NOEXT, cli_noInt AS NOINT, " & _
                    "cli_colonia AS COLONIA, cli_referencia AS REFERENCIA, cli_localidad AS LOCALIDAD, cli_municipio AS MUNICIPIO, " & _
                    "cli_estado AS ESTADO, cli_pais AS PAIS, cli_CP AS CP, cli_bloqueado AS BLOQUEADO " & _
                    "FROM ((cat_clientes as C INNER JOIN cat_tipopersona as T ON C.cli_tipopersonaID=T.per_ID) " & _
                    "INNER JOIN rel_cli_emp AS R ON R.rce_clienteID = C.cli_ID) " & _
                    "WHERE rce_empresaID = " & ValorNumerico(EmpresaID) & " AND cli_bloqueado = 0 AND rce_bloqueado = 0 AND R.rce_tipoclienteID = 1 AND " & _
                    "cli_razonsocial LIKE '%" & _
                    Replace(strRazonSocial, "'", "''") & "%' AND cli_rfc LIKE '%" & _
                    Replace(strRfc, "'", "''") & "%' AND cli_ID NOT IN (SELECT empl_clienteID FROM cat_empleados where empl_clienteID <>1) ORDER BY cli_razonsocial"
        End If
        tablaBusqueda = objBaseDeDatos.consultar_tabla(strSentenciaSQL)
        ' In the free version, rows are removed from the end until two remain. With five matches,
        ' only the first two by name are returned.
        If My.Settings.TipoVersion = 1 Then
            If tablaBusqueda.Rows.Count > 2 Then
                Do While tablaBusqueda.Rows.Count > 2
                    tablaBusqueda.Rows.RemoveAt(tablaBusqueda.Rows.Count - 1)
                Loop
            End If
        End If
        busqueda_cliente = tablaBusqueda
        ' The connector's message is copied after the table is assigned. Check it to tell a failed
        ' query from an empty result.
        _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        objBaseDeDatos.Dispose()
        strSentenciaSQL = Nothing
        GC.Collect()
    End Function
    ''' <summary>
    ''' Realiza la búsqueda del destinatario
    ''' </summary>
    ''' <param name="strCodigo">Código del destinatario</param>
    ''' <param name="strRfc">RFC del destinatario</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <returns>Un DataTable con el resultado de la búsqueda</returns>
    Public Function busqueda_destinatario(ByVal strCodigo As String, ByVal strRfc As String, ByVal strRazonSocial As String) As DataTable
        Dim tablaBusqueda As New DataTable
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        Dim strSentenciaSQL As String


        ' Lists every unblocked recipient, with no text or company condition and no ORDER BY.
        strSentenciaSQL = "SELECT dest_ID, dest_razonsocial AS NOMBRE, dest_rfc AS " & _
                        "RFC, dest_correo AS CORREO, dest_telefono AS TELEFONO, " & _
                        "dest_direccion AS DIRECCION " & _
                        "FROM cat_destinatarios " & _
                        "WHERE dest_bloqueado = 0"
        tablaBusqueda = objBaseDeDatos.consultar_tabla(strSentenciaSQL)
        ' The free-version cap keeps the first two rows in whatever order the database returned
        ' them.
        If My.Settings.TipoVersion = 1 Then
            If tablaBusqueda.Rows.Count > 2 Then
                Do While tablaBusqueda.Rows.Count > 2
                    tablaBusqueda.Rows.RemoveAt(tablaBusqueda.Rows.Count - 1)
                Loop
            End If
        End If
        busqueda_destinatario = tablaBusqueda
        _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        objBaseDeDatos.Dispose()
        strSentenciaSQL = Nothing
        GC.Collect()
    End Function

    ''' <summary>
    ''' Realiza la búsqueda dentro del catálogo
    ''' </summary>
    ''' <param name="strCodigo">Código del cliente</param>
    ''' <param name="strRfc">RFC del cliente</param>
    ''' <param name="strRazonSocial">Razón social</param>
    ''' <returns>Un DataTable con el resultado de la búsqueda</returns>
    Public Function busqueda_catalogo(ByVal strCodigo As String, ByVal strRfc As String, ByVal strRazonSocial As String, ByVal correo As String) As DataTable
        ' Unlike busqueda_cliente, this also filters by code and e-mail fragments and does not
        ' exclude blocked customers. The BORR column exposes rce_bloqueado instead.
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tablaBusqueda As New DataTable
        Dim strSentenciaSQL As String
        If EmpresaID = "" Then
            ' Joining cat_empresas yields one row per company link, and emp_nombre differs between
            ' them. Without a company, a customer linked to three companies therefore appears
            ' three times despite DISTINCT.
            strSentenciaSQL = "SELECT DISTINCT emp_nombre AS EMPRESA, cli_ID, cli_codigo AS CODIGO, cli_rfc AS RFC, " & _
                            "cli_razonsocial AS NOMBRE, cli_telefono as TELEFONO, cli_pais AS PAIS, " & _
                            "cli_correo AS CORREO, cli_referencia AS REFERENCIA, cli_CP AS CP, " & _
                            "cli_calle AS CALLE, " & _
                            "cli_noExt AS NOEXT, cli_noInt AS NOINT, " & _
                            "cli_estado AS ESTADO, " & _
                            "cli_municipio AS MUNICIPIO, cli_colonia AS COLONIA, cli_localidad AS LOCALIDAD, R.rce_bloqueado AS BORR " & _
                            "FROM (((cat_clientes as C INNER JOIN cat_tipopersona AS T ON C.cli_tipopersonaID=T.per_ID)" & _
                            " INNER  JOIN  rel_cli_emp AS R  ON R.rce_clienteID = C.cli_ID)" & _
                            " INNER JOIN cat_empresas AS E ON R.rce_empresaID = E.emp_ID) " & _
                            "WHERE cli_codigo LIKE '%" & _
                            Replace(strCodigo, "'", "''") & "%' AND cli_correo LIKE '%" & _
                            Replace(correo, "'", "''") & "%' AND " & _
                            "cli_razonsocial LIKE '%" & _
                            Replace(strRazonSocial, "'", "''") & "%' AND cli_rfc LIKE '%" & _
                            Replace(strRfc, "'", "''") & "%' AND cli_ID NOT IN (SELECT empl_clienteID FROM cat_empleados where empl_clienteID <>1)"
        Else
            ' This branch returns TIPO and CONDICION columns the global one lacks, in a different
            ' order, so a grid bound to the result must not rely on a fixed column layout.
            strSentenciaSQL = "SELECT DISTINCT emp_nombre AS EMPRESA, cli_ID, cli_codigo AS CODIGO, per_descripcion AS TIPO, " & _
                            "cli_razonsocial AS NOMBRE, cli_rfc AS " & _
                            "RFC, cli_correo AS CORREO, " & _
                            "cli_telefono AS TELEFONO, cli_condicionpagoID AS CONDICION, cli_calle AS CALLE, " & _
                            "cli_noExt AS NOEXT, " & _
                            "cli_noInt AS NOINT, " & _
                            "cli_colonia AS COLONIA, " & _
                            "cli_referencia AS REFERENCIA, cli_localidad AS LOCALIDAD, " & _
                            "cli_municipio AS MUNICIPIO, cli_estado AS ESTADO, cli_pais AS PAIS, " & _
                            "cli_CP AS CP, rce_bloqueado AS BORR " & _
                            "FROM (((cat_clientes as C INNER JOIN cat_tipopersona AS T ON C.cli_tipopersonaID=T.per_ID)" & _
                            " INNER  JOIN  rel_cli_emp AS R  ON R.rce_clienteID = C.cli_ID)" & _
                            " INNER JOIN cat_empresas AS E ON R.rce_empresaID = E.emp_ID)" & _
                            "WHERE C.cli_codigo LIKE '%" & _
                            Replace(strCodigo, "'", "''") & "%' AND C.cli_correo LIKE '%" & _
                            Replace(correo, "'", "''") & "%' AND " & _
                            "R.rce_empresaID = " & ValorNumerico(EmpresaID) & " AND " & _
                            "(per_ID = cli_tipopersonaID) AND " & _
                            "cli_razonsocial LIKE '%" & _
                            Replace(strRazonSocial, "'", "''") & "%' AND cli_rfc LIKE '%" & _
                            Replace(strRfc, "'", "''") & "%' AND cli_ID NOT IN (SELECT empl_clienteID FROM cat_empleados where empl_clienteID <>1)"
        End If
        tablaBusqueda = objBaseDeDatos.consultar_tabla(strSentenciaSQL)
        ' Applies the same two-row free-version cap. With no ORDER BY, which rows are kept depends
        ' on the database's order.
        If My.Settings.TipoVersion = 1 Then
            If tablaBusqueda.Rows.Count > 2 Then
                Do While tablaBusqueda.Rows.Count > 2
                    tablaBusqueda.Rows.RemoveAt(tablaBusqueda.Rows.Count - 1)
                Loop
            End If
        End If

        busqueda_catalogo = tablaBusqueda
        _strMensajeDeError = objBaseDeDatos.mensaje_de_error
        objBaseDeDatos.Dispose()

        strSentenciaSQL = Nothing
        GC.Collect()

    End Function

    ''' <summary>
    ''' Poblar el combo de condiciones de pago
    ''' </summary>
    ''' <param name="combo_condicion_pago">Combo a popular</param>
    Public Sub colocar_condicion_pago(ByVal combo_condicion_pago As ComboBox)
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The UNION keeps condition 1 in the list even when its cond_estatus is 0, and drops the
        ' duplicate when it is active. ORDER BY id sorts the merged list by ID.
        combo_condicion_pago.DataSource = objBaseDeDatos.consultar_tabla("SELECT cond_descripcion AS descripcion, " & _
                                                                        "cond_ID AS id FROM cat_condicionespago WHERE cond_ID = 1 UNION SELECT cond_descripcion AS descripcion, " & _
                                                                        "cond_ID AS id FROM cat_condicionespago WHERE cond_estatus <> 0 ORDER BY id")
        ' The combo shows descripcion, and its SelectedValue yields the cond_ID aliased as id.
        combo_condicion_pago.DisplayMember = "descripcion"
        combo_condicion_pago.ValueMember = "id"
        objBaseDeDatos.Dispose()

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Poblar el combo con los tipos de persona
    ''' </summary>
    ''' <param name="combo_condicion_pago">Combo a popular</param>
    Public Sub colocar_tipo_persona(ByVal combo_condicion_pago As ComboBox)
        Dim objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Lists only person types whose per_estatus is non-zero, ordered by per_ID. The combo
        ' shows per_descripcion and yields per_ID as its value.
        combo_condicion_pago.DataSource = objBaseDeDatos.consultar_tabla("SELECT per_descripcion AS descripcion, per_ID AS id " & _
                                                                         "FROM cat_tipopersona WHERE per_estatus <> 0 ORDER BY per_ID")
        combo_condicion_pago.DisplayMember = "descripcion"
        combo_condicion_pago.ValueMember = "id"
        objBaseDeDatos.Dispose()

        GC.Collect()
    End Sub
    ''' <summary>
    ''' Checks only the shape of an RFC, case-sensitively. It requires three or four uppercase
    ''' letters (Ñ and &amp; allowed), then six digits laid out as two digits, 0-1 plus a digit, and
    ''' 0-3 plus a digit. After those come two letters or digits and a final digit or A.
    ''' "ABC800101AB1" (12 characters) and "ABCD800101AB1" (13) match, while lowercase input does
    ''' not.
    ''' </summary>
    Public Function validar_RFC(ByVal strRfc As String) As Boolean

        Dim expresionRegular As Regex
        Dim patronVerificacion As String
        Dim resultadoVerificacion As Boolean
        ' In VB, Nothing compares equal to an empty string, so a null argument also returns False
        ' without building the regex.
        If Not strRfc = "" Then

            ' Validar RFC

            patronVerificacion = "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9]" + "[A-Z0-9][0-9A]$"
            expresionRegular = New Regex(patronVerificacion)

            resultadoVerificacion = expresionRegular.IsMatch(strRfc)

            If resultadoVerificacion Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Checks only the shape of an 18-character CURP. It requires a letter, a vowel or X, two
    ''' letters, and six digits in the same layout as the RFC. Then come H or M, two letters, three
    ''' consonants from the listed set, one letter or digit, and a final digit. "AAXA800101HABBCD01"
    ''' matches. Nothing ties the letters to the name or date, and lowercase input fails.
    ''' </summary>
    Public Function validar_CURP(ByVal strCurp As String) As Boolean

        Dim expresionRegular As Regex
        Dim patronVerificacion As String
        Dim resultadoVerificacion As Boolean
        If Not strCurp = "" Then

            ' Validar CURP

            patronVerificacion = "^[A-ZÑ&][AEIOUX][A-ZÑ&]{2}[0-9]{2}[0-1][0-9]" + _
            "[0-3][0-9][MH][A-Z]{2}[BCDFGHJKLMNÑPQRSTVWXYZ]{3}" + _
            "[0-9A-Z][0-9]$"
            expresionRegular = New Regex(patronVerificacion)

            resultadoVerificacion = expresionRegular.IsMatch(strCurp)

            If resultadoVerificacion Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Indica si ya existe este rfc en la base de datos
    ''' </summary>
    Public Function ExisteRfcCliente(ByVal strRfc As String, Optional ByVal strClienteID As String = "") As Boolean
        ' Counts customers whose cli_rfc equals the given text, blocked ones included. Passing
        ' strClienteID leaves that customer out of the count. A non-numeric strClienteID becomes
        ' NULL, so cli_ID <> NULL matches no row, the count is "0" and the result is False.
        Using objBaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim strResultadoSentenciaSQL As String
            If strClienteID = "" Then
                strResultadoSentenciaSQL = objBaseDeDatos.ejecutar_escalar("SELECT COUNT(*) FROM cat_clientes WHERE cli_rfc = '" & _
                                                                            Replace(strRfc, "'", "''") & "'")
            Else
                strResultadoSentenciaSQL = objBaseDeDatos.ejecutar_escalar("SELECT COUNT(*) FROM cat_clientes WHERE cli_rfc = '" & _
                                                                                Replace(strRfc, "'", "''") & "' AND cli_ID <> " & ValorNumerico(strClienteID))
            End If
            ' Any result other than the exact text "0" counts as existing, so an empty scalar also
            ' yields True.
            ExisteRfcCliente = Not (strResultadoSentenciaSQL = "0")
            objBaseDeDatos.Dispose()
        End Using
    End Function
    ''' <summary>
    ''' Turns caller text into the numeric literal embedded in SQL. It parses the text as a 64-bit
    ''' integer with the invariant culture, allowing surrounding whitespace and a leading sign, and
    ''' writes it back in canonical form. " 0042 " becomes "42" and "-7" stays "-7". Anything else
    ''' becomes the keyword NULL: empty text, Nothing, "12.5", "abc", or a value beyond Long range.
    ''' NULL matches no row in a comparison and stores a null in an insert.
    ''' </summary>
    Private Function ValorNumerico(ByVal strValor As String) As String
        Dim lngValor As Long
        If Long.TryParse(strValor, NumberStyles.Integer, CultureInfo.InvariantCulture, lngValor) Then
            Return lngValor.ToString(CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function
    Public Enum tipo_de_persona
        Fisica = 0
        Moral = 1
    End Enum
    ''' <summary>
    ''' These values are what asignar_cliente_empresa writes into rce_tipoclienteID, and
    ''' busqueda_cliente filters on 1, the Cliente value.
    ''' </summary>
    Public Enum tipo_de_cliente
        Cliente = 1
        Empleado = 2
        Destinatario = 3
    End Enum

    ''' <summary>
    ''' Connectors are created and disposed inside the methods that use them, so this only records
    ''' that disposal happened. The empty disposing block releases nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic agregó este código para implementar correctamente el patrón Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
