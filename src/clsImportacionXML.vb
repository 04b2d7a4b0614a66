Imports System.Data.OleDb
Imports System.String
Imports clsConectorBD.clsConectorBD
Imports System.Data.SqlClient
Imports System.Globalization.NumberStyles
Imports System.IO
Imports System.Xml
Imports System.Text

''' <summary>
''' Imports one CFDI invoice XML file into the database's top_cfd and top_conceptos tables. The
''' constructor first caches the catalog tables and then parses the file into a DataSet whose tables
''' are named after the XML elements (Comprobante, Emisor, Receptor, Concepto, Traslado, Retencion,
''' TimbreFiscalDigital). Importar reads the invoice fields from that DataSet and resolves each
''' catalog ID through the Obtener helpers. Those helpers answer from the cached tables and, for
''' clients, payment methods and products, insert missing rows and reload the cache. It gets a
''' status code from the ConsultaCFDIService web service and sends the header and concept inserts as
''' one batch to ejecuta_transaccion_id. Failures are reported through MensajeDeError and the
''' counters rather than exceptions, and each instance is built for one file, so Importar is called
''' after construction.
''' </summary>
Public Class clsImportacionXML
    Implements IDisposable

    ''' <summary>
    ''' Cached catalog tables, filled by cargaDatos; the clients, payment-method and product caches
    ''' are replaced after their Insert helpers add a row.
    ''' </summary>
    Private _dtclientes As DataTable
    Private _dtcondicionPago As DataTable
    Private _dtmetoPago As DataTable
    Private _dtTipoComprobante As DataTable
    Private _dtClasificacion As DataTable
    Private _dtbanco As DataTable
    Private _dtMoneda As DataTable
    Private _dtProducto As DataTable

    ''' <summary>
    ''' Parsed contents of the XML file; every table lookup in Importar and the product and client
    ''' helpers reads from here.
    ''' </summary>
    Private LeerXML As New DataSet
    ''' <summary>
    ''' Path of the XML file, kept because the classification and the stored XML text are read again
    ''' from disk by ConvertirXMLtoString.
    ''' </summary>
    Private RutaDeXML As String
    Private RutaDeCarpeta As String
    Private _dtUnidadMedida As DataTable

#Region "Variables"

    ''' <summary>
    ''' Holds only the most recent error; each helper that fails overwrites it, so it does not
    ''' accumulate messages across steps.
    ''' </summary>
    Private _strMensajeDeError As String
    ''' <summary>
    ''' Importar increments these counters by one per call: the correct or bad count by outcome, and
    ''' the total every time a non-duplicate invoice is processed.
    ''' </summary>
    Private _Contador_Correcto As Integer = 0
    Private _contador_Malo As Integer = 0
    Private _contado_Total As Integer = 0
    Private _idEmpresa As Integer = 0
#End Region

#Region "Propiedes"
    ''' <summary>
    ''' Catalogs are loaded before the XML is read, so the generic product and the lookup caches
    ''' exist before Importar runs; a database failure in cargaDatos therefore happens before the
    ''' file is even parsed.
    ''' </summary>
    Public Sub New(ByVal xml As String, ByVal EmpresaID As Integer)
        cargaDatos()
        LeerXML.ReadXml(xml)
        RutaDeXML = xml
        _idEmpresa = EmpresaID
    End Sub

    Public ReadOnly Property Propiedad_XML As DataSet
        Get
            Return LeerXML
        End Get
    End Property

    Public ReadOnly Property MensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Counts only invoices whose batch ran without a connector error; rejected and duplicate
    ''' invoices are not included.
    ''' </summary>
    Public ReadOnly Property Contador As Integer
        Get
            Return _Contador_Correcto
        End Get
    End Property

    Public ReadOnly Property Empresa() As Integer
        Get
            Return _idEmpresa
        End Get
    End Property

#End Region

#Region "Funciones y Metodos"

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal or a
    ''' DataTable.Select filter, both of which read '' as one quote; for example, O'Brien becomes
    ''' O''Brien. Nothing is passed back unchanged.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        If valor Is Nothing Then
            Return valor
        End If
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Adds a payment method that was missing from the cache, flagged with met_numoblig=1 and
    ''' met_estatus=1. If the database already has that description, nothing is inserted and 0 is
    ''' returned; on a failed insert 0 is also returned.
    ''' </summary>
    Private Function InsertaMetodoDePago(ByVal Tipo As String) As Integer
        Dim id_metodo As Integer = 0
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        Dim sql = "SELECT * FROM cat_metodopago WHERE met_descripcion='" & EscaparTexto(Tipo) & "'"

        Dim dt As DataTable = conector.consultar_tabla(sql)

        If dt.Rows.Count = 0 Then
            Dim cadena_de_sql = "INSERT INTO cat_metodopago(met_descripcion,met_numoblig,met_estatus) VALUES('" & EscaparTexto(Tipo) & "',1,1)"
            conector.ejecuta_sentencia(cadena_de_sql)

            ' After a successful insert the whole catalog is reloaded and the new ID is taken from
            ' the first column of the matching row, which keeps the cache in step with the
            ' database for later lookups.
            If conector.mensaje_de_error = "" Then
                _dtmetoPago.Clear()
                _dtmetoPago = conector.consultar_tabla("SELECT * FROM cat_metodopago")

                Dim dtrow() As DataRow = _dtmetoPago.Select("met_descripcion='" & EscaparTexto(Tipo) & "'")
                id_metodo = dtrow(0).ItemArray(0)
            End If
        End If

        conector.Dispose()
        Return id_metodo

    End Function

    ''' <summary>
    ''' Returns the first-column ID of the cached method whose description matches exactly, or
    ''' defers to InsertaMetodoDePago when there is none. Any exception is turned into an error
    ''' message, and 0 is returned.
    ''' </summary>
    Private Function ObtenerMetodoDePago(ByVal Metodo As String) As Integer
        Dim dtrow() As DataRow
        Dim dtMetodoID As Integer = 0
        Try
            dtrow = _dtmetoPago.Select("met_descripcion='" & EscaparTexto(Metodo) & "'")
            If dtrow.Length > 0 Then
                dtMetodoID = dtrow(0).ItemArray(0)
            Else
                dtMetodoID = InsertaMetodoDePago(Metodo)
            End If
        Catch ex As Exception
            _strMensajeDeError = "El método de pago: " & Metodo & " no exite en la base de datos, por favor de verificar este tipo de pago."
        End Try

        Return dtMetodoID
    End Function

    ''' <summary>
    ''' Unlike payment methods, comprobante types are never inserted: an unknown type makes dtrow(0)
    ''' throw on an empty array, which is caught, leaving 0 and an error message.
    ''' </summary>
    Private Function ObtenerTipoComprobante(ByVal tipo As String) As Integer
        Dim dtrow() As DataRow
        Dim dtTipoComprobante As Integer = 0

        Try
            dtrow = _dtTipoComprobante.Select("tpc_descripcion='" & EscaparTexto(tipo) & "'")
            dtTipoComprobante = dtrow(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = "El tipo de comprobante: " & tipo & " no existe en la base de datos"
        End Try

        Return dtTipoComprobante
    End Function

    ''' <summary>
    ''' Classifies by searching the raw XML text rather than the DataSet, and the first matching
    ''' test wins. Given how And binds before Or, any document containing impuesto="ISR" gets 4
    ''' before the other tests are tried. An egreso that also has a nomina:Nomina element gets 7
    ''' only because that test comes before the plain egreso test (2). If the file cannot be found,
    ''' the text is empty and the result is 1.
    ''' </summary>
    Private Function ObtenerClasificacion(ByVal xml As String) As Integer
        Dim id As Integer = 1
        Dim value As String = ConvertirXMLtoString(xml)
        If value.IndexOf("impuesto=""ISR""") <> -1 Or value.IndexOf("impuesto=""ISR""") <> -1 And value.IndexOf("cfdi:Retencion impuesto=""IVA""") <> -1 Then
            id = 4
        ElseIf value.IndexOf("cfdi:CuentaPredial") <> -1 Then
            id = 6
        ElseIf value.IndexOf("tipoDeComprobante=""egreso""") <> -1 And value.IndexOf("<nomina:Nomina") <> -1 Then
            id = 7
        ElseIf value.IndexOf("tipoDeComprobante=""egreso""") <> -1 Then
            'notas de credito
            id = 2
        ElseIf value.IndexOf("tipoDeComprobante=""traslado""") <> -1 Then
            id = 5
        Else
            'facturacion
            id = 1
        End If
        Return id
    End Function

    ''' <summary>
    ''' MXN maps straight to 1 without consulting the cache, and a currency absent from cat_monedas
    ''' also falls back to 1. Only an exception during the lookup leaves 0.
    ''' </summary>
    Private Function ObteneridMoneda(ByVal moneda As String) As Integer
        Dim dtrow() As DataRow
        Dim dtMoneda As Integer = 0

        If moneda = "MXN" Then
            dtMoneda = 1
        Else
            Try
                dtrow = _dtMoneda.Select("mon_descripcion='" & EscaparTexto(moneda) & "'")
                If dtrow.Length > 0 Then
                    dtMoneda = dtrow(0).ItemArray(0)
                Else
                    dtMoneda = 1
                End If
            Catch ex As Exception
                _strMensajeDeError = "El tipo de Moneda especificada: " & moneda & " no existe "
            End Try
        End If


        Return dtMoneda
    End Function

    ''' <summary>
    ''' A receptor RFC not in the cache triggers a client insert built from the parsed Receptor and
    ''' Domicilio tables. A result of 0 here is what makes Importar reject the invoice.
    ''' </summary>
    Private Function ObteneridCliente(ByVal rfc As String) As Integer
        Dim dtrow() As DataRow
        Dim dtClienteID As Integer = 0

        Try
            dtrow = _dtclientes.Select("cli_rfc='" & EscaparTexto(rfc) & "'")
            If dtrow.Length > 0 Then
                dtClienteID = dtrow(0).ItemArray(0)
            Else
                dtClienteID = InsertaCliente(Propiedad_XML.Tables("Receptor"), Propiedad_XML.Tables("Domicilio"))
            End If

        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return dtClienteID
    End Function

    ''' <summary>
    ''' Unknown units fall back to ID 1 rather than being inserted; the result only feeds new
    ''' product rows in InsertarProducto.
    ''' </summary>
    Private Function ObteneridUnidaMedida(ByVal unidad As String) As Integer
        Dim dtrow() As DataRow
        Dim dtUnidadID As Integer = 0

        Try
            dtrow = _dtUnidadMedida.Select("um_descripcion='" & EscaparTexto(unidad) & "'")
            If dtrow.Length > 0 Then
                dtUnidadID = dtrow(0).ItemArray(0)
            Else
                dtUnidadID = 1
            End If
        Catch ex As Exception
            _strMensajeDeError = "Esta Unidad no existe en el catálogo de datos"
        End Try

        Return dtUnidadID
    End Function

    ''' <summary>
    ''' Receives a table already filtered to the concepts with the given description and uses only
    ''' its first row. The product code (noIdentificacion) decides existence: an existing code
    ''' returns that product's ID without checking its description. A new product stores
    ''' valorUnitario as cost, importe as price, and 1 for utility, type and supplier.
    ''' </summary>
    Private Function InsertarProducto(ByVal Concepto As DataTable) As Integer
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim Existe As DataTable
        Dim ProductoID As Integer = 0

        Dim producto_descripcion As String = Concepto(0)("descripcion").ToString
        Dim codigo As String = Concepto(0)("noIdentificacion").ToString

        Existe = conector.consultar_tabla("Select * From cat_productos where prod_codigo='" & EscaparTexto(codigo) & "'")

        If Existe.Rows.Count = 0 Then
            'no existe el codigo registrado se registran los datos
            Dim unidad = Me.ObteneridUnidaMedida(Concepto(0)("unidad").ToString)
            Dim tipo = 1
            Dim producto_costo As Double = CDbl(Concepto(0)("valorUnitario"))
            Dim producto_preio As Double = CDbl(Concepto(0)("importe"))
            Dim sql = "INSERT INTO cat_productos(prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)VALUES('" _
                & EscaparTexto(codigo) & "','" & EscaparTexto(producto_descripcion) & "'," & producto_costo & ",1," & producto_preio & "," & tipo & ",1," & unidad & ")"

            conector.ejecuta_sentencia(sql)

            ' The new ID is found by description, not code, in the reloaded catalog, so it matches
            ' the lookup key ObteneridProducto uses on the next call.
            If conector.mensaje_de_error = "" Then
                _dtProducto.Clear()
                _dtProducto = conector.consultar_tabla("SELECT * FROM cat_productos")
                Dim Lista() As DataRow = _dtProducto.Select("prod_descripcion='" & EscaparTexto(producto_descripcion) & "'")
                ProductoID = Lista(0).ItemArray(0)
            Else
                _strMensajeDeError = "No se puede insertar el producto a la tabla, el error: " & conector.mensaje_de_error
            End If
        Else
            Dim Lista() As DataRow = Existe.Select("prod_codigo='" & EscaparTexto(codigo) & "'")
            ProductoID = Lista(0).ItemArray(0)
        End If

        conector.Dispose()
        Return ProductoID

    End Function

    ''' <summary>
    ''' Resolves a concept's product by exact description. If none is cached, it inserts one when
    ''' the XML concepts carry noIdentificacion. It falls back to the PRODUCTO GENÉRICO row that
    ''' cargaDatos guarantees when the codes are absent or the insert yields 0; comparing an Integer
    ''' with Nothing is a test for 0.
    ''' </summary>
    Private Function ObteneridProducto(ByVal descripcion As String) As Integer
        Dim dtrow() As DataRow
        Dim dtProductoID As Integer = 0
        Try
            dtrow = _dtProducto.Select("prod_descripcion='" & EscaparTexto(descripcion) & "'")
            If dtrow.Length > 0 Then
                dtProductoID = dtrow(0).ItemArray(0)
            Else
                If Propiedad_XML.Tables("Concepto").Columns.Contains("noIdentificacion") Then
                    ' The DataView filter narrows the Concepto table to rows with this
                    ' description, so InsertarProducto reads the right concept's code, unit and
                    ' amounts even when the invoice has several concepts.
                    dtProductoID = InsertarProducto(New DataView(Propiedad_XML.Tables("Concepto"), "descripcion='" & EscaparTexto(descripcion) & "'", "", DataViewRowState.CurrentRows).ToTable())
                    If dtProductoID = Nothing Then
                        dtrow = _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'")
                        dtProductoID = dtrow(0).ItemArray(0)

                    End If

                Else
                    dtrow = _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'")
                    dtProductoID = dtrow(0).ItemArray(0)

                End If

            End If
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return dtProductoID
    End Function

    ''' <summary>
    ''' Creates a client from the first Receptor row and the first Domicilio row. Each address
    ''' column missing from the XML becomes an empty string, so partial addresses still insert. The
    ''' client gets tipopersona 1, payment method 1 and a placeholder email of '.'.
    ''' </summary>
    Private Function InsertaCliente(ByVal Receptor As DataTable, ByVal Domicilio As DataTable) As Integer
        Dim calle, colonia, municipio, estado, pais, rfc_receptor, cp, nombre_receptor As String
        Dim realcodigo As Integer = 0
        Dim UltimoID As Integer = 0
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        rfc_receptor = Receptor(0).Item("rfc").ToString
        nombre_receptor = Receptor(0).Item("nombre").ToString

        If Domicilio.Columns.Contains("calle") Then
            calle = Domicilio(0).Item("calle").ToString
        Else
            calle = ""
        End If

        If Domicilio.Columns.Contains("colonia") Then
            colonia = Domicilio(0).Item("colonia").ToString
        Else
            colonia = ""
        End If

        If Domicilio.Columns.Contains("municipio") Then
            municipio = Domicilio(0).Item("municipio").ToString
        Else
            municipio = ""
        End If

        If Domicilio.Columns.Contains("estado") Then
            estado = Domicilio(0).Item("estado").ToString
        Else
            estado = ""
        End If

        If Domicilio.Columns.Contains("pais") Then
            ' Domicilio must have at least one row whenever any of these columns exists, otherwise
            ' indexing row 0 throws and ObteneridCliente catches it.
            pais = Domicilio.Rows(0)("pais").ToString
        Else
            pais = ""
        End If

        If Domicilio.Columns.Contains("codigoPostal") Then
            cp = Domicilio(0).Item("codigoPostal").ToString
        Else
            cp = ""
        End If

        Dim renglon As DataRow
        ' The new client code is the current maximum plus one, zero-padded to five digits: a
        ' maximum of 41 gives "00042", and an empty table (NULL maximum) leaves realcodigo at 0
        ' and gives "00001".
        Dim sql As String = "SELECT MAX(cli_codigo) AS Codigo From cat_clientes;"
        renglon = conector.obtener_renglon(sql)
        If Not IsDBNull(renglon("Codigo")) Then realcodigo = renglon("Codigo")

        Dim cliente As String = "INSERT INTO cat_clientes(cli_codigo,cli_tipopersonaID,cli_razonsocial,cli_rfc,cli_calle,cli_colonia,cli_municipio,cli_estado,cli_pais,cli_CP,cli_metodopagoID,cli_correo)VALUES('" _
            & (realcodigo + 1).ToString("00000") & "',1,'" & EscaparTexto(nombre_receptor) & "','" & EscaparTexto(rfc_receptor) & "','" & EscaparTexto(calle) & "','" & EscaparTexto(colonia) & "','" & EscaparTexto(municipio) _
            & "','" & EscaparTexto(estado) & "','" & EscaparTexto(pais) & "','" & EscaparTexto(cp) & "',1,'.'); "

        conector.ejecuta_sentencia(cliente)

        If conector.mensaje_de_error = "" Then
            ' The generated code is the only key known to this method, so the identity column is
            ' read back by that code before the cache is reloaded.
            renglon = conector.obtener_renglon("Select cli_ID as ID from cat_clientes where cli_codigo='" & (realcodigo + 1).ToString("00000") & "'")
            UltimoID = renglon("ID")
            _dtclientes.Clear()
            _dtclientes = conector.consultar_tabla("SELECT * FROM cat_clientes")
        Else
            _strMensajeDeError = "No se puede insertar el cliente a la tabla, el error: " & conector.mensaje_de_error
        End If
        conector.Dispose()

        Return UltimoID
    End Function

    Private Sub CargarArchivosXML(ByVal xml As String)
        LeerXML.ReadXml(xml)
    End Sub

    ''' <summary>
    ''' Public so callers can reload every catalog cache. It also guarantees the PRODUCTO GENÉRICO
    ''' row (code 00001) that ObteneridProducto falls back to, inserting it and re-reading the
    ''' product table if absent.
    ''' </summary>
    Public Sub cargaDatos()
        'cargar las tablas de los catálogos
        Dim conectorx As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        _dtclientes = conectorx.consultar_tabla("Select * from cat_clientes")
        _dtUnidadMedida = conectorx.consultar_tabla("Select * from cat_unidadmedida")
        _dtcondicionPago = conectorx.consultar_tabla("Select * from cat_condicionespago")
        _dtmetoPago = conectorx.consultar_tabla("Select * from cat_metodopago")
        _dtTipoComprobante = conectorx.consultar_tabla("Select * from cat_tipocomprobante")
        _dtClasificacion = conectorx.consultar_tabla("Select * from cat_clasificacion")
        _dtbanco = conectorx.consultar_tabla("Select * from cat_bancos")
        _dtMoneda = conectorx.consultar_tabla("Select * from cat_monedas")
        _dtProducto = conectorx.consultar_tabla("Select * From cat_productos")
        If _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'").Length = 0 Then
            conectorx.ejecuta_sentencia("INSERT INTO cat_productos(prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)VALUES('00001','PRODUCTO GENÉRICO',1,1,1,1,1,1)")
            _dtProducto = conectorx.consultar_tabla("Select * From cat_productos")
        End If
        conectorx.Dispose()

    End Sub

    ''' <summary>
    ''' Processes the single invoice loaded by the constructor. Values are inserted as concatenated
    ''' literals, and numbers use their default string conversion.
    ''' </summary>
    Public Sub Importar()

        Dim consultamysql As New ArrayList

        Dim cantidad As Double
        Dim concepto As String
        Dim descuento As Double

        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim estatus As Integer
        Dim renglon As DataRow
        Dim fecha, folio, formadePago As String
        Dim clasificacionID, ClienteId, metodoPagoID, monedaID, comprobanteID As Integer
        Dim importe, ieps, retencion_isr, iva, retencion_iva As Double
        Dim sql As String = ""
        iva = 0
        Dim localidad, metodo_pago, moneda_xml, nombre_emisor, rfc_receptor, serie, sql_factura As String
        Dim subtotal, tasaIeps As Double
        Dim tasaIva As Double = 0
        tasaIeps = 0
        ieps = 0
        retencion_iva = 0
        retencion_isr = 0
        Dim tipocambio As Double
        Dim tipo_comprodante As String
        Dim total As Double
        Dim totalconfigurado, unidad, uuid As String
        Dim valor_unitario, version As Double
        Dim xml As String
        Dim ProductoID As Integer
        Dim retenciones As DataTable
        Dim traslados As DataTable

        ' Serie and folio are optional CFDI attributes, so a missing column becomes an empty
        ' string rather than an error; the duplicate check and the header insert then use that
        ' empty value.
        If Propiedad_XML.Tables("Comprobante").Columns.Contains("serie") Then
            serie = Propiedad_XML.Tables("Comprobante").Rows(0)("serie").ToString
        Else
            serie = ""
        End If

        If Propiedad_XML.Tables("Comprobante").Columns.Contains("folio") Then
            folio = Propiedad_XML.Tables("Comprobante").Rows(0)("folio").ToString
        Else
            folio = ""
        End If

        uuid = Propiedad_XML.Tables("TimbreFiscalDigital").Rows(0)("UUID").ToString
        ' An invoice counts as already imported only when serie, folio and UUID all match an
        ' existing top_cfd row; only then is the whole import skipped.
        sql_factura = "SELECT * FROM top_cfd where cfdi_serie='" & EscaparTexto(serie) & "' AND cfdi_folio='" & EscaparTexto(folio) & "' AND cfdi_uuid='" & EscaparTexto(uuid) & "'"
        renglon = conector.obtener_renglon(sql_factura)
        ' The check reads the owning table of the returned row, so an empty table means no
        ' matching invoice was found.
        If renglon.Table.Rows.Count = 0 Then
            version = Propiedad_XML.Tables("Comprobante").Rows(0)("version")
            nombre_emisor = Propiedad_XML.Tables("Emisor").Rows(0)("nombre").ToString
            fecha = Propiedad_XML.Tables("Comprobante").Rows(0)("fecha").ToString
            formadePago = Propiedad_XML.Tables("Comprobante").Rows(0)("formaDePago").ToString
            subtotal = Propiedad_XML.Tables("Comprobante").Rows(0)("subTotal")

            If Propiedad_XML.Tables("Comprobante").Columns.Contains("descuento") Then
                If IsDBNull(Propiedad_XML.Tables("Comprobante").Rows(0)("descuento")) Then
                    descuento = 0
                Else
                    descuento = Propiedad_XML.Tables("Comprobante").Rows(0)("descuento")
                End If
            Else
                descuento = 0
            End If

            ' Without a TipoCambio attribute the exchange rate is stored as 1, the same default
            ' applied to unknown currencies in ObteneridMoneda.
            If Propiedad_XML.Tables("Comprobante").Columns.Contains("TipoCambio") Then
                tipocambio = Propiedad_XML.Tables("Comprobante").Rows(0)("TipoCambio")
            Else
                tipocambio = 1
            End If

            total = Propiedad_XML.Tables("Comprobante").Rows(0)("total")
            moneda_xml = Propiedad_XML.Tables("Comprobante").Rows(0)("Moneda").ToString

            tipo_comprodante = Propiedad_XML.Tables("Comprobante").Rows(0)("tipoDeComprobante").ToString
            metodo_pago = Propiedad_XML.Tables("Comprobante").Rows(0)("metodoDePago").ToString
            localidad = Propiedad_XML.Tables("Comprobante").Rows(0)("LugarExpedicion").ToString
            rfc_receptor = Propiedad_XML.Tables("Receptor").Rows(0)("rfc").ToString
            ' The order here matters only for MensajeDeError: each failing helper overwrites it,
            ' so the client lookup's message, which comes last, wins when several fail.
            metodoPagoID = Me.ObtenerMetodoDePago(metodo_pago)
            comprobanteID = Me.ObtenerTipoComprobante(tipo_comprodante)
            clasificacionID = ObtenerClasificacion(Me.RutaDeXML)
            monedaID = ObteneridMoneda(moneda_xml)
            xml = ConvertirXMLtoString(Me.RutaDeXML)
            ClienteId = ObteneridCliente(rfc_receptor)
            ' The total is formatted with 10 integer and 6 decimal digits, such as 1234.5 becoming
            ' 0000001234.500000, before being sent as the tt parameter to the status service.
            totalconfigurado = AgregarCeros(total, 10, 6)
            estatus = Consulta(Propiedad_XML.Tables("Emisor").Rows(0)("rfc").ToString, Propiedad_XML.Tables("Receptor").Rows(0)("rfc").ToString, totalconfigurado, uuid)

            sql = "INSERT INTO top_cfd(cfdi_serie,cfdi_folio,cfdi_fecha,cfdi_condicionID,cfdi_subtotal,cfdi_descuento,cfdi_motivodescuento,cfdi_total,cfdi_metodopagoID,cfdi_tipocomprobanteID,cfdi_estatus,cfdi_clasificacionID,cfdi_observacion,cfdi_version,cfdi_tipocambio,cfdi_monedaID,cfdi_archivoxml,cfdi_uuid,cfdi_clienteID,cfdi_empresaID,cfdi_usuarioID,cfdi_bancoID)VALUES('" _
                & EscaparTexto(serie) & "','" & EscaparTexto(folio) & "','" & EscaparTexto(fecha) & "',1," & subtotal & "," & descuento & ",''," _
                & total & "," & metodoPagoID & "," & comprobanteID & "," & estatus & "," & clasificacionID & ",''," _
                & version & "," & tipocambio & "," & monedaID & ",'" & EscaparTexto(xml) & "','" & EscaparTexto(uuid) & "'," _
                & ClienteId & "," & Empresa & ",1,1)"
            ' The header insert and SELECT @@IDENTITY are queued first because every concept
            ' statement below refers to @ID rather than to a known key.
            consultamysql.Add(sql)
            consultamysql.Add("SELECT @@IDENTITY")

            ' One top_conceptos statement is built per Concepto row. The document-level descuento
            ' is written unchanged on each concept row.
            For i As Integer = 0 To Propiedad_XML.Tables("Concepto").Rows.Count - 1
                cantidad = Propiedad_XML.Tables("Concepto").Rows(i)("cantidad")
                unidad = Propiedad_XML.Tables("Concepto").Rows(i)("unidad").ToString
                concepto = Propiedad_XML.Tables("Concepto").Rows(i)("descripcion").ToString
                valor_unitario = Propiedad_XML.Tables("Concepto").Rows(i)("valorUnitario")
                importe = Propiedad_XML.Tables("Concepto").Rows(i)("importe")
                ProductoID = ObteneridProducto(concepto)

                ' Retentions are read from the whole-document Retencion table and stored
                ' unprorated on each concept. With several IVA or ISR rows, the last one seen
                ' wins.
                If Not IsNothing(Propiedad_XML.Tables("Retencion")) Then
                    retenciones = Propiedad_XML.Tables("Retencion")
                    For j As Integer = 0 To retenciones.Rows.Count - 1
                        If retenciones(j)("impuesto").ToString = "IVA" Then
                            retencion_iva = retenciones(j)("importe")
                        ElseIf retenciones(j)("impuesto").ToString = "ISR" Then
                            retencion_isr = retenciones(j)("importe")
                        End If
                    Next
                End If

                If Not IsNothing(Propiedad_XML.Tables("Traslado")) Then
                    traslados = Propiedad_XML.Tables("Traslado")
                    For k As Integer = 0 To traslados.Rows.Count - 1
                        If traslados(k)("impuesto").ToString = "IVA" Then
                            tasaIva = traslados(k)("tasa")
                            ' Each transferred tax is spread over concepts in proportion to their
                            ' share of the subtotal. For example, an IVA importe of 160 with
                            ' subtotal 1000 gives a concept of importe 250 an IVA of 160 × 250 /
                            ' 1000 = 40. A zero subtotal yields 0 instead of dividing by zero.
                            iva = If(subtotal <> 0, CDbl(traslados(k)("importe")) * importe / subtotal, 0)
                        ElseIf traslados(k)("impuesto").ToString = "IEPS" Then
                            tasaIeps = traslados(k)("tasa")
                            ieps = If(subtotal <> 0, CDbl(traslados(k)("importe")) * importe / subtotal, 0)
                        End If
                    Next
                End If

                sql = "INSERT INTO top_conceptos(det_cfdiID,det_productoID,det_cantidad,det_valorunitario,det_importe,det_descuento,det_tasaiva,det_importeiva,det_tasaieps,det_importeieps,det_tasaivaret,det_importeivaret)VALUES(@ID," _
                    & ProductoID & "," & cantidad & "," & valor_unitario & "," & importe & "," & descuento & "," _
                    & tasaIva & "," & iva & "," & tasaIeps & "," & ieps & ",0," & retencion_iva & ")"
                consultamysql.Add(sql)
            Next

            ' A client ID of 0 means the receptor could not be found or inserted, so the batch is
            ' not sent at all and the invoice is counted as bad.
            If ClienteId <> 0 Then conector.ejecuta_transaccion_id(consultamysql)
            If ClienteId = 0 Then
                _contador_Malo += 1
            ElseIf conector.mensaje_de_error <> "" Then
                _strMensajeDeError = conector.mensaje_de_error
                _contador_Malo += 1
            Else
                _Contador_Correcto += 1
            End If
            _contado_Total += 1
        Else
            ' Duplicates change only the message, not the counters.
            _strMensajeDeError = "Este factura ya existe en la base de Datos"
        End If
        conector.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the file as an XmlDocument and returns its InnerXml, which Importar stores in
    ''' cfdi_archivoxml and ObtenerClasificacion searches. A path that does not exist yields an
    ''' empty string rather than an exception; a malformed file still throws from Load.
    ''' </summary>
    Public Function ConvertirXMLtoString(ByVal Ruta_xml As String) As String
        If File.Exists(Ruta_xml) Then
            Dim respuesta As String
            Dim menStream As New MemoryStream
            Dim xmlDoc As New System.Xml.XmlTextWriter(menStream, Encoding.UTF8)
            Dim xDocument As New XmlDocument

            'Abre el archivo en la memoria
            xDocument.Load(Ruta_xml)

            'lo lee como cadena
            Dim valor As String = xDocument.InnerXml.ToString

            ' Encoding to UTF-8 and decoding again returns the same text; the result is the
            ' InnerXml string as read.
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(valor)
            respuesta = Encoding.UTF8.GetString(bytes)

            menStream.Dispose() : xDocument = Nothing
            menStream = Nothing
            xmlDoc = Nothing
            System.GC.Collect()


            Return respuesta
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Builds a custom numeric format with the given counts of zeros on each side: with 10 and 6 it
    ''' becomes {0:0000000000.000000}. The integer part is padded to at least ten digits and the
    ''' decimals are fixed at six. The decimal separator follows the current culture.
    ''' </summary>
    Private Function AgregarCeros(ByVal total As Double, ByVal cantidad As Integer, ByVal cantidad_derecha As Integer) As String

        Dim cadena As String = ""
        Dim suma As String = ""
        For k As Integer = 1 To cantidad
            cadena = cadena & "0"
        Next
        For p As Integer = 1 To cantidad_derecha
            suma = suma & "0"
        Next
        Dim format As String = String.Format("{{0:{0}.{1}}}", cadena, suma)
        Dim cantidad_total As String = String.Format(format, total)

        Return cantidad_total
    End Function

    ''' <summary>
    ''' Sends the issuer RFC, receiver RFC, formatted total and UUID as a query string to
    ''' ConsultaCFDIService. It maps the returned Estado to the cfdi_estatus code: Vigente 1,
    ''' Cancelado 0, anything else -1. A failure of the service call is not caught here, so it
    ''' propagates out of Importar.
    ''' </summary>
    Private Function Consulta(ByVal rfc_emisor As String, ByVal rfc_receptor As String, ByVal total As String, ByVal uuid As String) As Integer
        Dim respuesta As Integer
        Using svc As New VerificaSAT.ConsultaCFDIService
            Dim expression As String = String.Concat("?re=", rfc_emisor, "&rr=", rfc_receptor, "&tt=", total, "&id=", uuid)
            Dim acuse As VerificaSAT.Acuse = svc.Consulta(expression)
            Select Case acuse.Estado
                Case "Vigente"
                    respuesta = 1
                Case "Cancelado"
                    respuesta = 0
                Case Else
                    respuesta = -1
            End Select
        End Using

        Return respuesta
    End Function

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no unmanaged resources, and every connector is disposed inside the
        ' method that created it. Disposal only sets this flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
