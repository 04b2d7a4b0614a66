' Manages the product catalog in cat_productos. It generates sequential codes, inserts and updates
' products, looks up product IDs, loads one product together with its type's tax rates, toggles
' the blocked flag, runs filtered searches and binds lookup tables to WinForms combo boxes. Each
' method creates its own connector from My.Settings, runs its SQL and disposes the connector, and
' most methods copy the connector's error text into mensajeDeError, so callers read that property
' after each call. guardarDatos and insertarProductoProveedor call generarCodigoProducto when no
' code is given, and the read-only product properties hold data only after obtener_datos has run.
' When TipoVersion is 1, guardarDatos refuses new products once two exist and both searches return
' at most two rows.
Imports clsConectorBD.clsConectorBD
Imports DevComponents.DotNetBar.Controls
Imports System.Text.RegularExpressions

''' <summary>
''' No database connection is held between calls. The instance's only state is the last message text
''' and the product fields that obtener_datos fills.
''' </summary>
Public Class clsProductos
    Implements System.IDisposable
    ''' <summary>
    ''' Holds the last error or status text. Methods overwrite it rather than append to it, and
    ''' eliminar_producto stores a non-error status here ("Producto desbloqueado").
    ''' </summary>
    Private _strMensajeDeError As String
    Private _disposedValue As Boolean = False
#Region "Propiedades"
    Public Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
        Set(ByVal value As String)
            _strMensajeDeError = value
        End Set
    End Property
#Region "Propiedades de fields"
    ''' <summary>
    ''' These are the backing fields for the read-only properties below. Only obtener_datos assigns
    ''' them, so they keep their defaults (0 or Nothing) until a load succeeds.
    ''' </summary>
    Private _intID As Integer
    Private _strCodigo As String
    Private _strDescripcion As String
    Private _intUnidadMedidaID As Integer
    Private _strArchivoImagen As String
    Private _dblCosto As Double
    Private _dblMargenUtilidad As Double
    Private _dblPrecioFinal As Double
    Private _strCodigoBarras As String
    Private _intTipoProducto As Integer
    ''' <summary>
    ''' The three tax rates come from the product's type row in cat_tipoproductos, not from the
    ''' product row.
    ''' </summary>
    Private _dblTasaIVA As Double
    Private _dblTasaIEPS As Double
    Private _dblTasaIVARet As Double
    Public ReadOnly Property ID() As Integer
        Get
            Return _intID
        End Get
    End Property
    Public ReadOnly Property codigo() As String
        Get
            Return _strCodigo
        End Get
    End Property
    Public ReadOnly Property descripcion() As String
        Get
            Return _strDescripcion
        End Get
    End Property
    Public ReadOnly Property unidadDeMedida() As Integer
        Get
            Return _intUnidadMedidaID
        End Get
    End Property
    Public ReadOnly Property costo() As Double
        Get
            Return _dblCosto
        End Get
    End Property
    Public ReadOnly Property margenUtilidad() As Double
        Get
            Return _dblMargenUtilidad
        End Get
    End Property
    Public ReadOnly Property precioFinal() As Double
        Get
            Return _dblPrecioFinal
        End Get
    End Property
    Public ReadOnly Property codigoDeBarras() As String
        Get
            Return _strCodigoBarras
        End Get
    End Property
    Public ReadOnly Property archivoImagen() As String
        Get
            Return _strArchivoImagen
        End Get
    End Property
    Public ReadOnly Property tipoProducto() As Integer
        Get
            Return _intTipoProducto
        End Get
    End Property
    Public ReadOnly Property tasaIVA() As Double
        Get
            Return _dblTasaIVA
        End Get
    End Property
    Public ReadOnly Property tasaIEPS() As Double
        Get
            Return _dblTasaIEPS
        End Get
    End Property
    Public ReadOnly Property tasaIVARet() As Double
        Get
            Return _dblTasaIVARet
        End Get
    End Property
