''' <summary>
''' Imports a supplier's electronic invoice XML as a purchase provision by turning it into an
''' ordered list of SQL statements that run together in one transaction. agregarXMLProvision drives
''' the flow. It reads the XML into a DataSet and rejects duplicates through ObtenerProvisionBD. It
''' then resolves payment condition, payment method, currency, supplier and product IDs through the
''' obtener* helpers. Finally it queues the header, concept lines and local taxes with
''' agrega_encabezado, agregar_concepto and agregar_impuestoLocal, and guardar_comprobante runs
''' them. Catalog lookups search DataTables loaded once by the constructor; unknown entries are
''' inserted into both the database and those cached tables. Most failures are recorded in
''' MensajeDeError rather than thrown, and several lookups fall back to ID 1.
''' </summary>
Public Class clsEntradas : Implements IDisposable
    Private _estaLleno As Boolean
    Private _strMensajeDeError As String
    Private _strXML As String
    Private _strCadenaOriginal As String
    Private _colSentencias As New ArrayList
    Private _publicad As String = "<A href=""http://www.proveedor.example"" class=""auto-style2""><span class=""auto-style3"">La Mejor Solución de Facturación Electrónica de Escritorio.</span></A>"
    Private _guardarProveedor As Boolean = False
    Private _guardarProductos As Boolean = False
    Private _detallesProveedor As Boolean = False
    Private _detallesProducto As Boolean = False
    ''' <summary>
    ''' Defaults to 1. agregarXMLProvision overwrites it, and it is passed as text to clsProveedor
    ''' when a new supplier is stored.
    ''' </summary>
    Private _empresaID As Integer = 1
    ''' <summary>
    ''' IDs resolved for the current XML by agregarXMLProvision. condicionID is also read by
    ''' obtenerProveedorID, so the payment condition must be resolved before the supplier.
    ''' tipoComprobanteID is never reassigned in this class and stays 1.
    ''' </summary>
    Private condicionID As Integer = 1
    Private metodoID As Integer = 1
    Private tipoComprobanteID As Integer = 1
    Private monedaID As Integer = 1
    ''' <summary>
    ''' Read from application settings when the instance is created; agregarXMLProvision replaces a
    ''' zero or negative value with 1 before building the header.
    ''' </summary>
    Private usuarioID As Integer = My.Settings.UsuarioID
    Private provID As Integer = 1
    ''' <summary>
    ''' Filled from the XML's NumCtaPago attribute and only used to prefill the supplier dialog, so
    ''' it must be set before obtenerProveedorID runs.
    ''' </summary>
    Private numCtaPago As String = ""
    ''' <summary>
    ''' Catalog caches filled by the constructor. The lookup helpers search them with
    ''' DataTable.Select and append the rows they insert, so one instance sees its own additions
    ''' without querying again.
    ''' </summary>
    Private _dtbCondicionesDePago As DataTable
    Private _dtbMetodosDePago As DataTable
    Private _dtbMonedas As DataTable
    Private _dtbProductos As DataTable
    Private _dtbProovedores As DataTable
    Private _dtbUnidades As DataTable
    ''' <summary>
    ''' Stored as its integer value in ent_clasificacionID; agregarXMLProvision always passes
    ''' factura.
    ''' </summary>
    Public Enum clasificacion_comprobante
        factura = 1
        nota_de_credito = 2
        nota_de_debito = 3
        recibo_de_honorarios = 4
        carta_porte = 5
        recibo_de_arrendamiento = 6
        recibo_de_nomina = 7
        contrato_contructor = 8
    End Enum
    'Getters y Setters para las propiedades
    Public ReadOnly Property MensajeDeError As String
        Get
            ' Holds the latest error text. Each failure overwrites the previous one instead of
            ' accumulating, and guardar_comprobante replaces it with the connector's message after
            ' every save.
            Return _strMensajeDeError
        End Get
    End Property
    Public Property EmpresaID As Integer
        Get
            Return _empresaID
        End Get
        Set(value As Integer)
            _empresaID = value
        End Set
    End Property

    ''' <summary>
    ''' When False, a supplier RFC not found in the database resolves to ID 1 instead of being
    ''' inserted.
    ''' </summary>
    Public Property GuardarProveedor As Boolean
        Get
            Return _guardarProveedor
        End Get
        Set(value As Boolean)
            _guardarProveedor = value
        End Set
    End Property

    ''' <summary>
    ''' When False, a concept whose supplier code is unknown resolves to product ID 1 instead of
    ''' creating a product.
    ''' </summary>
    Public Property GuardarProductos As Boolean
        Get
            Return _guardarProductos
        End Get
        Set(value As Boolean)
            _guardarProductos = value
        End Set
    End Property

    ''' <summary>
    ''' Only takes effect when GuardarProveedor is True. A new supplier is then entered through a
    ''' prefilled frmProveedorNuevo dialog instead of being inserted directly.
    ''' </summary>
    Public Property MostrarDetallesProveedor As Boolean
        Get
            Return _detallesProveedor
        End Get
        Set(value As Boolean)
            _detallesProveedor = value
        End Set
    End Property

    ''' <summary>
    ''' Only takes effect when GuardarProductos is True. A new product is then entered through a
    ''' prefilled frmProductoNuevo dialog instead of being inserted directly.
    ''' </summary>
    Public Property MostrarDetallesProductos As Boolean
        Get
            Return _detallesProducto
        End Get
        Set(value As Boolean)
            _detallesProducto = value
        End Set
    End Property

    'Constructores
    Public Sub New()
        'Cargar los catálogos
        Dim objConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' Each catalog is read once per instance over a single connection. The lookup helpers
        ' later rely on column 0 being the ID and on the column order matching the positional
        ' values they pass to Rows.Add.
        _dtbCondicionesDePago = objConector.consultar_tabla("SELECT * FROM cat_condicionespago")
        _dtbMetodosDePago = objConector.consultar_tabla("SELECT * FROM cat_metodopago")
        _dtbMonedas = objConector.consultar_tabla("SELECT * FROM cat_monedas")
        _dtbUnidades = objConector.consultar_tabla("SELECT * FROM cat_unidadmedida")
        objConector.Dispose()
    End Sub

    ''' <summary>
    ''' Maps a payment-condition description to its ID, and empty text gives 1 without a lookup.
    ''' Otherwise the cached table is searched, with quotes doubled for the Select filter. If there
    ''' is no match, the new ID is the database MAX(cond_ID) plus one; for example, a maximum of 7
    ''' gives 8. That row is inserted in the database and the cache, and the new ID is returned. An
    ''' exception leaves the result at 0 and stores its message.
    ''' </summary>
    Private Function obtenerCondicionDePagoID(descripcion As String) As Integer
        Dim strSentencia As String = ""
        Dim objConector As clsConectorBD.clsConectorBD
        Dim dtrCondiDePago As DataRow()
        Dim nuevoID As Integer
        Dim lngID As Integer = 0
        If descripcion = "" Then
            lngID = 1
        Else
            Try
                'Buscaremos la condicion de pago
                dtrCondiDePago = _dtbCondicionesDePago.Select("cond_descripcion='" + descripcion.Replace("'", "''") + "'")
                ' A miss triggers a database write, and matching is on the exact description text,
                ' so a differently worded description creates a new catalog entry.
                If dtrCondiDePago.Length = 0 Then
                    objConector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    strSentencia = objConector.ejecutar_escalar("SELECT MAX(cond_ID) FROM cat_condicionespago")
                    'Si no existe se guardará en la tabla el objeto y calcularemos el nuevo id
                    nuevoID = CType(strSentencia, Integer) + 1
                    ' New condition rows get an empty code, zero days and active status; the same
                    ' values are mirrored into the cache below.
                    strSentencia = "INSERT INTO cat_condicionespago (cond_ID, cond_codigo, cond_descripcion, cond_dias, cond_estatus) VALUES(" + nuevoID.ToString + ", '', '" + descripcion.Replace("'", "''") + "', 0, True);"
                    'Ejecutamos la sentencia
                    objConector.ejecutar_escalar(strSentencia)
                    ' A failed INSERT only sets the message. The row is still added to the cache
                    ' and the new ID is still returned.
                    If objConector.mensaje_de_error <> "" Then
                        _strMensajeDeError = "Error al insertar en catálogos: " + objConector.mensaje_de_error
                    End If
                    'Insertamos la registro en la tabla
                    _dtbCondicionesDePago.Rows.Add(nuevoID.ToString, "", descripcion, "0", "True")
                    lngID = nuevoID
                    'Cerramos la conexión
                    objConector.Dispose()
                Else
                    'Obtenemos el ID
                    strSentencia = dtrCondiDePago(0).ItemArray(0).ToString
                    ' The ID is taken from column 0 of the first matching row.
                    lngID = CType(strSentencia, Integer)
                End If
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        End If
        Return lngID
    End Function

    ''' <summary>
    ''' Same lookup-or-insert scheme for payment methods, keyed on met_descripcion. Only the exact
    ''' text No identificado maps straight to 1; an empty description is looked up and, if absent,
    ''' inserted like any other. New methods get met_numoblig False and active status, and an
    ''' exception returns 0.
    ''' </summary>
    Private Function obtenerMetodoDePagoID(descripcion As String) As Integer
        Dim strSentencia As String = ""
        Dim objConector As clsConectorBD.clsConectorBD
        Dim dtrMetodoDePago As DataRow()
        Dim nuevoID As Integer
        Dim lngID As Integer = 0
        If descripcion = "No identificado" Then
            lngID = 1
        Else
            Try
                'Buscaremos el metodo de pago
                dtrMetodoDePago = _dtbMetodosDePago.Select("met_descripcion='" + descripcion.Replace("'", "''") + "'")
                If dtrMetodoDePago.Length = 0 Then
                    objConector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    strSentencia = objConector.ejecutar_escalar("SELECT MAX(met_ID) FROM cat_metodopago")
                    'Si no existe se guardará en la tabla el objeto y calcularemos el nuevo id
                    nuevoID = CType(strSentencia, Integer) + 1
                    strSentencia = "INSERT INTO cat_metodopago (met_ID, met_descripcion, met_numoblig, met_estatus) VALUES(" + nuevoID.ToString + ",'" + descripcion.Replace("'", "''") + "', False, True);"
                    'Ejecutamos la sentencia
                    objConector.ejecutar_escalar(strSentencia)
                    If objConector.mensaje_de_error <> "" Then
                        _strMensajeDeError = "Error al insertar en catálogos: " + objConector.mensaje_de_error
                    End If
                    'Insertamos la registro en la tabla
                    _dtbMetodosDePago.Rows.Add(nuevoID.ToString, descripcion, "False", "True")
                    lngID = nuevoID
                    'Cerramos la conexión
                    objConector.Dispose()
                Else
                    'Obtenemos el ID
                    strSentencia = dtrMetodoDePago(0).ItemArray(0).ToString
                    lngID = CType(strSentencia, Integer)
                End If
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        End If
        Return lngID
    End Function

    ''' <summary>
    ''' Same scheme for currencies. Empty text maps to 1, new currencies are stored with an exchange
    ''' rate of 1 and active status, and an exception returns 0.
    ''' </summary>
    Private Function obtenerMonedasID(descripcion As String) As Integer
        Dim strSentencia As String = ""
        Dim objConector As clsConectorBD.clsConectorBD
        Dim dtrMonedas As DataRow()
        Dim nuevoID As Integer
        Dim lngID As Integer = 0
        If descripcion = "" Then
            lngID = 1
        Else
            Try
                'Buscaremos la moneda
                dtrMonedas = _dtbMonedas.Select("mon_descripcion='" + descripcion.Replace("'", "''") + "'")
                If dtrMonedas.Length = 0 Then
                    objConector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    strSentencia = objConector.ejecutar_escalar("SELECT MAX(mon_ID) FROM cat_monedas")
                    'Si no existe se guardará en la tabla el objeto y calcularemos el nuevo id
                    nuevoID = CType(strSentencia, Integer) + 1
                    strSentencia = "INSERT INTO cat_monedas (mon_ID, mon_descripcion, mon_tipocambio, mon_estatus) VALUES(" + nuevoID.ToString + ",'" + descripcion.Replace("'", "''") + "','1', True);"
                    'Ejecutamos la sentencia
                    objConector.ejecutar_escalar(strSentencia)
                    If objConector.mensaje_de_error <> "" Then
                        _strMensajeDeError = "Error al insertar en catálogos: " + objConector.mensaje_de_error
                    End If
                    'Insertamos la registro en la tabla
                    _dtbMonedas.Rows.Add(nuevoID.ToString, descripcion, "1", "True")
                    lngID = nuevoID
                    'Cerramos la conexión
                    objConector.Dispose()
                Else
                    'Obtenemos el ID
                    strSentencia = dtrMonedas(0).ItemArray(0).ToString
                    lngID = CType(strSentencia, Integer)
                End If
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        End If
        Return lngID
    End Function

    ''' <summary>
    ''' Resolves the issuing supplier's ID, and the RFC literal in the first test maps to 1
    ''' directly. Otherwise clsProveedor looks up the RFC, where 0 means not found, and a known
    ''' supplier returns its ID. An unknown one becomes 1 unless GuardarProveedor is set. In that
    ''' case it is created from the first row of the DomicilioFiscal table, either through the
    ''' dialog or through insertar_proveedor. proveedorID starts at 1, so a cancelled dialog or an
    ''' exception also yields 1.
    ''' </summary>
    Private Function obtenerProveedorID(rfcProv As String, nombreProv As String, dtbDom As DataTable) As Integer
        Dim lngId As Integer = 0
        Dim proveedorID As Integer = 1
        If rfcProv = "XAXX010101000" Then
            proveedorID = 1
        Else
            Try
                Dim objProveedor As New clsProveedor
                lngId = objProveedor.obtenerProveedorID(rfcProv)
                If lngId = 0 Then
                    If _guardarProveedor Then
                        objProveedor.EmpresaID = _empresaID.ToString
                        'Guardaremos el proveedor, obtenemos calle y número
                        Dim strCalle As String = ""
                        Dim strNoExt As String = ""
                        Dim strNoInt As String = ""
                        Dim strColonia As String = ""
                        Dim strLocalidad As String = ""
                        Dim strMunicipio As String = ""
                        Dim strEstado As String = ""
                        Dim strPais As String = ""
                        Dim StrCP As String = ""
                        Dim strDesc As String = ""
                        ' Each address part is read only when the XML supplied that attribute;
                        ' absent ones stay empty. If dtbDom is Nothing, the exception is caught
                        ' and the result stays 1.
                        If dtbDom.Columns.Contains("calle") Then strCalle = dtbDom(0)("calle").ToString
                        If dtbDom.Columns.Contains("noExterior") Then strNoExt = dtbDom(0)("noExterior").ToString
                        If dtbDom.Columns.Contains("noInterior") Then strNoInt = dtbDom(0)("noInterior").ToString
                        If dtbDom.Columns.Contains("colonia") Then strColonia = dtbDom(0)("colonia").ToString
                        If dtbDom.Columns.Contains("localidad") Then strLocalidad = dtbDom(0)("localidad").ToString
                        If dtbDom.Columns.Contains("municipio") Then strMunicipio = dtbDom(0)("municipio").ToString
                        If dtbDom.Columns.Contains("estado") Then strEstado = dtbDom(0)("estado").ToString
                        If dtbDom.Columns.Contains("pais") Then strPais = dtbDom(0)("pais").ToString
                        If dtbDom.Columns.Contains("codigoPostal") Then StrCP = dtbDom(0)("codigoPostal").ToString
                        ' Dialog path: the fields are prefilled from the XML, numCtaPago and a
                        ' generated code, and the ID is taken from the form only on OK.
                        If _detallesProveedor Then
                            Dim frmProveedor As New frmProveedorNuevo
                            'Cargamos los datos por defecto
                            'Código
                            frmProveedor.txtCodigoProveedor.Text = objProveedor.generar_codigo()
                            'Calle
                            frmProveedor.txtCalle.Text = strCalle
                            'Codigo Postal
                            frmProveedor.txtCP.Text = StrCP
                            'txtNoExt
                            frmProveedor.txtNoExt.Text = strNoExt
                            'NoInt
                            frmProveedor.txtNoInt.Text = strNoInt
                            'Nombre
                            frmProveedor.txtNombre.Text = nombreProv
                            'numcta
                            frmProveedor.txtNumCtaPago.Text = numCtaPago
                            'Colonia
                            frmProveedor.cbxColonia.Text = strColonia
                            'Estado
                            frmProveedor.cbxEstado.Text = strEstado
                            'Localidad
                            frmProveedor.cbxLocalidad.Text = strLocalidad
                            'Municipio
                            frmProveedor.cbxMunicipio.Text = strMunicipio
                            'Pais
                            frmProveedor.txtPais.Text = strPais
                            'RFC
                            frmProveedor.txtRFC.Text = rfcProv
                            'Metodo De pago
                            frmProveedor.cbxMetodoPago.SelectedValue = condicionID
                            ' Any result other than OK leaves proveedorID at 1.
                            If frmProveedor.ShowDialog() = DialogResult.OK Then
                                proveedorID = CInt(frmProveedor.IDProveedor)
                            End If
                        Else
                            ' Direct path: strDesc and the four empty strings go in as blank
                            ' values, and condicionID is the last argument.
                            proveedorID = CInt(objProveedor.insertar_proveedor(rfcProv, nombreProv, strCalle, strNoExt, strNoInt, strDesc, strColonia, strLocalidad, strMunicipio, strEstado, strPais, StrCP, "", "", "", "", condicionID))
                        End If
                        ' Checked after either path, so a message left in clsProveedor by the
                        ' dialog path is reported too.
                        If objProveedor.mensajeDeError <> "" Then _strMensajeDeError = "Error al insertar proveedor: " + objProveedor.mensajeDeError
                    Else
                        proveedorID = 1
                    End If
                Else
                    proveedorID = lngId
                End If
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        End If
        Return proveedorID
    End Function

    ''' <summary>
    ''' Resolves a concept's product through its supplier code noIdentificacion, and an empty
    ''' description returns 1 immediately. A lookup result of empty or 0 means unknown. An unknown
    ''' product returns 1 unless GuardarProductos is set; then the unit is resolved first and the
    ''' product is created through the dialog or insertarProductoProveedor. On exception the
    ''' function ends without a Return and yields 0, which agregar_concepto turns into 1.
    ''' </summary>
    Private Function obtenerProductoID(cantidad As String, unidad As String, noIdentificacion As String, descripcion As String,
                                       valorUnitario As String, importe As String) As Integer
        Dim strID As String = ""
        If descripcion = "" Then
            Return 1
        End If
        Try
            Dim clsProducts As New clsProductos
            strID = clsProducts.obtenerProductoIDProveedor(noIdentificacion)
            If strID = "" Or strID = "0" Then
                If _guardarProductos Then
                    Dim IDUnidad As Integer = 1
                    Dim intTipo As Integer = 1
                    ' The unit is resolved before the dialog opens, and may be inserted into
                    ' cat_unidadmedida, so cancelling the dialog does not undo that insert.
                    IDUnidad = obtenerUnidadDeMedidaID(unidad)
                    If _detallesProducto Then
                        Dim frmProducto As New frmProductoNuevo
                        frmProducto.txtCodigo.Text = clsProducts.generarCodigoProducto
                        frmProducto.txtCodigoProveedor.Text = noIdentificacion
                        frmProducto.txtDescripcion.Text = descripcion
                        frmProducto.cbxUnidad.SelectedValue = IDUnidad
                        frmProducto.txtCosto.Text = valorUnitario
                        frmProducto.txtPrecio.Text = valorUnitario
                        ' If the dialog is not accepted, control falls through to CInt(strID) with
                        ' strID still empty or 0. A value of 0 returns 0, while empty throws, is
                        ' caught and also returns 0.
                        If frmProducto.ShowDialog = DialogResult.OK Then
                            Return CInt(frmProducto._IDProducto)
                        End If
                    Else
                        ' The cost arguments are 0 and the unit value goes through CDbl, so an
                        ' empty or non-numeric valorUnitario throws and ends in the catch.
                        strID = clsProducts.insertarProductoProveedor("", noIdentificacion, descripcion, IDUnidad, 0, CDbl(valorUnitario), 0)
                        ' Replaces any earlier error text with the clsProductos message, whatever
                        ' it holds.
                        _strMensajeDeError = clsProducts.mensajeDeError
                    End If
                Else
                    Return 1
                End If
            End If
            Return CInt(strID)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Imports one XML file as a provision for the given company. Nothing happens unless the file
    ''' exists and the Comprobante version attribute is exactly 3.2. Optional attributes keep the
    ''' defaults declared below when they are absent. The duplicate check runs before any catalog
    ''' lookup, because those lookups can insert rows. The saved XML is data.GetXml, the DataSet
    ''' serialized again, not the file's text. The header and concept amount conversions are outside
    ''' any Try, so non-numeric values throw to the caller.
    ''' </summary>
    Public Sub agregarXMLProvision(rutaXML As String, empresaID As Integer)
        _empresaID = empresaID
        ' Clearing first is required because guardar_comprobante assumes the header INSERT sits at
        ' index 0.
        _colSentencias.Clear()
        Dim v_Version As String = "3.2"
        Dim v_Serie As String = ""
        Dim v_Folio As String = ""
        Dim v_Fecha As String = ""
        Dim v_FormaPago As String = "Pago en una sola exhibición"
        Dim v_CondicionesPago As String = ""
        Dim v_MetodoPago As String = ""
        Dim v_TipoDeComprobante As String = ""
        Dim v_Subtotal As String = "0"
        Dim v_Total As String = "0"
        Dim v_Descuento As String = "0"
        Dim v_MotivoDescuento As String = ""
        Dim v_TipoCambio As String = "1"
        Dim v_Moneda As String = ""
        Dim v_uuid As String = ""
        Dim v_Proveedor As String = ""
        Dim data As New DataSet
        If IO.File.Exists(rutaXML) Then
            ' ReadXml with Auto infers one table per element name with its attributes as columns;
            ' only row 0 of Comprobante and of the issuer table are read below.
            data.ReadXml(rutaXML, XmlReadMode.Auto)
            ' Any other version exits silently, with no message and nothing queued.
            If data.Tables("Comprobante").Rows(0)("version").ToString = "3.2" Then
                Dim rowComprobante As DataRow = data.Tables("Comprobante").Rows(0)
                If data.Tables("Comprobante").Columns.Contains("serie") Then v_Serie = rowComprobante.Item("serie").ToString
                If data.Tables("Comprobante").Columns.Contains("folio") Then v_Folio = rowComprobante.Item("folio").ToString
                If data.Tables("Comprobante").Columns.Contains("fecha") Then v_Fecha = rowComprobante.Item("fecha").ToString
                If data.Tables("Comprobante").Columns.Contains("formaDePago") Then v_FormaPago = rowComprobante.Item("formaDePago").ToString
                If data.Tables("Comprobante").Columns.Contains("condicionesDePago") Then v_CondicionesPago = rowComprobante.Item("condicionesDePago").ToString
                If data.Tables("Comprobante").Columns.Contains("metodoDePago") Then v_MetodoPago = rowComprobante.Item("metodoDePago").ToString
                If data.Tables("Comprobante").Columns.Contains("tipoDeComprobante") Then v_TipoDeComprobante = rowComprobante.Item("tipoDeComprobante").ToString
                If data.Tables("Comprobante").Columns.Contains("subtotal") Then v_Subtotal = rowComprobante.Item("subtotal").ToString
                If data.Tables("Comprobante").Columns.Contains("total") Then v_Total = rowComprobante.Item("total").ToString
                If data.Tables("Comprobante").Columns.Contains("descuento") Then v_Descuento = rowComprobante.Item("descuento").ToString
                If data.Tables("Comprobante").Columns.Contains("motivoDescuento") Then v_MotivoDescuento = rowComprobante.Item("motivoDescuento").ToString
                If data.Tables("Comprobante").Columns.Contains("NumCtaPago") Then numCtaPago = rowComprobante.Item("NumCtaPago").ToString
                If data.Tables("Comprobante").Columns.Contains("moneda") Then v_Moneda = rowComprobante.Item("moneda").ToString
                If data.Tables("Comprobante").Columns.Contains("TipoCambio") Then v_TipoCambio = rowComprobante.Item("TipoCambio").ToString
                ' The stamp UUID is optional; without it ObtenerProvisionBD falls back to serie,
                ' folio, supplier and date.
                If data.Tables.Contains("TimbreFiscalDigital") Then
                    If data.Tables("TimbreFiscalDigital").Columns.Contains("UUID") Then v_uuid = data.Tables("TimbreFiscalDigital")(0)("UUID").ToString
                End If
                If data.Tables("emisor").Columns.Contains("rfc") Then v_Proveedor = data.Tables("emisor")(0)("rfc").ToString
                ' A non-empty result is an existing ent_ID, so the import stops with a message
                ' before any catalog or supplier writes.
                Dim yaExiste As String = ObtenerProvisionBD(v_uuid, v_Serie, v_Folio, v_Proveedor, v_Fecha)
                If yaExiste <> "" Then
                    _strMensajeDeError = "Ya existe esta provisión en su base de datos"
                    Exit Sub
                End If
                'Obtener los catálogos y ID independientes
                condicionID = obtenerCondicionDePagoID(v_CondicionesPago)
                ' condicionID, resolved on the line above, must be ready before
                ' obtenerProveedorID, which passes it to a new supplier.
                metodoID = obtenerMetodoDePagoID(v_MetodoPago)
                monedaID = obtenerMonedasID(v_Moneda)
                If usuarioID <= 0 Then
                    usuarioID = 1
                End If
                ' The supplier gets the emisor row's rfc and nombre plus the DomicilioFiscal
                ' table, which is Nothing when the XML has no such element.
                provID = obtenerProveedorID(data.Tables("emisor")(0)("rfc").ToString, data.Tables("emisor")(0)("nombre").ToString, data.Tables("DomicilioFiscal"))
                'Guardar el encabezado
                agrega_encabezado(CDbl(v_Version), empresaID, v_Serie, v_Folio, v_Fecha, provID, usuarioID, v_FormaPago, condicionID, metodoID, tipoComprobanteID,
                                   clsEntradas.clasificacion_comprobante.factura, 1, CType(v_Subtotal, Double), CType(v_Descuento, Double), "", CType(v_Total, Double),
                                   True, "", CType(v_TipoCambio, Double), monedaID, v_uuid)
                rowComprobante = Nothing
                'Agregar los detalles
                Dim strCant As String, strMedi As String, strCodi As String, strDesc As String, strValo As String, strImpo As String
                ' Each concept row becomes one detail INSERT. A missing cantidad, valorUnitario or
                ' importe attribute leaves an empty string, and the CType to Double below then
                ' throws out of this method.
                For i = 0 To data.Tables("Concepto").Rows.Count - 1
                    strCant = "" : strMedi = "" : strCodi = "" : strDesc = "" : strValo = "" : strImpo = ""
                    If data.Tables("Concepto").Columns.Contains("cantidad") Then strCant = data.Tables("Concepto")(i)("cantidad").ToString()
                    If data.Tables("Concepto").Columns.Contains("unidad") Then strMedi = data.Tables("Concepto")(i)("unidad").ToString()
                    If data.Tables("Concepto").Columns.Contains("noIdentificacion") Then strCodi = data.Tables("Concepto")(i)("noIdentificacion").ToString()
                    If data.Tables("Concepto").Columns.Contains("descripcion") Then strDesc = data.Tables("Concepto")(i)("descripcion").ToString()
                    If data.Tables("Concepto").Columns.Contains("valorUnitario") Then strValo = data.Tables("Concepto")(i)("valorUnitario").ToString()
                    If data.Tables("Concepto").Columns.Contains("importe") Then strImpo = data.Tables("Concepto")(i)("importe").ToString()
                    Dim intID As Integer = 1
                    intID = obtenerProductoID(strCant, strMedi, strCodi, strDesc, strValo, strImpo)
                    Dim row As DataRow = data.Tables("Concepto").Rows(i)
                    ' Cost is passed as 0, and a product ID of 0 from the lookup is changed to 1
                    ' inside agregar_concepto.
                    agregar_concepto(intID, CType(strCant, Double), CType(strValo, Double), CType(strImpo, Double), 0)
                    row = Nothing
                Next

                'Guardar los inpuestos locales
                If data.Tables.Contains("TrasladosLocales") Then
                    Dim row As DataRow
                    Dim yy As Integer
                    For yy = 0 To data.Tables("TrasladosLocales").Rows.Count - 1
                        row = data.Tables.Item("TrasladosLocales").Rows(yy)
                        agregar_impuestoLocal(0, CType(row.Item("TasadeTraslado"), Double), CType(row.Item("Importe"), Double))
                        row = Nothing
                    Next yy
                End If
                If data.Tables.Contains("RetencionesLocales") Then
                    Dim row As DataRow
                    Dim yy As Integer
                    For yy = 0 To data.Tables("RetencionesLocales").Rows.Count - 1
                        row = data.Tables.Item("RetencionesLocales").Rows(yy)
                        agregar_impuestoLocal(0, CType(row.Item("TasadeRetencion"), Double), CType(row.Item("Importe"), Double))
                        row = Nothing
                    Next yy
                End If
                'Guardar comprobante
                guardar_comprobante(data.GetXml)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup-or-insert scheme for units of measure, and only No aplica maps straight to 1.
    ''' Unlike the other catalog helpers, lngID starts at 1, so an exception returns 1 instead of 0.
    ''' </summary>
    Private Function obtenerUnidadDeMedidaID(descripcion As String) As Integer
        Dim strSentencia As String = ""
        Dim objConector As clsConectorBD.clsConectorBD
        Dim dtrUnidDeMedida As DataRow()
        Dim nuevoID As Integer
        Dim lngID As Integer = 1
        If descripcion = "No aplica" Then
            lngID = 1
        Else
            Try
                'Buscaremos la unidad de medida
                dtrUnidDeMedida = _dtbUnidades.Select("um_descripcion='" + descripcion.Replace("'", "''") + "'")
                If dtrUnidDeMedida.Length = 0 Then
                    objConector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    strSentencia = objConector.ejecutar_escalar("SELECT MAX(um_ID) FROM cat_unidadmedida")
                    'Si no existe se guardará en la tabla el objeto y calcularemos el nuevo id
                    nuevoID = CType(strSentencia, Integer) + 1
                    strSentencia = "INSERT INTO cat_unidadmedida (um_ID, um_descripcion, um_estatus) VALUES(" + nuevoID.ToString + ",'" + descripcion.Replace("'", "''") + "', True);"
                    'Ejecutamos la sentencia
                    objConector.ejecutar_escalar(strSentencia)
                    If objConector.mensaje_de_error <> "" Then
                        _strMensajeDeError = "Error al insertar en catálogos: " + objConector.mensaje_de_error
                    End If
                    'Insertamos la registro en la tabla
                    _dtbUnidades.Rows.Add(nuevoID.ToString, descripcion, "True")
                    'Cerramos la conexión
                    objConector.Dispose()
                    lngID = nuevoID
                Else
                    'Obtenemos el ID
                    strSentencia = dtrUnidDeMedida(0).ItemArray(0).ToString
                    lngID = CType(strSentencia, Integer)
                End If
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        End If
        Return lngID
    End Function

    Public Sub agrega_encabezado(version As Double, empresaID As Integer, serie As String, folio As String, fecha As String, proveedorID As Integer, usuarioID As Integer,
        formadepago As String, condicionID As Integer, metododepagoID As Integer, tipocomprobanteID As Integer, clasificacionID As clasificacion_comprobante,
        bancoID As Integer, subtotal As Double, descuento As Double, motivodescuento As String, total As Double, estatus As Boolean, observacion As String,
        tipocambio As Double, monedaID As Integer, uuid As String)

        Dim sentencia_SQL As String
        sentencia_SQL = "INSERT INTO top_entradas (ent_version, ent_empresaID, ent_serie, ent_folio, ent_fecha, ent_proveedorID, ent_usuarioID, " &
            "ent_formadepago, ent_condicionID, ent_metodopagoID, ent_tipocomprobanteID, ent_clasificacionID, ent_bancoID, ent_subtotal, " &
            "ent_descuento, ent_motivodescuento, ent_total, ent_estatus, ent_observacion, ent_tipocambio, ent_monedaID, " &
            "ent_archivoxml, ent_uuid) " &
            " VALUES (" & version & ", " & empresaID & ", '" & Replace(serie, "'", "''") & "', '" & Replace(folio, "'", "''") &
            "', '" & Replace(fecha, "'", "''") & "', " & proveedorID & ", " & usuarioID & ", '" & Replace(formadepago, "'", "''") & "', " & condicionID & ", " & metododepagoID &
            ", " & tipocomprobanteID & ", " & CType(clasificacionID, Integer).ToString & "," & bancoID &
            "," & subtotal & "," & descuento & ", '" & Replace(motivodescuento, "'", "''") & "', " & total & "," & estatus & ", '" & Replace(observacion, "'", "''") &
            "', " & tipocambio & "," & monedaID & ",'@ARCH_XML', '" & Replace(uuid, "'", "''") & "'); "

        _colSentencias.Add(sentencia_SQL)
        _colSentencias.Add("SELECT @@IDENTITY")

        sentencia_SQL = Nothing
        GC.Collect()
    End Sub

    Public Sub agregar_concepto(productoID As Integer, cantidad As Double, valorunitario As Double, importe As Double, costo As Double)
        If productoID = 0 Then
            productoID = 1
        End If
        Dim sentencia_SQL As String

        sentencia_SQL = "INSERT INTO top_entradasdet (end_provisionID, end_productoID, end_cantidad, end_valorunitario, end_importe, " &
            "end_costo) " &
            " VALUES (" & "@ID" & ", " & productoID & ", " & cantidad & ", " & valorunitario &
            ", " & importe & ", " & costo & ")"

        _colSentencias.Add(sentencia_SQL)
        sentencia_SQL = Nothing
        GC.Collect()
    End Sub

    Public Sub agregar_impuestoLocal(impuesto_ID As Integer, tasa As Double, importe As Double)
        Dim sentencia_SQL As String

        sentencia_SQL = "INSERT INTO rel_impuesto_prov (rip_impuestoID, rip_provisionID, rip_tasa, rip_importe) VALUES (" & impuesto_ID & ", " & "@ID" & ", " & tasa & ", " & importe & ")"

        _colSentencias.Add(sentencia_SQL)
        sentencia_SQL = Nothing
        GC.Collect()
    End Sub

    Public Sub guardar_comprobante(archivo_xml As String)
        Dim objConexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        'Guardamos el arhivo XML
        _colSentencias(0) = _colSentencias(0).ToString.Replace("@ARCH_XML", Replace(archivo_xml, "'", "''"))
        'Ejecutamos la sentencia
        objConexion.ejecuta_transaccion_id(_colSentencias)
        _strMensajeDeError = objConexion.mensaje_de_error

        objConexion.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns the ent_ID of a matching provision as text; agregarXMLProvision treats an empty
    ''' result as no match. With a UUID it matches on ent_uuid alone. Otherwise it combines serie,
    ''' folio, issue date and the supplier ID found for the RFC, which is 0 for an RFC not yet
    ''' registered.
    ''' </summary>
    Public Function ObtenerProvisionBD(uuid As String, SerieOpc As String, FolioOpc As String, RFCEmisorOpc As String, FechaEmisionOpc As String) As String
        Dim strSentencia As String = ""
        Dim strResultado As String = ""
        Dim objConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        'Verificamos por UUID
        If uuid <> "" Then
            strResultado = objConector.ejecutar_escalar("SELECT ent_ID FROM top_entradas WHERE ent_uuid = '" + Replace(uuid, "'", "''") + "'")
        Else
            'Buscamos por serie, folio, rfc, fecha del emisor
            Dim objProveedor As New clsProveedor
            Dim intProveedor As Integer = objProveedor.obtenerProveedorID(RFCEmisorOpc)
            strResultado = objConector.ejecutar_escalar("SELECT ent_ID FROM top_entradas WHERE ent_serie = '" + Replace(SerieOpc, "'", "''") + "' AND ent_folio = '" + Replace(FolioOpc, "'", "''") +
                                                        "' AND ent_proveedorID = " + intProveedor.ToString + " AND ent_fecha = '" + Replace(FechaEmisionOpc, "'", "''") + "'")
        End If
        ObtenerProvisionBD = strResultado
        objConector.Dispose()
    End Function


    ''' <summary>
    ''' The managed branch is empty and both paths clear the fields. Because _colSentencias becomes
    ''' Nothing, any later queueing or saving on this instance throws NullReferenceException.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If disposing Then 'código de descarga administrado, como otros objetos descartables
            'descargar aquí
        End If
        _estaLleno = False
        _strMensajeDeError = Nothing
        _strXML = Nothing
        _colSentencias = Nothing
    End Sub

    ''' <summary>
    ''' Runs the managed cleanup path; the class declares no finalizer, so SuppressFinalize has
    ''' nothing to cancel.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
