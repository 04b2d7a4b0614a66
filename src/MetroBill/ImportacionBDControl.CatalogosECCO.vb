' Copies the client and product catalogs from a legacy database into the current one, row by row,
' while a progress bar, an operation label and a log grid track each row. Both methods open a
' reader on the legacy path (RutaAnterior) and a writer on the configured connection string, build
' each INSERT or UPDATE as literal SQL text, and record the outcome of every row in the log grid.
' Success counters are kept in shared fields. _strMensajeDeError is also shared, so whatever the
' client import leaves in it decides whether the product import runs at all.
Imports System
Imports System.Data
Imports System.Text
Imports System.Windows.Forms
Imports Ionic.Zip
Imports DevComponents.DotNetBar
Imports Ticket_Termico1
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads every legacy client, turns each row into one INSERT on cat_clientes, and counts the
    ''' rows that succeed; afterwards it reloads the whole target catalog into _dtbCliente.
    ''' </summary>
    Public Sub ImportacionClientesECCO()

        Dim instruccionV3 As String

        ' The reader on the legacy database; both connectors take the same connection type from
        ' settings.
        Dim conectorBD As New clsConectorBD.clsConectorBD(RutaAnterior, _
        CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim conectorBDecc3 As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, _
        CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' The aliases rename the legacy columns to the target's cli_ names, so the loop below
        ' reads the rows by the target's names; ID is fetched separately because it becomes the
        ' client code.
        Dim instruccion_sql_cliente As String = "SELECT id as ID,numcliente AS cli_codigo, rfc as cli_rfc,municipio as cli_municipio, nombre as cli_razonsocial, calle AS cli_calle, numext as cli_noExt, numint AS cli_noInt," & _
                                                " colonia as cli_colonia, cp AS cli_CP, localidad AS cli_localidad, estado AS cli_estado, pais as cli_pais, telefonos as cli_telefono," & _
                                                " email as cli_correo, formadepago as cli_metodopagoID, cuatrodig as cli_numeropago" & _
                                                " FROM (clientes)"
        _dtbtablaClienteViejo = conectorBD.consultar_tabla(instruccion_sql_cliente)

        ' The bar's maximum is the row count, and _totalOriginal_CLIENTES keeps that count so it
        ' can be compared with _totalImportados_CLIENTES.
        ProgressBarX1.Minimum = 0
        ProgressBarX1.Maximum = _dtbtablaClienteViejo.Rows.Count
        _totalOriginal_CLIENTES = _dtbtablaClienteViejo.Rows.Count

        ' Only the error from reading the legacy table gates the loop; the two ALTER statements
        ' run either way and their results are not checked.
        _strMensajeDeError = conectorBD.mensaje_de_error
        ' Both columns are widened to TEXT(20) before any insert, so legacy street numbers of up
        ' to 20 characters fit.
        conectorBDecc3.ejecuta_sentencia("ALTER TABLE cat_clientes ALTER COLUMN cli_noExt TEXT(20)")
        conectorBDecc3.ejecuta_sentencia("ALTER TABLE cat_clientes ALTER COLUMN cli_noInt TEXT(20)")
        If _strMensajeDeError = "" Then
            LabelX12Operacion.Text = "Importando Cliente: 1 de " & _dtbtablaClienteViejo.Rows.Count
            For buic = 0 To _dtbtablaClienteViejo.Rows.Count - 1
                LabelX12Operacion.Text = "Importando Cliente: " & buic & " de " & _dtbtablaClienteViejo.Rows.Count
                Dim contIDcliente As Integer = 0

                ' The legacy ID becomes a five-digit zero-padded code, e.g. 42 gives "00042";
                ' longer IDs such as 123456 keep all their digits. A null or non-numeric ID
                ' throws, and this method has no handler.
                _Strcodigocliente = CInt(_dtbtablaClienteViejo.Rows(buic).Item("ID")).ToString("00000")
                _Strrfc = _dtbtablaClienteViejo.Rows(buic).Item("cli_rfc").ToString
                _Strrazon = _dtbtablaClienteViejo.Rows(buic).Item("cli_razonsocial").ToString
                _Strcalle = _dtbtablaClienteViejo.Rows(buic).Item("cli_calle").ToString
                _StrnoExt = _dtbtablaClienteViejo.Rows(buic).Item("cli_noExt").ToString
                _StrnoInt = _dtbtablaClienteViejo.Rows(buic).Item("cli_noInt").ToString
                _Strcolonia = _dtbtablaClienteViejo.Rows(buic).Item("cli_colonia").ToString
                _Strcp = _dtbtablaClienteViejo.Rows(buic).Item("cli_CP").ToString
                _Strlocalida = _dtbtablaClienteViejo.Rows(buic).Item("cli_localidad").ToString
                _Strestado = _dtbtablaClienteViejo.Rows(buic).Item("cli_estado").ToString
                _Strpais = _dtbtablaClienteViejo.Rows(buic).Item("cli_pais").ToString
                _Strtelefono = _dtbtablaClienteViejo.Rows(buic).Item("cli_telefono").ToString
                _Strcorreo = _dtbtablaClienteViejo.Rows(buic).Item("cli_correo").ToString
                _Strmunicipio = _dtbtablaClienteViejo.Rows(buic).Item("cli_municipio").ToString
                _StrNumCtaPago = _dtbtablaClienteViejo.Rows(buic).Item("cli_numeropago").ToString

                _Strreferencia = ""
                _Strfax = ""
                ' The legacy payment-method text is mapped to the numeric ID that is written
                ' unquoted into cli_metodopagoID.
                contIDcliente = ObtenerMetodoPagoIDECCO(_dtbtablaClienteViejo.Rows(buic).Item("cli_metodopagoID").ToString)

                Dim _Inttipopersona As Integer
                ' The length is measured before the character cleanup below, so stray characters
                ' count. A 13-character RFC gives type 1; one of 12 or fewer characters, including
                ' an empty RFC, gives type 2.
                If _Strrfc.Length > 12 Then
                    _Inttipopersona = 1
                Else
                    _Inttipopersona = 2
                End If
                ' Only word characters, dots, @, ampersands and hyphens survive, so apostrophes are removed;
                ' that is why the RFC goes into the INSERT without the quote doubling used for the
                ' other text fields.
                _Strrfc = System.Text.RegularExpressions.Regex.Replace(_Strrfc, "[^\w\.@&-]", "")
                ' Every text value except the code and the RFC has its single quotes doubled. The
                ' reference and fax are always empty, and the seller ID is fixed at 1.
                instruccionV3 = "INSERT INTO cat_clientes(cli_codigo,cli_tipopersonaID,cli_razonsocial,cli_referencia,cli_calle,cli_noExt,cli_noInt,cli_municipio,cli_estado,cli_colonia,cli_localidad,cli_CP,cli_correo,cli_telefono,cli_fax,cli_pais,cli_rfc,cli_metodopagoID, cli_numeropago, cli_vendedorID)VALUES('" & _Strcodigocliente & "'," & _Inttipopersona & ",'" & Replace(_Strrazon, "'", "''") & "','" & Replace(_Strreferencia, "'", "''") & "','" & Replace(_Strcalle, "'", "''") & "','" & Replace(_StrnoExt, "'", "''") & "','" & Replace(_StrnoInt, "'", "''") & "','" & Replace(_Strmunicipio, "'", "''") & "','" & Replace(_Strestado, "'", "''") & "','" & Replace(_Strcolonia, "'", "''") & "','" & Replace(_Strlocalida, "'", "''") & "','" & Replace(_Strcp, "'", "''") & "','" & Replace(_Strcorreo, "'", "''") & "','" & Replace(_Strtelefono, "'", "''") & "','" & Replace(_Strfax, "'", "''") & "','" & Replace(_Strpais, "'", "''") & "','" & _Strrfc & "'," & contIDcliente & ", '" & Replace(_StrNumCtaPago, "'", "''") & "',1)"
                conectorBDecc3.ejecuta_sentencia(instruccionV3)

                ' A log row is added for every client and marked with the first image; on failure
                ' the same row is overwritten with the error image and message.
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Cliente " & _Strrazon & "Tiempo: " & System.DateTime.Now.Millisecond
                LabelX12Operacion.Text = "Importando Cliente: " & buic & " de " & _dtbtablaClienteViejo.Rows.Count

                ' The writer's error after the INSERT decides the row's outcome; Cells(3) holds 1
                ' for a failure and 0 for a success, and Cells(4) holds the date plus
                ' hh:mm:ss:fff.
                _strMensajeDeError = conectorBDecc3.mensaje_de_error

                If _strMensajeDeError <> "" Then

                    log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                    log.Rows(log.Rows.Count - 1).Cells(2).Value = "Hubo un Error al agregar el cliente: '" & _Strrazon & "' El error Fue: " & _strMensajeDeError

                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = System.DateTime.Now.Date & " " & System.DateTime.Now.Hour.ToString("00") & ":" & System.DateTime.Now.Minute.ToString("00") & ":" & System.DateTime.Now.Second.ToString("00") & ":" & System.DateTime.Now.Millisecond.ToString("000")
                Else

                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = System.DateTime.Now.Date & " " & System.DateTime.Now.Hour.ToString("00") & ":" & System.DateTime.Now.Minute.ToString("00") & ":" & System.DateTime.Now.Second.ToString("00") & ":" & System.DateTime.Now.Millisecond.ToString("000")


                    _totalImportados_CLIENTES = _totalImportados_CLIENTES + 1

                End If

                ' The bar is set to the zero-based index of the row just processed.
                ProgressBarX1.Value = buic

                instruccionV3 = ""
            Next
        End If

        '####################################################
        ' Obtenemos el catalogo de Clientes que se tiene despues de
        ' importar los clientes del sistema anterior 

        _dtbCliente = conectorBDecc3.consultar_tabla("Select * From cat_clientes")
        '########################################################

        conectorBDecc3.Dispose()
        ' Both connectors are released only after the catalog reload, which still needs the
        ' writer.
        conectorBD.Dispose()
        System.GC.Collect()


    End Sub
    ''' <summary>
    ''' Imports legacy products into cat_productos with zero cost and profit, their legacy price,
    ''' type 1 and provider 1; afterwards it reloads the whole product catalog into _dtbProductos.
    ''' </summary>
    Public Sub ImportarcionProductosECCO()

        Dim instruccion As String
        Dim contidUnidad As Integer

        Dim conectorBD As New clsConectorBD.clsConectorBD(RutaAnterior, _
        CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim conectorBDecc3 As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, _
CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        '##########################################################
        ' Este proveedor siempre es requerido para poder importar.

        Dim nulo As String = "INSERT INTO cat_proveedores(prv_codigo,prv_rfc,prv_nombre) VALUES ('00001','AAA010101AAA','PROVGENERAL')"
        ' The generic provider is inserted on every run and the result is never read into
        ' _strMensajeDeError, so a duplicate-key failure here does not stop the import.
        conectorBDecc3.ejecuta_sentencia(nulo)


        ' Any exception, such as a price that cannot be converted, ends the whole loop; the
        ' catalog reload and disposal after the handler still run.
        Try

            ' The flag is still holding whatever the last client INSERT left in it, so a failure
            ' on the final client skips the entire product import.
            If _strMensajeDeError = "" Then

                instruccion = "SELECT * FROM productos"

                _dtbtablaProductosViejo = conectorBD.consultar_tabla(instruccion)
                _strMensajeDeError = conectorBD.mensaje_de_error
                ProgressBarX1.Maximum = _dtbtablaProductosViejo.Rows.Count
                ProgressBarX1.Minimum = 0
                _totalOriginal_PRODUCTOS = _dtbtablaProductosViejo.Rows.Count
                If _strMensajeDeError = "" Then

                    For iprod = 0 To _dtbtablaProductosViejo.Rows.Count - 1
                        ' An empty key, which includes a DBNull key after ToString, falls back to
                        ' the legacy row id.
                        _StrProdcodigo = _dtbtablaProductosViejo.Rows(iprod).Item("clave").ToString

                        If _StrProdcodigo = "" Then
                            _StrProdcodigo = _dtbtablaProductosViejo.Rows(iprod).Item("id").ToString
                        End If
                        _StrProddescripcion = _dtbtablaProductosViejo.Rows(iprod).Item("descripcion").ToString


                        _DecProdcosto = 0
                        _DecProdganancia = 0
                        ' The price is assigned straight from the column, so a DBNull here throws
                        ' into the handler.
                        _DecProdprecio = _dtbtablaProductosViejo.Rows(iprod).Item("precio")

                        _IntProdTipo = 1  ' es tipo servicio

                        ' The legacy unit text is mapped to the ID written into prod_unidadID.
                        contidUnidad = ObtenerUnidadID(_dtbtablaProductosViejo.Rows(iprod).Item("medida").ToString)

                        ' The progress row is marked as a success (Cells(3)=0) before the
                        ' statement runs.
                        log.Rows.Add()
                        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Producto " & _StrProddescripcion
                        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                        LabelX12Operacion.Text = "Importando Producto: " & iprod & " de " & _dtbtablaProductosViejo.Rows.Count

                        ' The code GENERICO is never inserted; the existing row with that code is
                        ' updated in place instead, so the import does not fail on a duplicate
                        ' code.
                        If _StrProdcodigo = "GENERICO" Then
                            instruccion = "UPDATE cat_productos SET prod_descripcion='" & Replace(_StrProddescripcion, "'", "''") & "',prod_costo=" & _DecProdcosto & ",prod_utilidad=" & _DecProdganancia & ",prod_precio=" & _DecProdprecio & ",prod_tipoID=" & _IntProdTipo & ",prod_proveedorID=1,prod_unidadID=" & contidUnidad & " WHERE prod_codigo='" & _StrProdcodigo & "';"
                        Else
                            instruccion = "INSERT INTO cat_productos (prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)VALUES('" & Replace(_StrProdcodigo, "'", "''") & "','" & Replace(_StrProddescripcion, "'", "''") & "'," & _DecProdcosto & "," & _DecProdganancia & "," & _DecProdprecio & "," & _IntProdTipo & ",1," & contidUnidad & ");"

                        End If

                        conectorBDecc3.ejecuta_sentencia(instruccion)
                        _strMensajeDeError = conectorBDecc3.mensaje_de_error

                        If _strMensajeDeError <> "" Then


                            ' Unlike the client loop, a failure adds a second row with the error,
                            ' so the earlier progress row stays marked 0.
                            log.Rows.Add()
                            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Hubo un Error al agregar el Producto: '" & _StrProddescripcion & "' El error Fue: " & _strMensajeDeError
                            log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                            log.Rows(log.Rows.Count - 1).Cells(4).Value = System.DateTime.Now.Date & " " & System.DateTime.Now.Hour.ToString("00") & ":" & System.DateTime.Now.Minute.ToString("00") & ":" & System.DateTime.Now.Second.ToString("00") & ":" & System.DateTime.Now.Millisecond.ToString("000")
                        Else

                            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                            log.Rows(log.Rows.Count - 1).Cells(4).Value = System.DateTime.Now.Date & " " & System.DateTime.Now.Hour.ToString("00") & ":" & System.DateTime.Now.Minute.ToString("00") & ":" & System.DateTime.Now.Second.ToString("00") & ":" & System.DateTime.Now.Millisecond.ToString("000")

                            _totalImportados_PRODUCTOS = _totalImportados_PRODUCTOS + 1
                        End If

                        ' As with clients, the bar shows the index of the row just processed.
                        ProgressBarX1.Value = iprod
                        instruccion = ""
                    Next


                End If

            End If

        Catch ex As Exception

            ' The exception message goes into the shared flag, where callers read it the same way
            ' as a database error.
            _strMensajeDeError = ex.Message

        End Try

        ' Ahora Obtenemos Todo el catalogo de Productos
        ' ya con todo lo que se haya importado.
        _dtbProductos = conectorBDecc3.consultar_tabla("Select * From cat_productos")

        ' The writer is released after the product reload, and the reader afterwards.
        conectorBDecc3.Dispose()
        conectorBD.Dispose()
        System.GC.Collect()

    End Sub

End Class
End Namespace