#End Region 'Propiedades de field
#End Region 'Propiedades
#Region "Metodos"

    ''' <summary>
    ''' Builds the next code from the highest numeric value of prod_codigo plus one, and passes that
    ''' number and 4 to llena_ceros.
    ''' </summary>
    Public Function generarCodigoProducto() As String
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim funciones As New clsFunciones()
        Dim siguiente_codigo As String = ""
        _strMensajeDeError = ""
        Dim res As String
        Dim instruccion_sql As String = "SELECT MAX(val(prod_codigo)) FROM cat_productos"
        res = conectorBD.ejecutar_escalar(instruccion_sql)
        ' An empty scalar, as when the table has no rows, makes numbering start at 1.
        If res = "" Then
            siguiente_codigo = funciones.llena_ceros(1, 4)
        Else
            ' If the highest numeric code is 41, then 42 and 4 are passed to llena_ceros.
            siguiente_codigo = funciones.llena_ceros(CInt(res) + 1, 4)
        End If

        ' This replaces the message with the connector's error text. guardarDatos relies on that
        ' text being empty before it runs its insert.
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        funciones.Dispose()
        res = 0
        GC.Collect()
        Return siguiente_codigo
    End Function

    Public Function obtenerProductoID(codigo As String) As String
        Dim cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Doubling single quotes keeps a code such as A'1 inside the string literal. The method
        ' returns the ID as text, in whatever form ejecutar_escalar gives for a missing row.
        Dim sql = "SELECT prod_ID FROM cat_productos WHERE prod_codigo= '" & Replace(codigo, "'", "''") & "';"
        Dim resultado As String

        resultado = cBD.ejecutar_escalar(sql)

        _strMensajeDeError = cBD.mensaje_de_error
        cBD.Dispose()
        sql = Nothing
        GC.Collect()
        Return resultado
    End Function

    Public Function obtenerProductoIDProveedor(codigoProveedor As String) As String
        Dim cBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' This is the same lookup as obtenerProductoID, but keyed on the supplier's code column.
        Dim sql = "SELECT prod_ID FROM cat_productos WHERE prod_codigoproveedor= '" & Replace(codigoProveedor, "'", "''") & "';"
        Dim resultado As String

        resultado = cBD.ejecutar_escalar(sql)

        _strMensajeDeError = cBD.mensaje_de_error
        cBD.Dispose()
        sql = Nothing
        GC.Collect()
        Return resultado
    End Function
    ''' <summary>
    ''' Returns "0" when nothing was saved, "" when the TipoVersion limit stops an insert, and
    ''' otherwise the product ID as text. With es_nuevo False it updates the row whose prod_codigo
    ''' equals codigo.
    ''' </summary>
    Public Function guardarDatos(ByVal es_nuevo As Boolean, ByVal codigo As String, ByVal descripcion As String, _
                            ByVal tipo As Integer, ByVal unidad As Integer, ByVal rutaImagen As String, _
                            ByVal costo As Double, ByVal precio As Double, ByVal codigo_barra As String, ByVal margen As Double, ByVal codigo_proveedor As String) As String
        Dim prod_id As String = "0"
        _strMensajeDeError = ""
        ' The description must not be blank and the type must be 0 or more. The price is checked
        ' separately, so a price of 0 or less gives its own message.
        If descripcion.Trim <> "" And tipo >= 0 Then
            If precio > 0 Then
                Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Dim res As String
                Dim comando_sql As String = ""
                Dim lst_instrucciones_sql As New ArrayList
                If es_nuevo = True Then
                    ' The duplicate check uses codigo exactly as passed, before any code is
                    ' generated. An empty codigo therefore checks for an existing blank code.
                    Dim ins As String = "SELECT prod_codigo From cat_productos WHERE prod_codigo = '" & Replace(codigo, "'", "''") & "'"
                    res = con.ejecutar_escalar(ins)
                    If res <> "" Then
                        _strMensajeDeError = "Este producto ya existe"
                    Else
                        If My.Settings.TipoVersion = 1 Then
                            ' If two products already exist, the count is 2 and the third insert
                            ' is refused.
                            Dim numero As Integer = con.ejecutar_escalar("SELECT COUNT(prod_codigo) FROM cat_productos")
                            If numero >= 2 Then
                                _strMensajeDeError = "¡Ups! Lo sentimos, parece que ha llegado al límite de productos para su versión gratuita."
                                prod_id = ""
                                ' Jumps straight to the return, so the caller gets "" instead of
                                ' "0" and can tell the limit case apart from other failures.
                                GoTo fin
                            End If
                        End If
                        If codigo = "" Then
                            codigo = generarCodigoProducto()
                        End If
                        ' InvariantCulture keeps the decimal point a dot in any locale, so a cost
                        ' of 12.5 is written as 12.5 and never as 12,5, which would break the
                        ' VALUES list. New products start unblocked (prod_bloqueado 0).
                        lst_instrucciones_sql.Add("INSERT INTO cat_productos(prod_codigo, prod_descripcion, " &
                                                    "prod_tipoID, prod_unidadID, prod_rutaimagen, " &
                                                    "prod_costo, prod_utilidad, prod_precio, prod_codigobarras, " &
                                                    "prod_codigoproveedor, prod_bloqueado) " &
                                                    "VALUES ('" & codigo.LimpiarBD() & "','" & descripcion.LimpiarBD() & "'," & tipo.ToString &
                                                    "," & unidad.ToString & ",'" & rutaImagen.LimpiarBD() & "'," & costo.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                                    margen.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & precio.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & codigo_barra.LimpiarBD() & "','" & codigo_proveedor.LimpiarBD() &
                                                    "', 0);")
                        ' The identity query is placed after the insert in the same list passed to
                        ' ejecuta_transaccion_id, and prod_id is then read from con.id.
                        lst_instrucciones_sql.Add("SELECT @@IDENTITY")
                        ' _strMensajeDeError is cleared when guardarDatos starts. Here it holds
                        ' the result of generarCodigoProducto when a code was generated, and any
                        ' text blocks the insert.
                        If _strMensajeDeError = "" Then
                            con.ejecuta_transaccion_id(lst_instrucciones_sql)
                            prod_id = con.id.ToString
                            _strMensajeDeError = con.mensaje_de_error
                        End If
                    End If
                Else
                    ' The WHERE clause is keyed on prod_codigo, so this branch can change every
                    ' column except the code itself.
                    comando_sql = "UPDATE cat_productos SET prod_descripcion = '" & Replace(descripcion, "'", "''") & "'," &
                                        " prod_tipoID = " & tipo & ", prod_unidadID = " & unidad & "," &
                                        " prod_rutaimagen = '" & Replace(rutaImagen, "'", "''") & "', prod_costo=" & costo.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                                        ", prod_utilidad=" & margen.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", prod_precio =" & precio.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                                        ", prod_codigobarras='" & Replace(codigo_barra, "'", "''") & "', prod_codigoproveedor='" & Replace(codigo_proveedor, "'", "''") & "'" &
                                        " WHERE prod_codigo='" & Replace(codigo, "'", "''") & "';"
                    con.ejecutar_escalar(comando_sql)
                    If con.mensaje_de_error = "" Then
                        ' The ID is read back only when the update reported no error. Otherwise
                        ' prod_id stays "0".
                        prod_id = con.ejecutar_escalar("SELECT prod_ID FROM cat_productos WHERE prod_codigo = '" & Replace(codigo, "'", "''") & "'")
                        _strMensajeDeError = con.mensaje_de_error
                    End If
                End If

                con.Dispose()
                comando_sql = Nothing
                GC.Collect()
            Else
                _strMensajeDeError = "El precio debe ser mayor a 0"
            End If
        Else
            _strMensajeDeError = "El código, la descripción, el tipo o el precio no puede estar vacío"
        End If
fin:
        Return prod_id
    End Function

    ''' <summary>
    ''' Inserts a product from supplier data, with no duplicate check and no TipoVersion limit. It
    ''' returns "0" on error and otherwise the new ID as text.
    ''' </summary>
    Public Function insertarProductoProveedor(codigo As String, codigoProveedor As String, descripcion As String, unidad As Integer, costo As Double, precio As Double, margen As Double) As String
        Dim prod_id As String = "0"
        If descripcion.Trim <> "" Then
            Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim lst_instrucciones_sql As New ArrayList
            If codigo = "" Then
                codigo = generarCodigoProducto()
            End If
            ' The type is fixed at 1 and the image path and barcode are left blank. Numbers use
            ' InvariantCulture, as in guardarDatos.
            lst_instrucciones_sql.Add("INSERT INTO cat_productos(prod_codigo, prod_codigoproveedor, prod_descripcion, " &
                                        "prod_tipoID, prod_unidadID, prod_rutaimagen, " &
                                        "prod_costo, prod_utilidad, prod_precio, prod_codigobarras, " &
                                        "prod_bloqueado) " &
                                        "VALUES ('" & codigo.LimpiarBD() & "','" & codigoProveedor.LimpiarBD() & "','" & descripcion.LimpiarBD() & "',1," & unidad.ToString &
                                        ",''," & costo.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                        margen.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & precio.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'', 0);")

            lst_instrucciones_sql.Add("SELECT @@IDENTITY")

            con.ejecuta_transaccion_id(lst_instrucciones_sql)
            If con.mensaje_de_error = "" Then
                prod_id = con.id.ToString
            End If
            ' This overwrites any text that generarCodigoProducto left, so only the insert's
            ' outcome is reported.
            _strMensajeDeError = con.mensaje_de_error
            con.Dispose()
            lst_instrucciones_sql = Nothing
            GC.Collect()
        Else
            _strMensajeDeError = "La descripción no puede ser vacía"
        End If
        Return prod_id
    End Function

    ''' <summary>
    ''' Loads one product into the backing fields, matching the given text against either the
    ''' product code or the barcode. Nothing here clears mensajeDeError, so after a successful load
    ''' it still holds whatever an earlier call left.
    ''' </summary>
    Public Sub obtener_datos(ByVal codigo_producto As String)
        Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        With con
            ' The inner join on type and unit means a product whose type or unit row is missing is
            ' not found. The type row also supplies the tax rates.
            Dim fila As DataRow = .obtener_renglon("SELECT * FROM cat_productos, cat_tipoproductos, cat_unidadmedida WHERE tpp_ID = prod_tipoID " & " AND um_ID = prod_unidadID AND (prod_codigo= '" & Replace(codigo_producto, "'", "''") & "' OR prod_codigobarras = '" & Replace(codigo_producto, "'", "''") & "')")
            ' An empty unit ID is treated as "product not found". The connector's error is checked
            ' only after that.
            If fila("prod_unidadID").ToString.Trim <> "" Then
                If con.mensaje_de_error = "" Then
                    ' Each assignment relies on implicit conversion from text to a number. If one
                    ' conversion throws, the fields assigned before it keep their new values and
                    ' the later ones keep their old values.
                    Try
                        _intID = fila("prod_ID").ToString
                        _strCodigo = fila("prod_codigo").ToString
                        _strDescripcion = fila("prod_descripcion").ToString
                        _intUnidadMedidaID = fila("prod_unidadID").ToString
                        _strArchivoImagen = fila("prod_rutaimagen").ToString
                        _intTipoProducto = fila("prod_tipoID").ToString
                        _dblCosto = fila("prod_costo").ToString
                        _dblMargenUtilidad = fila("prod_utilidad").ToString
                        _dblPrecioFinal = fila("prod_precio").ToString
                        _strCodigoBarras = fila("prod_codigobarras").ToString
                        _dblTasaIVA = fila("tpp_tasaiva").ToString
                        _dblTasaIEPS = fila("tpp_tasaieps").ToString
                        _dblTasaIVARet = fila("tpp_tasaivaret").ToString
                    Catch ex As Exception
                        _strMensajeDeError = ex.Message
                    End Try
                End If
            Else
                _strMensajeDeError = "El producto no existe"
            End If
        End With
        con.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the product types to the combo box, showing the description and using tpp_ID as the
    ''' selected value.
    ''' </summary>
    Public Sub colocar_tipo_producto(ByRef combo_tipo_producto As ComboBoxEx)
        Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        With combo_tipo_producto
            .DataSource = con.consultar_tabla("SELECT tpp_ID, tpp_descripcion FROM cat_tipoproductos")
            .DisplayMember = "tpp_descripcion"
            .ValueMember = "tpp_ID"
        End With
        _strMensajeDeError = con.mensaje_de_error
        con.Dispose()
    End Sub

    Public Sub colocar_productos_modulo(ByVal combo_productos As DataGridViewComboBoxExColumn, ByVal modulo As Integer)
        Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        With combo_productos
            ' Only unblocked products of the given module are listed, ordered by code. The aliases
            ' ID and descripcion match the DisplayMember and ValueMember set below.
            Dim comando_sql As String = "SELECT prod_ID AS ID, prod_descripcion AS descripcion FROM cat_productos WHERE (prod_bloqueado = 0) AND prod_modulo = " & modulo & " ORDER BY prod_codigo;"
            .DataSource = con.consultar_tabla(comando_sql)
            .DisplayMember = "descripcion"
            .ValueMember = "ID"
            _strMensajeDeError = con.mensaje_de_error
            con.Dispose()
            comando_sql = Nothing
            GC.Collect()
        End With
    End Sub

    ''' <summary>
    ''' Toggles prod_bloqueado rather than deleting the row. An unblocked product becomes blocked,
    ''' and a blocked product is unblocked and reported as "Producto desbloqueado".
    ''' </summary>
    Public Sub eliminar_producto(codigo_producto As String)
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim estado_producto As String = conectorBD.ejecutar_escalar("SELECT prod_bloqueado FROM cat_productos WHERE prod_codigo = '" & Replace(codigo_producto, "'", "''") & "'")
        Dim instruccion_sql As String = ""
        ' An unknown code returns an empty scalar, so nothing is changed and mensajeDeError keeps
        ' its previous value.
        If estado_producto <> "" Then
            ' CType accepts "0" and "1" as well as "False" and "True", so a numeric or boolean
            ' column value works here.
            If CType(estado_producto, Boolean) = False Then
                instruccion_sql = "UPDATE cat_productos SET prod_bloqueado = 1 WHERE prod_codigo = '" &
                    Replace(codigo_producto, "'", "''") & "'"
                conectorBD.ejecuta_sentencia(instruccion_sql)
                _strMensajeDeError = conectorBD.mensaje_de_error
            Else
                instruccion_sql = "UPDATE cat_productos SET prod_bloqueado = 0 WHERE prod_codigo = '" &
                    Replace(codigo_producto, "'", "''") & "'"
                conectorBD.ejecuta_sentencia(instruccion_sql)
                _strMensajeDeError = "Producto desbloqueado"
            End If
        End If
        conectorBD.Dispose()
        GC.Collect()
    End Sub

    Public Sub actualiza_tipo_productos(tipo_productos As DataTable)
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Hands the edited types table and the table name to the connector to write back. The
        ' outcome is reported only through mensajeDeError.
        conectorBD.acutalizar_tabla(tipo_productos, "cat_tipoproductos")
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_tipo_productos() As DataTable
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' These are the same type columns, including the three tax rates, that obtener_datos reads
        ' through its join.
        Dim resultado As DataTable = conectorBD.consultar_tabla("SELECT tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret FROM cat_tipoproductos")
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        GC.Collect()
        Return resultado
    End Function

    ''' <summary>
    ''' Searches products of module 1 by partial code and description, with optional price bounds.
    ''' Blocked products are included, and their state is shown in the BORRA column.
    ''' </summary>
    Public Function busqueda_productos(ByVal codigo_producto As String, ByVal descripcion_producto As String, ByVal precioMin As String, ByVal precioMax As String) As DataTable
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim opcionesPrecio As String = ""

        If precioMin <> "" Then
            ' Val reads only the leading number, so "15.5kg" gives 15.5 and "abc" gives 0. The
            ' lower bound is inclusive.
            opcionesPrecio &= " AND prod_precio >= " & Val(precioMin).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        If precioMax <> "" Then
            opcionesPrecio &= " AND prod_precio <= " & Val(precioMax).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' An empty code or description produces LIKE '%%', which matches every non-null value, so
        ' leaving both blank lists every product within the price bounds.
        Dim instruccion_sql As String = "SELECT prod_codigo AS Codigo, prod_descripcion AS Descripcion, " &
                                        "um_descripcion AS Unidad, tpp_tasaiva AS TASAIVA, tpp_tasaieps AS TASAIEPS, tpp_tasaivaret AS TASAIVARET,prod_precio AS Precio, " &
                                        "prod_bloqueado AS BORRA, prod_tipoID AS Tipo " &
                                        "FROM cat_productos,cat_tipoproductos, cat_unidadmedida " &
                                        "WHERE prod_unidadID = um_ID AND prod_modulo = 1 " &
                                        "AND prod_tipoID = tpp_ID AND " &
                                        "prod_codigo LIKE '%" & codigo_producto.Replace("'", "''") & "%' AND " &
                                        "prod_descripcion LIKE '%" & descripcion_producto.Replace("'", "''") & "%'" & opcionesPrecio & " ORDER BY prod_codigo;"
        If My.Settings.TipoVersion = 1 Then
            ' Rewrites the leading SELECT, in any letter case, into SELECT TOP 2, so at most two
            ' rows come back.
            instruccion_sql = Regex.Replace(instruccion_sql, "\b[Ss][Ee][Ll][[Ee][Cc][Tt] ", "SELECT TOP 2 ")
        End If

        Dim resultado As DataTable = conectorBD.consultar_tabla(instruccion_sql)
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        instruccion_sql = Nothing
        GC.Collect()
        Return resultado
    End Function

    ''' <summary>
    ''' Works like busqueda_productos, but blocked products are excluded and both price bounds are
    ''' strict.
    ''' </summary>
    Public Function busqueda_producto_factura(ByVal codigo_producto As String, ByVal descripcion_producto As String, ByVal precioMin As String, ByVal precioMax As String) As DataTable
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim opcionesPrecio As String = ""

        If precioMin <> "" Then
            ' Because the bound is strict, a minimum of "10" leaves out a product priced exactly
            ' 10.
            opcionesPrecio &= " AND prod_precio > " & Val(precioMin).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        If precioMax <> "" Then
            opcionesPrecio &= " AND prod_precio < " & Val(precioMax).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Dim instruccion_sql As String = "SELECT prod_codigo AS Codigo, prod_descripcion AS Descripcion, " &
                                        "um_descripcion AS Unidad, tpp_tasaiva AS TASAIVA, " &
                                        "tpp_tasaieps AS TASAIEPS, tpp_tasaivaret AS TASAIVARET, prod_precio AS Precio, " &
                                        "prod_bloqueado AS BORRA, prod_tipoID AS Tipo " &
                                        "FROM cat_productos,cat_tipoproductos, cat_unidadmedida " &
                                        "WHERE prod_bloqueado = 0 AND prod_unidadID = um_ID " &
                                        "AND prod_modulo = 1 " &
                                        "AND prod_tipoID = tpp_ID AND " &
                                        "prod_codigo LIKE '%" & codigo_producto.Replace("'", "''") & "%' AND " &
                                        "prod_descripcion LIKE '%" & descripcion_producto.Replace("'", "''") & "%'" & opcionesPrecio & " ORDER BY prod_codigo;"
        If My.Settings.TipoVersion = 1 Then
            instruccion_sql = Regex.Replace(instruccion_sql, "\b[Ss][Ee][Ll][[Ee][Cc][Tt] ", "SELECT TOP 2 ")
        End If

        Dim resultado As DataTable = conectorBD.consultar_tabla(instruccion_sql)
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        instruccion_sql = Nothing
        GC.Collect()
        Return resultado
    End Function

    Public Sub colocar_unidades_medidas(ByRef unidades_medida As ComboBoxEx)
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        With unidades_medida
            .DataSource = conectorBD.consultar_tabla("SELECT um_descripcion, um_ID FROM cat_unidadmedida")
            .DisplayMember = "um_descripcion"
            .ValueMember = "um_ID"
        End With
        _strMensajeDeError = conectorBD.mensaje_de_error
        conectorBD.Dispose()
        GC.Collect()
    End Sub
    Public Function obtener_id_obra() As String
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Looks up the product with the fixed code OBRA000. No message is set, so a missing row
        ' shows only as the returned scalar.
        Dim nID As String = conectorBD.ejecutar_escalar("Select prod_ID from cat_productos where prod_codigo='OBRA000'")
        conectorBD.Dispose()
        Return nID
    End Function
#Region "Dispose Objects"
    ''' <summary>
    ''' Each method disposes its own connector, so Dispose has nothing to release and only records
    ''' that it ran.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region 'Metodos
End Class
