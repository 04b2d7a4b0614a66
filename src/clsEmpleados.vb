''' <summary>
''' Handles employee records, where each row in cat_empleados belongs to a row in cat_clientes
''' through empl_clienteID and is linked to companies through rel_cli_emp. Each database method
''' opens its own clsConectorBD from My.Settings and runs one query or a short batch. Most methods
''' then copy the connector's mensaje_de_error into the shared _strMensajeDeError and dispose the
''' connector, so callers read mensajeDeError after a call to see whether it failed. The read-only
''' properties are filled by obtener_datos, and insertar_empleado also sets numero. EmpresaID limits
''' the searches and bloquear_empleado to one company, and the colocar_ methods bind lookup tables
''' to grid or form combos.
''' </summary>
Public Class clsEmpleados
    Implements IDisposable

    ''' <summary>
    ''' Becomes True after the first Dispose call and guards the body of Dispose(Boolean).
    ''' </summary>
    Private _disposedValue As Boolean
    ''' <summary>
    ''' Holds the last error or status text written by a method; an empty string means the last
    ''' recorded step succeeded. Only obtener_datos and the two code generators clear it first, and
    ''' insertar_empleado and actualizar_datos check its current value before they write anything.
    ''' </summary>
    Private _strMensajeDeError As String
    Private _intClienteID As Integer
    Private _strNumero As String
    Private _intTipoRegimen As Integer
    Private _strNumeross As String
    Private _intDepartamentoID As Integer
    Private _strClabe As String
    ''' <summary>
    ''' Holds the bank ID as an Integer despite its prefix; obtener_datos converts empl_bancoID into
    ''' it and uses 0 when the column is empty.
    ''' </summary>
    Private _strBanco As Integer
    Private _dtFechaContrato As DateTime
    Private _intPuestoID As Integer
    Private _intTipoContratoID As Integer
    Private _intTipoJornadaID As Integer
    Private _intPeriodicidadPagoID As Integer
    ''' <summary>
    ''' The two salaries and the job risk are kept as the text read from the database and are
    ''' written back as quoted text, not as numbers.
    ''' </summary>
    Private _strSalarioBase As String
    Private _strRiesgoPuesto As String
    Private _strSalarioDiario As String
    Private _bolBloqueado As Boolean
    ''' <summary>
    ''' Company filter for the searches and bloquear_empleado. Empty means no company filter; any
    ''' other value must parse as a Long, or those methods stop with "La empresa no es válida".
    ''' </summary>
    Private _strEmpresaID As String
    ''' <summary>
    ''' Holds the text chosen in the combo that colocar_sindicalizado fills, so it is expected to be
    ''' "", "Sí" or "No".
    ''' </summary>
    Private _strSindicalizado As String
    Private _strEntidadFed As String

    ''' <summary>
    ''' Does no database work; each method opens and closes its own connection.
    ''' </summary>
    Public Sub New()
        _disposedValue = False

    End Sub
    ''' <summary>
    ''' Read this after any call; it is overwritten by the next call that records an error or
    ''' status.
    ''' </summary>
    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Property EmpresaID() As String
        Get
            Return _strEmpresaID
        End Get

        Set(ByVal value As String)
            _strEmpresaID = value
        End Set
    End Property

    ''' <summary>
    ''' Each read-only property below returns a value loaded by obtener_datos. Until that call
    ''' succeeds, each holds its type's default (0, Nothing, False or DateTime.MinValue).
    ''' </summary>
    Public ReadOnly Property clienteID() As Integer
        Get
            Return _intClienteID
        End Get
    End Property
    ''' <summary>
    ''' Also set by insertar_empleado to the employee number that was generated or passed in.
    ''' </summary>
    Public ReadOnly Property numero() As String
        Get
            Return _strNumero
        End Get
    End Property
    Public ReadOnly Property tipoRegimen() As Integer
        Get
            Return _intTipoRegimen
        End Get
    End Property
    Public ReadOnly Property numeross() As String
        Get
            Return _strNumeross
        End Get
    End Property
    Public ReadOnly Property departamentoID() As Integer
        Get
            Return _intDepartamentoID
        End Get
    End Property
    Public ReadOnly Property clabe() As String
        Get
            Return _strClabe
        End Get
    End Property
    Public ReadOnly Property banco() As Integer
        Get
            Return _strBanco
        End Get
    End Property
    Public ReadOnly Property fechaContrato() As DateTime
        Get
            Return _dtFechaContrato
        End Get
    End Property
    Public ReadOnly Property puestoID() As Integer
        Get
            Return _intPuestoID
        End Get
    End Property
    Public ReadOnly Property tipoContratoID() As Integer
        Get
            Return _intTipoContratoID
        End Get
    End Property
    Public ReadOnly Property tipoJornadaID() As Integer
        Get
            Return _intTipoJornadaID
        End Get
    End Property
    ''' <summary>
    ''' When the stored column is empty, obtener_datos sets this to 1, while the other IDs fall back
    ''' to 0.
    ''' </summary>
    Public ReadOnly Property periodicidadPagoID() As Integer
        Get
            Return _intPeriodicidadPagoID
        End Get
    End Property
    Public ReadOnly Property salarioBase() As String
        Get
            Return _strSalarioBase
        End Get
    End Property
    Public ReadOnly Property riesgoPuesto() As String
        Get
            Return _strRiesgoPuesto
        End Get
    End Property
    Public ReadOnly Property salarioDiario() As String
        Get
            Return _strSalarioDiario
        End Get
    End Property
    Public ReadOnly Property bloqueado() As Boolean
        Get
            Return _bolBloqueado
        End Get
    End Property

    Public ReadOnly Property sindicalizado() As String
        Get
            Return _strSindicalizado
        End Get
    End Property

    Public ReadOnly Property entidadFederativa() As String
        Get
            Return _strEntidadFed
        End Get
    End Property

    ''' <summary>
    ''' Binds the whole cat_percepciones table to a grid combo column, showing per_descripcion and
    ''' storing per_codigo. The members are set only when the query reports no error, so a failed
    ''' query leaves the column with whatever DataSource came back and default members. The error
    ''' text is copied for the caller.
    ''' </summary>
    Sub colocar_percepciones_SAT(ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM cat_percepciones")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "per_descripcion"
            combo.ValueMember = "per_codigo"
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Same pattern as colocar_percepciones_SAT, over cat_otrospagos, with otp_descripcion shown
    ''' and otp_codigo as the value.
    ''' </summary>
    Sub colocar_Otrospagos_SAT(ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM cat_otrospagos")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "otp_descripcion"
            combo.ValueMember = "otp_codigo"
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Lists only the perceptions active for one company (rep_estatus TRUE). empresaID is an
    ''' Integer concatenated into the SQL, so the WHERE clause always receives a plain number.
    ''' </summary>
    Sub colocar_percepciones(ByVal empresaID As Integer, ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM rel_empresa_percepciones WHERE rep_empresaID = " & empresaID & " AND rep_estatus = TRUE")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "rep_descripcion"
            combo.ValueMember = "rep_clave"
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Same pattern over cat_deducciones, with ded_descripcion shown and ded_codigo as the value.
    ''' </summary>
    Sub colocar_deducciones_SAT(ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM cat_deducciones")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "ded_descripcion"
            combo.ValueMember = "ded_codigo"
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Per-company counterpart of colocar_deducciones_SAT; it keeps only rows with red_estatus TRUE
    ''' and uses red_clave as the value.
    ''' </summary>
    Sub colocar_deducciones(ByVal empresaID As Integer, ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM rel_empresa_deducciones WHERE red_empresaID = " & empresaID & " AND red_estatus = TRUE")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "red_descripcion"
            combo.ValueMember = "red_clave"

        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Fills a form combo with contract types. The value is the numeric con_ID, which matches the
    ''' tipoContratoID stored for the employee, not con_clave. The Finally block disposes the
    ''' connector even if binding throws.
    ''' </summary>
    Sub colocar_tipocontrato(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Try
            combo.DataSource = cnxBD.consultar_tabla("SELECT con_ID, con_clave, con_descripcion FROM cat_tipocontrato")
            If cnxBD.mensaje_de_error = "" Then
                combo.DisplayMember = "con_descripcion"
                combo.ValueMember = "con_ID"
            End If
            _strMensajeDeError = cnxBD.mensaje_de_error
        Finally
            If Not cnxBD Is Nothing Then
                cnxBD.Dispose()
            End If
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lists every job risk in rip_ID order, with rip_ID as the value; obtener_riesgo later narrows
    ''' the same combo to a single row.
    ''' </summary>
    Sub colocar_riegopuesto(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Try
            combo.DataSource = cnxBD.consultar_tabla("SELECT rip_ID, rip_clave, rip_descripcion FROM cat_riesgopuesto ORDER BY rip_ID")
            If cnxBD.mensaje_de_error = "" Then
                combo.DisplayMember = "rip_descripcion"
                combo.ValueMember = "rip_ID"
            End If
            _strMensajeDeError = cnxBD.mensaje_de_error
        Finally
            If Not cnxBD Is Nothing Then
                cnxBD.Dispose()
            End If
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lists only states whose est_pais is 'MEX', ordered by est_ID. The value is est_clave, not
    ''' the numeric est_ID used for ordering.
    ''' </summary>
    Sub colocar_entidadFederaritva(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Try
            combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM cat_Estado WHERE est_pais = 'MEX' ORDER BY est_ID")
            If cnxBD.mensaje_de_error = "" Then
                combo.DisplayMember = "est_descripcion"
                combo.ValueMember = "est_clave"
            End If
            _strMensajeDeError = cnxBD.mensaje_de_error
        Finally
            If Not cnxBD Is Nothing Then
                cnxBD.Dispose()
            End If
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Builds the choices in memory without a database call. The leading empty row lets the combo
    ''' show no choice, and because display and value share one column, the value saved is the
    ''' literal text.
    ''' </summary>
    Sub colocar_sindicalizado(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)

        Dim dt As DataTable = New DataTable
        dt.Columns.Add("valor")

        dt.Rows.Add("")
        dt.Rows.Add("Sí")
        dt.Rows.Add("No")


        combo.DataSource = dt
        combo.DisplayMember = "valor"
        combo.ValueMember = "valor"

    End Sub

    ''' <summary>
    ''' Same pattern over cat_incapacidades, with inc_descripcion shown and inc_codigo as the value.
    ''' </summary>
    Sub colocar_incapacidad_conector(ByRef combo As DataGridViewComboBoxColumn)

        Dim cnxBD As clsConectorBD.clsConectorBD
        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo.DataSource = cnxBD.consultar_tabla("SELECT * FROM cat_incapacidades")
        If cnxBD.mensaje_de_error = "" Then
            combo.DisplayMember = "inc_descripcion"
            combo.ValueMember = "inc_codigo"
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()
        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Proposes the next employee number: the highest existing empl_numero plus one, passed with
    ''' width 4 to clsFunciones.llena_ceros. For example, a highest number of 41 sends 42 and 4 to
    ''' llena_ceros, whose result is returned.
    ''' </summary>
    Function generar_codigo_empleado() As String

        Dim strCodigo As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String
        Dim objFunciones As clsFunciones
        Dim numero_mes_a_calcular As Integer

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        objFunciones = New clsFunciones

        ' Cleared first so that, after the query, the field reflects only this method's query.
        _strMensajeDeError = ""

        ' Cint makes MAX compare numbers instead of text. As text, "99" would outrank "100"; as
        ' numbers, 100 wins, so the next code is based on 101.
        strResultado = cnxBD.ejecutar_escalar("SELECT MAX(Cint(empl_numero)) FROM cat_empleados")

        ' An empty scalar, as with no employees yet, starts the sequence at 1.
        If strResultado = "" Then
            strCodigo = objFunciones.llena_ceros(1, 4)
        Else
            strCodigo = objFunciones.llena_ceros(CType(strResultado, Integer) + 1, 4)
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error

        cnxBD.Dispose()
        objFunciones.Dispose()
        numero_mes_a_calcular = 0
        GC.Collect()

        Return strCodigo
    End Function

    ''' <summary>
    ''' Proposes a client code from the highest cli_ID plus one, padded to width 6 by llena_ceros.
    ''' It then advances one at a time while the probe for that cli_codigo returns a non-empty
    ''' cli_rfc. With an empty table it returns "1" without padding.
    ''' </summary>
    Function generar_codigo_cliente() As String

        Dim strCodigo As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String
        Dim objFunciones As clsFunciones
        Dim numero_mes_a_calcular As Integer

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        objFunciones = New clsFunciones

        _strMensajeDeError = ""

        strResultado = cnxBD.ejecutar_escalar("SELECT MAX(cli_ID) FROM cat_clientes")

        If strResultado = "" Then
            strCodigo = "1"
        Else
            ' Assigning the Integer sum to a String converts it to digits, for example "58" when
            ' the highest cli_ID is 57.
            strCodigo = CType(strResultado, Integer) + 1
            strCodigo = objFunciones.llena_ceros(CType(strCodigo, Integer), 6)

            ' A code counts as taken only when this probe returns a non-empty cli_rfc for it; when
            ' the probe comes back empty, the current candidate is returned.
            While cnxBD.ejecutar_escalar("SELECT cli_rfc FROM cat_clientes WHERE cli_codigo = '" & strCodigo & "'") <> ""

                strCodigo = CType(strCodigo, Integer) + 1
                strCodigo = objFunciones.llena_ceros(CType(strCodigo, Integer), 6)

            End While
        End If

        _strMensajeDeError = cnxBD.mensaje_de_error

        cnxBD.Dispose()
        objFunciones.Dispose()
        numero_mes_a_calcular = 0
        GC.Collect()

        Return strCodigo
    End Function
    ''' <summary>
    ''' Creates a client row and its employee row in one transaction, then links the new client to
    ''' the company in My.Settings.EmpresaID as an employee. The RFC must be non-blank and not
    ''' already in cat_clientes, and the email must be empty or accepted by
    ''' clsCorreo.Validar_correos. Each rejection leaves its reason in mensajeDeError.
    ''' </summary>
    Sub insertar_empleado(ByVal intClienteID As String, ByVal strCodigo As String, ByVal tipo_persona As Integer, ByVal strRazonSocial As String,
                          ByVal strRfc As String, ByVal strFolioRfc As String, ByVal strCurp As String, ByVal strFolioCurp As String, ByVal strCorreo As String,
                          ByVal strTelefono As String, ByVal strFax As String, ByVal strContacto As String, ByVal intMetodoDePagoID As Integer,
                          ByVal intVendedorID As Integer, ByVal intCondicionPagoID As Integer, ByVal strCalle As String, ByVal strNoExterior As String,
                          ByVal strNoInterior As String, ByVal strColonia As String, ByVal strLocalidad As String, ByVal strReferencia As String, ByVal strMunicipio As String,
                          ByVal strEstado As String, ByVal strPais As String, ByVal strCodigoPostal As String, ByVal strNumCuentaPago As String, ByVal strNumero As String, ByVal intTipoRegimen As Integer,
                          ByVal strNumeross As String, ByVal intDepartamentoID As Integer, ByVal strClabe As String, ByVal intBanco As Integer,
                          ByVal dtFechaContrato As DateTime, ByVal intPuestoID As Integer, ByVal intTipoContratoID As Integer, ByVal intTipoJornadaID As Integer,
                          ByVal intPeriodicidadPagoID As Integer, ByVal strSalarioBase As String, ByVal strRiesgoPuesto As String, ByVal strSalarioDiario As String,
                          ByVal bolBloqueado As Boolean, ByVal strSindicalizado As String, ByVal strEntidadFed As String)

        Dim intID As String

        Dim arrSentencias As New ArrayList

        Dim cnxBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim objCorreos As New clsCorreo

        ' A missing client code is generated first. generar_codigo_cliente resets
        ' _strMensajeDeError, so its database error is what the later error check sees.
        If strCodigo = "" Then
            strCodigo = generar_codigo_cliente()
        End If

        ' Trim makes an RFC of only spaces count as empty; the existence check below receives the
        ' RFC as typed, untrimmed.
        If Not strRfc.Trim = "" Then

            ' This branch disposes the connector itself because Exit Sub skips the shared cleanup
            ' at the end.
            If ExisteRfcCliente(strRfc) Then
                _strMensajeDeError = "El RFC del empleado ya se encuentra registrado"
                cnxBD.Dispose()
                Exit Sub

            Else
                ' An empty email is accepted. For a rejected one, clsCorreo's own message is
                ' reported instead.
                If objCorreos.Validar_correos(strCorreo) Or strCorreo = "" Then

                    If _strMensajeDeError = "" Then

                        ' Text values pass through StringExtensions.LimpiarBD, except the account
                        ' number, which only has its quotes doubled. Numeric IDs are concatenated
                        ' directly as digits.
                        arrSentencias.Add("INSERT INTO cat_clientes (cli_codigo, cli_tipopersonaID, cli_razonsocial, cli_rfc, cli_foliorfc, cli_curp, cli_foliocurp, cli_correo, cli_telefono, cli_fax, cli_contacto, cli_vendedorID, cli_condicionpagoID, cli_calle, cli_noExt, cli_noInt, cli_colonia, cli_localidad, cli_referencia, cli_municipio, cli_estado, cli_pais, cli_CP, cli_bloqueado, cli_metodopagoID, cli_numeropago) VALUES " & _
                                          "('" & StringExtensions.LimpiarBD(strCodigo) & "', " & tipo_persona & ", '" & StringExtensions.LimpiarBD(strRazonSocial) & "', '" & StringExtensions.LimpiarBD(strRfc) & "', '" & StringExtensions.LimpiarBD(strFolioRfc) & "', '" & StringExtensions.LimpiarBD(strCurp) & "', '" & StringExtensions.LimpiarBD(strFolioCurp) & "', '" & StringExtensions.LimpiarBD(strCorreo) & "', '" & StringExtensions.LimpiarBD(strTelefono) & "', '" & StringExtensions.LimpiarBD(strFax) & "', '" & StringExtensions.LimpiarBD(strContacto) & "', " & intVendedorID & ", " & intCondicionPagoID & ", '" & StringExtensions.LimpiarBD(strCalle) & "', '" & StringExtensions.LimpiarBD(strNoExterior) & "', '" & StringExtensions.LimpiarBD(strNoInterior) & "', '" & StringExtensions.LimpiarBD(strColonia) & "', '" & StringExtensions.LimpiarBD(strLocalidad) & "', '" & StringExtensions.LimpiarBD(strReferencia) & "', '" & StringExtensions.LimpiarBD(strMunicipio) & "', '" & StringExtensions.LimpiarBD(strEstado) & "', '" & StringExtensions.LimpiarBD(strPais) & "', '" & StringExtensions.LimpiarBD(strCodigoPostal) & "', " & _bolBloqueado & ", " & intMetodoDePagoID & ", '" & Replace(strNumCuentaPago, "'", "''") & "'); ")
                        ' Keep this order: client insert, identity query, employee insert. The
                        ' employee row takes @ID for empl_clienteID, and the error log below
                        ' writes exactly these three entries by index.
                        arrSentencias.Add("SELECT @@IDENTITY")

                        ' An empty employee number is generated here; that call resets
                        ' _strMensajeDeError, so the following check covers its query.
                        If strNumero = "" Then
                            _strNumero = generar_codigo_empleado()
                        Else
                            _strNumero = strNumero
                        End If


                        If _strMensajeDeError = "" Then

                            ' dtFechaContrato is turned into text by VB's string conversion, so
                            ' the date literal follows the current culture's format.
                            arrSentencias.Add("INSERT INTO cat_empleados (empl_clienteID, empl_numero, empl_tiporegimenID, empl_numeross, empl_departamentoID, empl_clabe, " & "empl_bancoID, empl_fechacontrato, empl_puestoID, empl_tipocontratoID, empl_tipojornadaID, empl_periodicidadpagoID, empl_salariobase, " & "empl_riesgopuesto, empl_salariodiario, empl_bloqueado, empl_sindicalizado, empl_entidadFederativa) VALUES (@ID, '" & Replace(_strNumero, "'", "''") & "', " & intTipoRegimen & ", '" & StringExtensions.LimpiarBD(strNumeross) & "', " & intDepartamentoID & ", '" & StringExtensions.LimpiarBD(strClabe) & "', " & intBanco & ", '" & dtFechaContrato & "', " & intPuestoID & ", " & intTipoContratoID & ", " & intTipoJornadaID & ", " & intPeriodicidadPagoID & ", '" & Replace(strSalarioBase, "'", "''") & "', '" & StringExtensions.LimpiarBD(strRiesgoPuesto) & "', '" & Replace(strSalarioDiario, "'", "''") & "', " & bolBloqueado & ",'" & Replace(strSindicalizado, "'", "''") & "', '" & Replace(strEntidadFed, "'", "''") & "');")

                            cnxBD.ejecuta_transaccion_id(arrSentencias)
                            _strMensajeDeError = cnxBD.mensaje_de_error

                            ' On failure, the three statements are written to
                            ' errores\erroresSentencias.txt under the startup folder, replacing
                            ' the previous contents. That folder must already exist, since
                            ' WriteAllText does not create directories.
                            If Not _strMensajeDeError = "" Then
                                Dim strpath As String
                                strpath = Application.StartupPath & "\errores\erroresSentencias.txt"
                                System.IO.File.WriteAllText(strpath, arrSentencias(0).ToString & vbNewLine & arrSentencias(1).ToString & vbNewLine & arrSentencias(2).ToString)
                            Else
                                ' The new cli_ID is found again by client code. This relies on the
                                ' code matching a single row; generated codes are advanced past
                                ' taken ones, but a code passed in by the caller is not checked
                                ' here.
                                intID = cnxBD.ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_codigo = '" & Replace(strCodigo, "'", "''") & "'")

                                ' Uses the company from My.Settings.EmpresaID, not this object's
                                ' EmpresaID property, and the Using block disposes the clsCliente
                                ' after the link is made.
                                Using objCliente As New clsCliente
                                    objCliente.EmpresaID = My.Settings.EmpresaID.ToString
                                    objCliente.asignar_cliente_empresa(intID, clsCliente.tipo_de_cliente.Empleado)
                                End Using

                            End If
                        End If
                    End If
                Else
                    _strMensajeDeError = objCorreos.MensajeDeError
                End If
            End If

        Else
            _strMensajeDeError = "El RFC no puede estar vacío"
        End If

        ' Shared cleanup for every path except the early exit on a duplicate RFC.
        arrSentencias = Nothing
        cnxBD.Dispose()
        GC.Collect()

    End Sub


    ''' <summary>
    ''' Rewrites every employee column of cat_empleados for one client ID and leaves cat_clientes
    ''' untouched. Although named dbl, dblSalarioBase and dblSalarioDiario are strings, stored as
    ''' quoted text with their quotes doubled.
    ''' </summary>
    Sub actualizar_datos(ByVal intClienteID As String, ByVal strNumero As String, ByVal intTipoRegimen As Integer, ByVal strNumeross As String, ByVal intDepartamentoID As Integer, ByVal strClabe As String,
                          ByVal intBanco As Integer, ByVal dtFechaContrato As DateTime,
                          ByVal intPuestoID As Integer, ByVal intTipoContratoID As Integer, ByVal intTipoJornadaID As Integer, ByVal intPeriodicidadPagoID As Integer,
                          ByVal dblSalarioBase As String, ByVal strRiesgoPuesto As String, ByVal dblSalarioDiario As String, ByVal bolBloqueado As Boolean, ByVal strSindicalizado As String, ByVal strEntidadFed As String)
        Dim cnxBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim strSentenciaSQL As String
        Dim lngClienteID As Long

        ' The ID is checked only while no earlier message is present. For example, "abc" sets "El
        ' identificador del empleado no es válido" and nothing is written, and a message already
        ' left by a previous call also stops the update.
        If _strMensajeDeError = "" AndAlso Not Long.TryParse(intClienteID, lngClienteID) Then
            _strMensajeDeError = "El identificador del empleado no es válido"
        End If

        If _strMensajeDeError = "" Then

            ' The WHERE clause matches on empl_clienteID, so every employee row of that client
            ' receives the same values.
            strSentenciaSQL = "UPDATE cat_empleados SET empl_numero = '" & Replace(strNumero.ToString, "'", "''") & "', empl_tiporegimenID = " & intTipoRegimen & ", empl_numeross = '" & Replace(strNumeross, "'", "''") & "', empl_departamentoID = " & intDepartamentoID & ", empl_clabe = '" & Replace(strClabe, "'", "''") & "', empl_bancoID = " & intBanco & ", empl_fechacontrato = '" & dtFechaContrato & "', empl_puestoID = " & intPuestoID & ", empl_tipocontratoID = " & intTipoContratoID & ", empl_tipojornadaID = " & intTipoJornadaID & ", empl_periodicidadpagoID = " & intPeriodicidadPagoID & ", empl_salariobase = '" & Replace(dblSalarioBase, "'", "''") & "', empl_riesgopuesto = '" & Replace(strRiesgoPuesto, "'", "''") & "', empl_salariodiario = '" & Replace(dblSalarioDiario, "'", "''") & "', empl_bloqueado = " & bolBloqueado & ", empl_sindicalizado = '" & Replace(strSindicalizado, "'", "''") & "', empl_entidadFederativa = '" & Replace(strEntidadFed, "'", "''") & "' WHERE empl_clienteID = " & lngClienteID & ";"
            cnxBD.ejecuta_sentencia(strSentenciaSQL)
            _strMensajeDeError = cnxBD.mensaje_de_error
        End If

        strSentenciaSQL = Nothing
        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Reads the regime description for the given ID and selects the combo item whose text matches
    ''' it exactly, so the combo must already be filled. If no item matches, FindStringExact returns
    ''' -1, and indexing Items with it throws. The method does not write mensajeDeError.
    ''' </summary>
    Sub obtener_regimenempleado(ByRef ID_tipodecontrato As Integer, ByVal cbxregimenempleado As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT reg_descripcion FROM cat_regimenempleado WHERE reg_ID = " & ID_tipodecontrato)

        If cnxBD.mensaje_de_error = "" Then
            cbxregimenempleado.SelectedItem = (cbxregimenempleado.Items(cbxregimenempleado.FindStringExact(strResultado.ToString)))
        End If

        GC.Collect()
        cnxBD.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the workday description, or "" when the connector reports an error; mensajeDeError
    ''' is not changed. The ByRef ID is only read.
    ''' </summary>
    Function obtener_jornada(ByRef ID_jornada As Integer) As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT jor_descripcion FROM cat_tipojornada WHERE  jor_ID = " & ID_jornada)

        If cnxBD.mensaje_de_error = "" Then
            Return strResultado
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Same lookup against cat_PeriodicidadPago, with the same "" result on error.
    ''' </summary>
    Function obtener_periodicidad(ByRef ID_periodicidad As Integer) As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT ppa_descripcion FROM cat_PeriodicidadPago WHERE  ppa_ID = " & ID_periodicidad)

        If cnxBD.mensaje_de_error = "" Then
            Return strResultado
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Same lookup against cat_departamentos; each branch disposes the connector before returning.
    ''' </summary>
    Function obtener_departamento(ByRef ID_departamento As Integer) As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT dep_descripcion FROM cat_departamentos WHERE  dep_ID = " & ID_departamento)

        If cnxBD.mensaje_de_error = "" Then
            cnxBD.Dispose()
            Return strResultado
        Else
            cnxBD.Dispose()
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Same lookup against cat_puestos, disposing the connector on both branches.
    ''' </summary>
    Function obtener_puesto(ByRef ID_puesto As Integer) As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT pto_descripcion FROM cat_puestos WHERE  pto_ID = " & ID_puesto)

        If cnxBD.mensaje_de_error = "" Then
            cnxBD.Dispose()
            Return strResultado
        Else
            cnxBD.Dispose()
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same lookup against cat_tipocontrato by con_ID, returning "" on error.
    ''' </summary>
    Function obtener_tipocontrato(ByRef ID_tipocontrato As Integer) As String
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT con_descripcion FROM cat_tipocontrato WHERE  con_ID = " & ID_tipocontrato)

        If cnxBD.mensaje_de_error = "" Then
            Return strResultado
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Selects the bank by matching ban_nombre exactly against the items already in the combo; the
    ''' same matching precondition as obtener_regimenempleado applies.
    ''' </summary>
    Sub obtener_banco(ByRef ID_banco As Integer, ByVal cbxBanco As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strResultado As String

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strResultado = cnxBD.ejecutar_escalar("SELECT ban_nombre FROM cat_bancos WHERE  ban_ID = " & ID_banco)

        If cnxBD.mensaje_de_error = "" Then
            cbxBanco.SelectedItem = (cbxBanco.Items(cbxBanco.FindStringExact(strResultado.ToString)))
        End If

        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Replaces the combo's DataSource with only the risk row for this ID, so afterwards the combo
    ''' offers just that one entry. A copy is bound so the queried table can be disposed right after
    ''' binding.
    ''' </summary>
    Sub obtener_riesgo(ByRef ID_riesgo As Integer, ByVal cbxriesgo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim dtRetorno As DataTable


        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        dtRetorno = cnxBD.consultar_tabla("SELECT rip_ID, rip_clave, rip_descripcion FROM cat_riesgopuesto WHERE  rip_ID = " & ID_riesgo)
        If cnxBD.mensaje_de_error = "" Then
            ' Binding a copy keeps the combo's data alive after dtRetorno.Dispose below.
            cbxriesgo.DataSource = dtRetorno.Copy
            cbxriesgo.DisplayMember = "rip_descripcion"
            cbxriesgo.ValueMember = "rip_ID"
        End If
        cnxBD.Dispose()
        dtRetorno.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads one employee, joined to its client row, into the fields behind the read-only
    ''' properties. Only clients with cli_bloqueado = 0 are read. Empty numeric columns become 0,
    ''' except the pay period, which becomes 1.
    ''' </summary>
    Sub obtener_datos(ByVal id_cliente As Integer)
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strSentenciaSQL As String
        Dim dt As DataRow

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' Cleared first so that a successful load ends with an empty message.
        _strMensajeDeError = ""

        strSentenciaSQL = "SELECT * FROM cat_empleados, cat_clientes WHERE (cli_ID = empl_clienteID) AND empl_clienteID = " & id_cliente & " AND cli_bloqueado = 0;"

        dt = cnxBD.obtener_renglon(strSentenciaSQL)

        If cnxBD.mensaje_de_error = "" Then

            Try
                ' The text is converted to Integer implicitly; a non-numeric value throws, and the
                ' Catch below reports it.
                _intClienteID = dt("empl_clienteID").ToString
                _strNumero = dt("empl_numero").ToString

                If dt("empl_tiporegimenID").ToString <> "" Then
                    _intTipoRegimen = dt("empl_tiporegimenID").ToString
                Else
                    _intTipoRegimen = 0
                End If

                _strNumeross = dt("empl_numeross").ToString

                If dt("empl_departamentoID").ToString <> "" Then
                    _intDepartamentoID = dt("empl_departamentoID").ToString
                Else
                    _intDepartamentoID = 0
                End If

                _strClabe = dt("empl_clabe").ToString

                If dt("empl_bancoID").ToString <> "" Then
                    _strBanco = dt("empl_bancoID").ToString
                Else
                    _strBanco = 0
                End If

                _strSalarioBase = dt("empl_salariobase").ToString

                If dt("empl_riesgopuesto").ToString <> "" Then
                    _strRiesgoPuesto = dt("empl_riesgopuesto").ToString
                Else
                    _strRiesgoPuesto = ""
                End If

                _strSalarioDiario = dt("empl_salariodiario").ToString

                If dt("empl_tipojornadaID").ToString <> "" Then
                    ' Assigned from the raw column value rather than its text, unlike the other
                    ' IDs; the pay period below is read the same way.
                    _intTipoJornadaID = dt("empl_tipojornadaID")
                Else
                    _intTipoJornadaID = 0
                End If

                If dt("empl_periodicidadpagoID").ToString <> "" Then
                    _intPeriodicidadPagoID = dt("empl_periodicidadpagoID")
                Else
                    ' Unlike the other IDs, an empty pay period defaults to 1 rather than 0.
                    _intPeriodicidadPagoID = 1
                End If

                If dt("empl_tipocontratoID").ToString <> "" Then
                    _intTipoContratoID = dt("empl_tipocontratoID").ToString
                Else
                    _intTipoContratoID = 0
                End If

                If dt("empl_puestoID").ToString <> "" Then
                    _intPuestoID = dt("empl_puestoID").ToString
                Else
                    _intPuestoID = 0
                End If

                _strSindicalizado = dt("empl_sindicalizado").ToString
                _strEntidadFed = dt("empl_entidadFederativa").ToString

                ' The text becomes a Boolean through VB conversion. Because the query keeps only
                ' cli_bloqueado = 0, this is False for any row it returns.
                _bolBloqueado = dt("cli_bloqueado").ToString

                If Not IsDBNull(dt("empl_fechacontrato")) Or dt("empl_fechacontrato").ToString <> "" Then
                    ' DateTime.Parse reads the stored text with the current culture's rules.
                    _dtFechaContrato = DateTime.Parse(dt("empl_fechacontrato").ToString)
                End If

            Catch ex As Exception
                ' Fields assigned before the failing column keep their new values; the rest keep
                ' what they held before.
                _strMensajeDeError = ex.Message
            End Try

        Else
            _strMensajeDeError = cnxBD.mensaje_de_error
        End If

        cnxBD.Dispose()
        dt = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Catalog search in which each filter is a substring match. An empty filter becomes LIKE '%%',
    ''' which matches any non-null value, so rows with a NULL RFC, name, number or CURP never
    ''' appear. An employee whose department, position, bank, workday or pay-period ID has no
    ''' matching catalog row is left out, because every catalog is joined in WHERE.
    ''' </summary>
    Function busqueda_empleado_catalogo(ByVal strNumero As String, ByVal strRFC As String, ByVal strNombre As String, ByVal strCurp As String) As DataTable
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strSentenciaSQL As String
        Dim dt As DataTable
        Dim lngEmpresaID As Long

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' A non-numeric EmpresaID returns an empty table with an error message instead of running
        ' the query.
        If _strEmpresaID <> "" AndAlso Not Long.TryParse(_strEmpresaID, lngEmpresaID) Then
            _strMensajeDeError = "La empresa no es válida"
            cnxBD.Dispose()
            Return New DataTable
        End If
        If _strEmpresaID = "" Then
            ' With no company, the extra Empresa column shows which company each row belongs to,
            ' so an employee linked to several companies appears once per company. BORR here is
            ' the link's rce_bloqueado, and blocked links are not filtered out.
            strSentenciaSQL = "SELECT DISTINCT emp_nombre as Empresa, cli_ID AS CLIENTEID,  empl_numero AS numero, cli_rfc AS RFC, cli_razonsocial as Nombre, cli_curp as CURP, rce_bloqueado as BORR, " & _
                              "empl_tiporegimenID AS Regimen,empl_numeross AS NSS ,dep_descripcion AS  Departamento,empl_clabe AS CLABE, ban_nombre AS Banco,empl_fechacontrato AS Contrato, " & _
                              "pto_Descripcion AS Puesto, jor_descripcion AS Jornada, ppa_descripcion AS Periodicidad, empl_salariobase AS [SalarioBase],empl_riesgopuesto AS Riesgo,empl_salariodiario AS [Salariodiario]" & _
                              "FROM cat_empleados, cat_clientes, cat_departamentos, cat_puestos, cat_bancos, cat_tipojornada, cat_PeriodicidadPago, rel_cli_emp, cat_empresas  WHERE empl_clienteID = cli_ID AND " & _
                              "empl_departamentoID = dep_ID and empl_puestoID = pto_ID  and empl_bancoID = ban_ID and empl_tipojornadaID = jor_ID and empl_periodicidadpagoID = ppa_ID " & _
                              "AND rce_empresaID=emp_ID AND rce_clienteID = cli_ID AND rce_tipoclienteID = 2 " & _
                              "AND empl_numero LIKE '%" & Replace(strNumero, "'", "''") & "%' AND cli_rfc LIKE '%" & Replace(strRFC, "'", "''") & "%' AND cli_razonsocial LIKE '%" & Replace(strNombre, "'", "''") & "%' AND cli_curp LIKE '%" & Replace(strCurp, "'", "''") & "%'  AND empl_bloqueado = false ORDER BY empl_numero"
        Else
            ' The company branch adds rce_empresaID = lngEmpresaID and drops the Empresa column;
            ' lngEmpresaID already passed TryParse, so only a number is concatenated.
            strSentenciaSQL = "SELECT DISTINCT cli_ID AS CLIENTEID,  empl_numero AS numero, cli_rfc AS RFC, cli_razonsocial as Nombre, cli_curp as CURP, rce_bloqueado as BORR,  " & _
                              "empl_tiporegimenID AS Regimen,empl_numeross AS NSS ,dep_descripcion AS  Departamento,empl_clabe AS CLABE, ban_nombre AS Banco,empl_fechacontrato AS Contrato, " & _
                              "pto_Descripcion AS Puesto, jor_descripcion AS Jornada, ppa_descripcion AS Periodicidad, empl_salariobase AS [SalarioBase],empl_riesgopuesto AS Riesgo,empl_salariodiario AS [Salariodiario]" & _
                              "FROM cat_empleados, cat_clientes, cat_departamentos, cat_puestos, cat_bancos, cat_tipojornada, cat_PeriodicidadPago, rel_cli_emp, cat_empresas WHERE empl_clienteID = cli_ID AND " & _
                              "empl_departamentoID = dep_ID and empl_puestoID = pto_ID  and empl_bancoID = ban_ID and empl_tipojornadaID = jor_ID and empl_periodicidadpagoID = ppa_ID " & _
                              "AND rce_empresaID=emp_ID AND rce_clienteID = cli_ID AND rce_tipoclienteID = 2 AND empl_numero LIKE '%" & Replace(strNumero, "'", "''") & "%' AND cli_rfc LIKE '%" & Replace(strRFC, "'", "''") & "%' AND cli_razonsocial LIKE '%" & Replace(strNombre, "'", "''") & "%' AND rce_empresaID = " & lngEmpresaID & " AND cli_curp LIKE '%" & Replace(strCurp, "'", "''") & "%'  AND empl_bloqueado = false ORDER BY empl_numero"
        End If
        dt = cnxBD.consultar_tabla(strSentenciaSQL)

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()

        strSentenciaSQL = Nothing
        GC.Collect()
        ' The caller gets whatever consultar_tabla returned and should check mensajeDeError before
        ' using it.
        Return dt
    End Function

    ''' <summary>
    ''' With a company it also hides employees whose link to that company is blocked; without one,
    ''' employees whose every company link is blocked. Blocked employee rows are hidden in both
    ''' branches.
    ''' </summary>
    Function busqueda_empleado(ByVal strNumero As String, ByVal strRFC As String, ByVal strNombre As String, ByVal strCurp As String) As DataTable
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strSentenciaSQL As String
        Dim dt As DataTable
        Dim lngEmpresaID As Long

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' The same company check as the catalog search; an invalid value returns an empty table
        ' without querying.
        If Not EmpresaID = "" AndAlso Not Long.TryParse(EmpresaID, lngEmpresaID) Then
            _strMensajeDeError = "La empresa no es válida"
            cnxBD.Dispose()
            Return New DataTable
        End If
        ' BORR comes from empl_bloqueado, which the filter keeps false in every row. This branch
        ' has no DISTINCT, so the rows follow the matching company links.
        If Not EmpresaID = "" Then
            strSentenciaSQL = "SELECT cli_ID AS CLIENTEID,  empl_numero AS numero, cli_rfc AS RFC, cli_razonsocial as Nombre, cli_curp as CURP, empl_bloqueado as BORR, " & _
                              "empl_tiporegimenID AS Regimen,empl_numeross AS NSS ,dep_descripcion AS  Departamento,empl_clabe AS CLABE, ban_nombre AS Banco,empl_fechacontrato AS Contrato, " & _
                              "pto_Descripcion AS Puesto, jor_descripcion AS Jornada, ppa_descripcion AS Periodicidad, empl_salariobase AS [SalarioBase],empl_riesgopuesto AS Riesgo,empl_salariodiario AS [Salariodiario]" & _
                              "FROM cat_empleados, cat_clientes, cat_departamentos, cat_puestos, cat_bancos, cat_tipojornada, cat_PeriodicidadPago, rel_cli_emp, cat_empresas WHERE empl_clienteID = cli_ID AND " & _
                              "rce_empresaID=emp_ID AND rce_clienteID = cli_ID AND rce_tipoclienteID = 2 AND empl_departamentoID = dep_ID and empl_puestoID = pto_ID  and empl_bancoID = ban_ID and empl_tipojornadaID = jor_ID and empl_periodicidadpagoID = ppa_ID" & _
                              " AND rce_empresaID = " & lngEmpresaID & " AND empl_numero LIKE '%" & Replace(strNumero, "'", "''") & "%' AND cli_rfc LIKE '%" & Replace(strRFC, "'", "''") & "%' AND cli_razonsocial LIKE '%" & Replace(strNombre, "'", "''") & "%' AND cli_curp LIKE '%" & Replace(strCurp, "'", "''") & "%' AND rce_bloqueado = false AND empl_bloqueado = false ORDER BY empl_numero"

        Else

            ' cat_empresas is not joined here. DISTINCT collapses the rows that differ only in
            ' which unblocked link matched, leaving one row per employee.
            strSentenciaSQL = "SELECT DISTINCT cli_ID AS CLIENTEID,  empl_numero AS numero, cli_rfc AS RFC, cli_razonsocial as Nombre, cli_curp as CURP, empl_bloqueado as BORR, " & _
                              "empl_tiporegimenID AS Regimen,empl_numeross AS NSS ,dep_descripcion AS  Departamento,empl_clabe AS CLABE, ban_nombre AS Banco,empl_fechacontrato AS Contrato, " & _
                              "pto_Descripcion AS Puesto, jor_descripcion AS Jornada, ppa_descripcion AS Periodicidad, empl_salariobase AS [SalarioBase],empl_riesgopuesto AS Riesgo,empl_salariodiario AS [Salariodiario]" & _
                              "FROM cat_empleados, cat_clientes, cat_departamentos, cat_puestos, cat_bancos, cat_tipojornada, cat_PeriodicidadPago, rel_cli_emp WHERE empl_clienteID = cli_ID AND " & _
                              "empl_departamentoID = dep_ID and empl_puestoID = pto_ID  and empl_bancoID = ban_ID and empl_tipojornadaID = jor_ID and empl_periodicidadpagoID = ppa_ID " & _
                              "AND rce_clienteID = cli_ID AND rce_tipoclienteID = 2 AND empl_numero LIKE '%" & Replace(strNumero, "'", "''") & "%' AND cli_rfc LIKE '%" & Replace(strRFC, "'", "''") & "%' AND cli_razonsocial LIKE '%" & Replace(strNombre, "'", "''") & "%' AND cli_curp LIKE '%" & Replace(strCurp, "'", "''") & "%' and rce_bloqueado = false AND empl_bloqueado = false ORDER BY empl_numero"

        End If
        dt = cnxBD.consultar_tabla(strSentenciaSQL)

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()

        strSentenciaSQL = Nothing
        GC.Collect()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the raw cat_empleados columns of every unblocked employee whose client has the given
    ''' cli_codigo, ordered by employee number.
    ''' </summary>
    Function busqueda_empleado_por_cliente(ByVal strCodigoCliente As String) As DataTable
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim strSentenciaSQL As String
        Dim dt As DataTable

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strSentenciaSQL = "SELECT * FROM cat_empleados WHERE empl_bloqueado = 0 AND empl_clienteID IN (SELECT cli_ID FROM cat_clientes WHERE cli_codigo = '" & Replace(strCodigoCliente, "'", "''") & "') ORDER BY empl_numero"
        dt = cnxBD.consultar_tabla(strSentenciaSQL)

        _strMensajeDeError = cnxBD.mensaje_de_error
        cnxBD.Dispose()

        strSentenciaSQL = Nothing
        GC.Collect()
        Return dt
    End Function

    ''' <summary>
    ''' Toggles the block state of one employee. With no EmpresaID it flips empl_bloqueado in
    ''' cat_empleados; with a company it flips rce_bloqueado on that company's link in rel_cli_emp.
    ''' When the current state cannot be read, nothing changes and mensajeDeError keeps its previous
    ''' value.
    ''' </summary>
    Sub bloquear_empleado(ByVal strCodigo As String)
        Dim cnxBD As clsConectorBD.clsConectorBD
        Dim bolEstado As String
        Dim lngCodigo As Long
        Dim lngEmpresaID As Long
        bolEstado = ""

        cnxBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        If Not Long.TryParse(strCodigo, lngCodigo) Then
            _strMensajeDeError = "El identificador del empleado no es válido"
        ElseIf EmpresaID = "" Then
            bolEstado = cnxBD.ejecutar_escalar("SELECT empl_bloqueado FROM cat_empleados WHERE empl_clienteID = " & lngCodigo)

            If bolEstado <> "" Then
                ' The text read back is compared with False through VB's String-to-Boolean
                ' conversion, so "False" or "0" counts as unblocked, and "True", "1" or "-1" as
                ' blocked.
                If bolEstado = False Then
                    cnxBD.ejecuta_sentencia("UPDATE cat_empleados SET empl_bloqueado = 1 WHERE empl_clienteID = " & lngCodigo)
                    _strMensajeDeError = cnxBD.mensaje_de_error
                Else
                    cnxBD.ejecuta_sentencia("UPDATE cat_empleados SET empl_bloqueado = 0 WHERE empl_clienteID = " & lngCodigo)
                    ' Unblocking always leaves this non-empty status text, so callers cannot treat
                    ' a non-empty mensajeDeError alone as a failure here; blocking reports the
                    ' connector's error instead.
                    _strMensajeDeError = "Empleado desbloqueado"
                End If
            End If
        ElseIf Not Long.TryParse(EmpresaID, lngEmpresaID) Then
            _strMensajeDeError = "La empresa no es válida"
        Else

            bolEstado = cnxBD.ejecutar_escalar("SELECT rce_bloqueado FROM cat_clientes AS C INNER JOIN rel_cli_emp as R ON C.cli_ID = R.rce_clienteID WHERE R.rce_empresaID = " & lngEmpresaID & " AND cli_ID = " & lngCodigo)

            If bolEstado <> "" Then
                If bolEstado = False Then
                    ' The link is marked blocked with -1, while the employee-level flag uses 1;
                    ' both read back as True.
                    cnxBD.ejecutar_escalar("UPDATE rel_cli_emp SET rce_bloqueado = -1 WHERE rce_clienteID = " & lngCodigo & " AND rce_empresaID =" & lngEmpresaID)
                    _strMensajeDeError = cnxBD.mensaje_de_error
                Else
                    cnxBD.ejecutar_escalar("UPDATE rel_cli_emp SET rce_bloqueado = 0 WHERE rce_clienteID = " & lngCodigo & " AND rce_empresaID =" & lngEmpresaID)
                    _strMensajeDeError = "Empleado desbloqueado"
                End If
            End If

        End If

        cnxBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Counts clients with exactly this RFC, quotes doubled. Any result other than "0" counts as
    ''' existing, including an empty result from a failed query, in which case insertar_empleado
    ''' refuses the record.
    ''' </summary>
    Public Function ExisteRfcCliente(strRfc As String) As Boolean
        Using cnxBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
            Dim resultado As String = cnxBD.ejecutar_escalar("SELECT COUNT(*) FROM cat_clientes WHERE cli_rfc = '" & Replace(strRfc, "'", "''") & "'")
            ExisteRfcCliente = resultado <> "0"

            cnxBD.Dispose()
        End Using

    End Function

    ''' <summary>
    ''' The class holds no resources of its own, so this only records that disposal happened.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(disposing As Boolean)
        If Not _disposedValue Then
            If disposing Then
            End If
        End If
        _disposedValue = True
    End Sub


    ''' <summary>
    ''' Standard IDisposable entry point; it disposes through Dispose(True) and tells the GC that no
    ''' finalizer needs to run.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
