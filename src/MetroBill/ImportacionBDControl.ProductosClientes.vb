' Copies products and customers from the database at RutaAnterior into the one at NuevaRuta,
' reading every row of the old table, mapping its columns to the new schema and sending one SQL
' statement per row. Both import methods follow the same sequence: open a connector to each
' database, load the old table, drive ProgressBarX1 and LabelX12Operacion, log each row in the log
' grid, count successes, then reload the new table into a field and dispose both connectors.
' Errors are not thrown by the connector; each call is followed by reading its mensaje_de_error
' into _strMensajeDeError, which decides whether the code continues.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Imports PRODUCTOS into cat_productos, recording the source row count in
    ''' _totalOriginal_PRODUCTOS and successful rows in _totalImportados_PRODUCTOS.
    ''' </summary>
    Public Sub importar_productos()
        ' Both connectors use the same connection type from settings and differ only in the
        ' database path.
        Dim conector_original As New clsConectorBD.clsConectorBD(RutaAnterior, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim conector_nuevo As New clsConectorBD.clsConectorBD(NuevaRuta, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim variable As Integer
        Dim strSentencia As String
        ' Every imported product is written with prod_proveedorID 1, so a supplier row is inserted
        ' first.
        Dim strSentencia2 As String = "INSERT INTO cat_proveedores(prv_codigo,prv_rfc,prv_nombre) VALUES ('00001','XAXX010101000','JPEREZ')"
        conector_nuevo.ejecuta_sentencia(strSentencia2)
        ' If the supplier insert reports an error, the check below skips the whole product loop,
        ' but cat_productos is still reloaded afterwards.
        _strMensajeDeError = conector_nuevo.mensaje_de_error
        Try

            If _strMensajeDeError = "" Then


                Dim strSelect As String = "SELECT * FROM PRODUCTOS"
                _dtbtablaProductosViejo = conector_original.consultar_tabla(strSelect)
                _strMensajeDeError = conector_original.mensaje_de_error


                ' The bar's range is the row count, while its value later follows the zero-based
                ' row index.
                ProgressBarX1.Maximum = _dtbtablaProductosViejo.Rows.Count
                ProgressBarX1.Minimum = 0
                _totalOriginal_PRODUCTOS = _dtbtablaProductosViejo.Rows.Count
                If _strMensajeDeError = "" Then
                    For i As Integer = 0 To _dtbtablaProductosViejo.Rows.Count - 1
                        _StrProdcodigo = _dtbtablaProductosViejo(i).Item("P1_COD").ToString
                        _StrProddescripcion = _dtbtablaProductosViejo(i).Item("P1_DESC").ToString
                        ' A null cost, profit or price each becomes 1; for example a row with
                        ' P1_COSTO null and P1_L1 = 25 is written with cost 1 and price 25.
                        If IsDBNull(_dtbtablaProductosViejo(i).Item("P1_COSTO")) Then
                            _DecProdcosto = 1
                        Else
                            _DecProdcosto = _dtbtablaProductosViejo(i).Item("P1_COSTO")
                        End If

                        If IsDBNull(_dtbtablaProductosViejo(i).Item("P1_UT1")) Then
                            _DecProdganancia = 1
                        Else
                            _DecProdganancia = _dtbtablaProductosViejo(i).Item("P1_UT1")
                        End If
                        If IsDBNull(_dtbtablaProductosViejo(i).Item("P1_L1")) Then
                            _DecProdprecio = 1
                        Else
                            _DecProdprecio = _dtbtablaProductosViejo(i).Item("P1_L1")
                        End If
                        ' A null P1_TIPO uses type ID 1, like the other null defaults above.
                        If IsDBNull(_dtbtablaProductosViejo(i).Item("P1_TIPO")) Then
                            _IntProdTipo = 1
                        Else
                            _IntProdTipo = _dtbtablaProductosViejo(i).Item("P1_TIPO")
                        End If
                        ' A null P1_UM gives unit ID 1; otherwise ObtenerUnidadID maps the old
                        ' unit value to an ID in the new database.
                        If IsDBNull(_dtbtablaProductosViejo(i).Item("P1_UM")) Then
                            variable = 1
                        Else
                            variable = ObtenerUnidadID(_dtbtablaProductosViejo(i).Item("P1_UM"))
                        End If
                        ' The log row is added before the statement runs with image 0 and status
                        ' 0; on success the same row gets its timestamp, but on failure a second,
                        ' separate error row is appended.
                        log.Rows.Add()
                        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Producto " & _StrProddescripcion
                        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                        ' The counter shown uses the zero-based index, so the first product reads
                        ' "0 de N".
                        LabelX12Operacion.Text = "Importando Producto: " & i & " de " & _dtbtablaProductosViejo.Rows.Count
                        ' The product coded GENERICO is updated in place by code instead of
                        ' inserted, so its fields take the old database's values.
                        If _StrProdcodigo = "GENERICO" Then
                            strSentencia = "UPDATE cat_productos SET prod_descripcion='" + Replace(_StrProddescripcion, "'", "''") + "'" & "," + "prod_costo=" & _DecProdcosto & "," + "prod_utilidad=" & _DecProdganancia & "," + "prod_precio=" & _DecProdprecio & "," + "prod_tipoID=" & _IntProdTipo & "," + "prod_proveedorID" & "=1," + "prod_unidadID=" & variable.ToString & " WHERE prod_codigo='" + Replace(_StrProdcodigo, "'", "''") + "';"
                        Else
                            ' Text values have single quotes doubled before concatenation, e.g.
                            ' O'Brien becomes O''Brien; numeric values are concatenated unquoted.
                            strSentencia = "INSERT INTO cat_productos " & "(prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)" & "VALUES(" & "'" + Replace(_StrProdcodigo, "'", "''") + "'" & ",'" + Replace(_StrProddescripcion, "'", "''") + "'" & "," & _DecProdcosto & "," & _DecProdganancia & "," & _DecProdprecio & "," & _IntProdTipo & "," & "1" & "," & variable.ToString & ");"
                        End If

                        conector_nuevo.ejecuta_sentencia(strSentencia)
                        _strMensajeDeError = conector_nuevo.mensaje_de_error
                        ' A failure on one product is logged and the loop moves on to the next
                        ' row.
                        If _strMensajeDeError <> "" Then
                            log.Rows.Add()
                            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Hubo un Error al agregar el Producto: " & "'" & _StrProddescripcion & "'" & " El error Fue: " & _strMensajeDeError
                            log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                            ' Hour, minute and second are padded to two digits and milliseconds to
                            ' three, so 9:05:03 and 7 ms gives "09:05:03:007" after the date.
                            log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                        Else
                            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                            log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                            ' Only rows without an error are counted; the counter is not reset in
                            ' this method.
                            _totalImportados_PRODUCTOS = _totalImportados_PRODUCTOS + 1
                        End If
                        ProgressBarX1.Value = i
                        strSentencia = ""
                    Next
                End If

            End If
        Catch ex As Exception
            ' An exception ends the loop at the row that raised it, and the reload and disposal
            ' below still run because they follow the Try block.
            _strMensajeDeError = ex.Message

        End Try
        ' _dtbProductos is refreshed from the new database whatever the outcome of the import.
        _dtbProductos = conector_nuevo.consultar_tabla("Select * From cat_productos")
        conector_nuevo.Dispose()
        conector_original.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Imports CLIENTES into cat_clientes, recording the source row count in
    ''' _totalOriginal_CLIENTES and successful rows in _totalImportados_CLIENTES.
    ''' </summary>
    Public Sub importar_clientes()
        Dim conector_original As New clsConectorBD.clsConectorBD(RutaAnterior, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim conector_nuevo As New clsConectorBD.clsConectorBD(NuevaRuta, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim condigoCondicionPagoID As Integer
        Dim persona As String
        Dim personaID As Integer
        Dim strdireccion As String
        Dim strsentencia As String
        Dim strselect As String
        ' The old C1_ columns are aliased to the cat_clientes column names, so the loop reads each
        ' field under its new name.
        Dim strSelect2 As String = "SELECT C1_COD AS cli_codigo,C1_PERS AS cli_persona,C1_RAZSOC as cli_razonsocial,C1_REFERENCIA as cli_referencia,C1_CALLE as cli_calle,C1_NOEXT as cli_noExt,C1_NOINT as cli_noInt,C1_MUN as cli_municipio,"
        Dim strSelct3 As String = "C1_ESTADO as cli_estado,C1_COLONIA AS cli_colonia,C1_LOCALIDAD as cli_localidad,C1_CP as cli_CP,C1_EMAIL as cli_correo,C1_TEL as cli_telefono, C1_FAX as cli_fax,C1_PAIS as cli_pais,C1_RFC as cli_rfc FROM CLIENTES"
        Dim strSelctTotal As String = strSelect2 + strSelct3
        _dtbtablaClienteViejo = conector_original.consultar_tabla(strSelctTotal)


        ProgressBarX1.Minimum = 0
        ProgressBarX1.Maximum = _dtbtablaClienteViejo.Rows.Count
        _totalOriginal_CLIENTES = _dtbtablaClienteViejo.Rows.Count
        ' The read error is checked only after the progress bar has been sized from the returned
        ' table.
        _strMensajeDeError = conector_original.mensaje_de_error


        If _strMensajeDeError = "" Then
            LabelX12Operacion.Text = "Importando Cliente: 1 de " & _dtbtablaClienteViejo.Rows.Count


            For i As Integer = 0 To _dtbtablaClienteViejo.Rows.Count - 1
                'Pasar datos a variables temporales


                LabelX12Operacion.Text = "Importando Cliente: " & i & " de " & _dtbtablaClienteViejo.Rows.Count
                ' Each field is copied into a class-level field before the INSERT is built.
                _Strcodigocliente = _dtbtablaClienteViejo(i).Item("cli_codigo").ToString

                ' Only "F" maps to Física; any other value, including empty or null, maps to
                ' Moral, and ObtenerTipoPersonaID then turns that text into the new ID.
                If _dtbtablaClienteViejo(i).Item("cli_persona").ToString = "F" Then
                    _Strtipopersona = "Física"
                Else
                    _Strtipopersona = "Moral"
                End If


                ' The business name has its quotes doubled here once, so the VALUES clause uses it
                ' without another Replace and the log shows it in its escaped form.
                _Strrazon = _dtbtablaClienteViejo(i).Item("cli_razonsocial").ToString.Replace("'", "''")
                personaID = ObtenerTipoPersonaID(_Strtipopersona)

                persona = personaID.ToString
                _Strreferencia = _dtbtablaClienteViejo(i).Item("cli_referencia").ToString
                _Strcalle = _dtbtablaClienteViejo(i).Item("cli_calle").ToString
                _StrnoExt = _dtbtablaClienteViejo(i).Item("cli_noExt").ToString
                _StrnoInt = _dtbtablaClienteViejo(i).Item("cli_noInt").ToString
                _Strmunicipio = _dtbtablaClienteViejo(i).Item("cli_municipio").ToString
                _Strestado = _dtbtablaClienteViejo(i).Item("cli_estado").ToString
                _Strcolonia = _dtbtablaClienteViejo(i).Item("cli_colonia").ToString
                _Strlocalida = _dtbtablaClienteViejo(i).Item("cli_localidad").ToString
                _Strcp = _dtbtablaClienteViejo(i).Item("cli_CP").ToString
                _Strcorreo = _dtbtablaClienteViejo(i).Item("cli_correo").ToString
                _Strtelefono = _dtbtablaClienteViejo(i).Item("cli_telefono").ToString
                _Strfax = _dtbtablaClienteViejo(i).Item("cli_fax").ToString
                _Strpais = _dtbtablaClienteViejo(i).Item("cli_pais").ToString
                _Strrfc = _dtbtablaClienteViejo(i).Item("cli_rfc").ToString
                ' The regex keeps only word characters, dots, at signs and hyphens, and the VALUES
                ' clause then strips hyphens; for example "ABC-010101 X1" becomes "ABC010101X1".
                _Strrfc = Regex.Replace(_Strrfc, "[^\w\.@-]", "")

                'condicion de pago
                condigoCondicionPagoID = ObtenercondicionPago("")


                'Exportar Datos

                strselect = "INSERT INTO cat_clientes(cli_codigo,cli_tipopersonaID,cli_razonsocial,cli_referencia,cli_calle,cli_noExt,cli_noInt,cli_municipio,cli_estado,cli_colonia,cli_localidad,cli_CP,cli_correo,cli_telefono,cli_fax,cli_pais,cli_rfc,cli_metodopagoID,cli_vendedorID)"
                ' The payment condition comes from ObtenercondicionPago called with an empty
                ' string for each row, and cli_vendedorID is fixed at 1.
                strsentencia = "VALUES('" & Replace(_Strcodigocliente, "'", "''") & "'," & persona.ToString & ",'" & _Strrazon & "','" & Replace(_Strreferencia, "'", "''") & "','" & Replace(_Strcalle, "'", "''") & "','" & Replace(_StrnoExt, "'", "''") & "','" & Replace(_StrnoInt, "'", "''") & "','" & Replace(_Strmunicipio, "'", "''") & "','" & Replace(_Strestado, "'", "''") & "','" & Replace(_Strcolonia, "'", "''") & "','" & Replace(_Strlocalida, "'", "''") & "','" & Replace(_Strcp, "'", "''") & "','" & Replace(_Strcorreo, "'", "''") & "','" & Replace(_Strtelefono, "'", "''") & "','" & Replace(_Strfax, "'", "''") & "','" & Replace(_Strpais, "'", "''") & "','" & Replace(_Strrfc, "-", "") & "'," & condigoCondicionPagoID & ",1)"
                strdireccion = strselect + strsentencia
                ' There is no Try in this method, so errors are read from the connector after the
                ' call instead.
                conector_nuevo.ejecuta_sentencia(strdireccion)
                ' Unlike products, the log row is added after the statement has run, and an error
                ' overwrites this same row.
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Cliente " & _Strrazon & "Tiempo: " & DateTime.Now.Millisecond

                LabelX12Operacion.Text = "Importando Cliente: " & i & " de " & _dtbtablaClienteViejo.Rows.Count
                _strMensajeDeError = conector_nuevo.mensaje_de_error

                ' A failed customer is marked with image 1 and status 1, and the loop continues
                ' with the next row.
                If _strMensajeDeError <> "" Then
                    log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                    log.Rows(log.Rows.Count - 1).Cells(2).Value = "Hubo un Error al agregar el cliente: " & "'" & _Strrazon & "'" & " El error Fue: " & _strMensajeDeError
                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                Else
                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                    ' Only rows without an error are counted; the counter is not reset in this
                    ' method.
                    _totalImportados_CLIENTES = _totalImportados_CLIENTES + 1
                End If
                ProgressBarX1.Value = i

            Next

        End If
        ' _dtbCliente is refreshed from cat_clientes in the new database, followed by disposal of
        ' both connectors and a forced collection.
        _dtbCliente = conector_nuevo.consultar_tabla("Select * From cat_clientes")
        conector_nuevo.Dispose()
        conector_original.Dispose()
        GC.Collect()
    End Sub

End Class
End Namespace
