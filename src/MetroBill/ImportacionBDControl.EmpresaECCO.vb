' Copies company data and catalog values from a source database, opened through RutaAnterior, into
' a target database named by My.Settings.CadenaConexion, and maps imported values to target IDs
' through in-memory DataTables. ImportarEmpresaECCO reads the rfcs table into _dtbEmpresa. It
' updates company 1 from the first row and inserts later rows under emp_ID equal to their position
' plus one, giving each a series row, a fiscal regime and a company-regime link, and writes
' outcomes to the log grid. CargarDatosTemporalesTablasECCO adds missing payment-method and
' unit-of-measure descriptions to the target and then calls CargarTablasTemporales. The Obtener
' functions read DataTable fields that must already be loaded; on an exception they store its
' message in _strMensajeDeError and return 0.
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl
#Region "Variables globales, objetos"

    'Este codigo pertence a la sincronizacion a ECCO

#End Region


    ''' <summary>
    ''' Lee de la BD a la que se va a sincronizar todas las empresas existentes, las que no existan en la actual se agregan
    ''' </summary>
    Public Sub ImportarEmpresaECCO()
        ' localConexion only reads the source database, and conexionWeb receives every UPDATE and
        ' INSERT; both use the same connection type setting.
        Dim localConexion As New clsConectorBD.clsConectorBD(RutaAnterior, My.Settings.TipoConexion)
        Dim conexionWeb As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Aliases rename the source columns to the target's emp_ field names, so the statements
        ' below read each value under the name of the column it fills; serie, folioini and
        ' regimenfiscal feed the series and regime steps.
        Dim strConsultaEmpresa As String = "SELECT rfc, nombre AS emp_nombre,calle AS emp_calle,numext AS emp_noexterior,numint AS emp_nointerior,colonia AS emp_colonia,cp AS emp_codigopostal,localidad AS emp_localidad,municipio AS emp_municipio,estado AS emp_estado,pais AS emp_pais,telefono AS emp_telefono,email AS emp_correo, serie, folioini, regimenfiscal FROM rfcs"

        'Obtenemos las empresas
        _dtbEmpresa = localConexion.consultar_tabla(strConsultaEmpresa)

        Dim cont As Integer = 0

        ' Row position decides the target IDs: row cont maps to emp_ID cont + 1, so reordering the
        ' source rows changes which company gets which ID. With no rows the loop body never runs.
        For cont = 0 To _dtbEmpresa.Rows.Count - 1

            ' The first row overwrites the existing company with emp_ID 1 instead of inserting
            ' one; if no such row exists, the UPDATE matches nothing.
            If cont = 0 Then 'Si es el primer registro, actualizamos la empresa principal (que siempre es la 0)

                ' Each text value has its single quotes doubled so it stays inside its SQL
                ' literal, e.g. O'Neil becomes O''Neil. Certificate, key, folder, logo and similar
                ' fields are set to empty strings, so any previous values are cleared.
                Dim sentencia As String = "UPDATE cat_empresas SET emp_nombre = '" & _dtbEmpresa.Rows(cont)("emp_nombre").ToString().Replace("'", "''") & "',emp_curp ='',emp_nombrecomercial = '" & _dtbEmpresa.Rows(cont)("emp_nombre").ToString().Replace("'", "''") & "',emp_telefono = '" & _dtbEmpresa.Rows(cont)("emp_telefono").ToString().Replace("'", "''") & "',emp_sitioweb = '',emp_correo = '" & _dtbEmpresa.Rows(cont)("emp_correo").ToString().Replace("'", "''") & "',emp_eslogan = '',emp_calle = '" & _dtbEmpresa.Rows(cont)("emp_calle").ToString().Replace("'", "''") & "', emp_noexterior = '" & _dtbEmpresa.Rows(cont)("emp_noexterior").ToString().Replace("'", "''") & "', emp_nointerior = '" & _dtbEmpresa.Rows(cont)("emp_nointerior").ToString().Replace("'", "''") & "', emp_colonia = '" & _dtbEmpresa.Rows(cont)("emp_colonia").ToString().Replace("'", "''") & "',emp_localidad = '" & _dtbEmpresa.Rows(cont)("emp_localidad").ToString().Replace("'", "''") & "', emp_referencia = '',emp_municipio = '" & _dtbEmpresa.Rows(cont)("emp_municipio").ToString().Replace("'", "''") & "',emp_estado = '" & _dtbEmpresa.Rows(cont)("emp_estado").ToString().Replace("'", "''") & "',emp_pais = '" & _dtbEmpresa.Rows(cont)("emp_pais").ToString().Replace("'", "''") & "',emp_codigopostal = '" & _dtbEmpresa.Rows(cont)("emp_codigopostal").ToString().Replace("'", "''") & "',emp_archivocertificado ='', emp_archivollave ='',emp_clavellave ='',emp_carpetaxml = '',emp_carpetapdf ='',emp_carpetapagos = '',emp_archivologo ='', emp_leyendapagare ='',emp_registropatronal ='', emp_rfc='" & _dtbEmpresa.Rows(cont)("rfc").ToString().Replace("'", "''") & "' WHERE(emp_ID = " & (cont + 1).ToString() & ");"
                conexionWeb.ejecuta_sentencia(sentencia)
                ' Success is judged only by an empty mensaje_de_error after the call. Success adds
                ' a grid row with image 0 and status 0; failure adds image 1, status 1 and the
                ' error text appended to the message.
                If conexionWeb.mensaje_de_error = "" Then
                    log.Rows.Add()
                    log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importacion de Empresa"
                    log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                    ' The time is built from separately read Hour, Minute, Second and Millisecond
                    ' values, zero-padded to 2, 2, 2 and 3 digits and joined with colons after the
                    ' date, e.g. 9:05:03.007 ends in 09:05:03:007.
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date + " " + DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00") + ":" + DateTime.Now.Second.ToString("00") + ":" + DateTime.Now.Millisecond.ToString("000")
                Else
                    log.Rows.Add()
                    log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al Importacion de Empresa" + conexionWeb.mensaje_de_error
                    log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                    log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                    log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date + " " + DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00") + ":" + DateTime.Now.Second.ToString("00") + ":" + DateTime.Now.Millisecond.ToString("000")
                End If


                'Aqui debo agregar la serie, folio
                Dim maximoID, serieFolio, seriecantidad, seriePagos As String

                ' The next series ID is MAX(ser_ID) + 1, e.g. 7 gives 8; an empty result, as with
                ' an empty table, starts at 0.
                maximoID = conexionWeb.ejecutar_escalar("SELECT MAX(ser_ID) FROM cat_series")
                If maximoID <> "" Then
                    maximoID = (CInt(maximoID) + 1).ToString
                Else
                    maximoID = "0"
                End If
                serieFolio = "1"
                ' An empty folioini starts the folio at 1. Otherwise the text is placed in the
                ' statement unquoted, so it has to be valid numeric SQL.
                If _dtbEmpresa.Rows(cont)("folioini").ToString() = "" Then
                    serieFolio = "1"
                Else
                    serieFolio = _dtbEmpresa.Rows(cont)("folioini").ToString()
                End If
                seriecantidad = "10000"
                seriePagos = "0"

                'Insertar
                sentencia = "INSERT INTO cat_series VALUES (" & maximoID & ", 1, "
                ' The INSERT has no column list, so the values must follow cat_series column
                ' order: ID, company 1, series text, starting folio, 10000, 0 and True.
                sentencia += "'" & _dtbEmpresa.Rows(cont)("serie").ToString().Replace("'", "''") & "', "
                sentencia += serieFolio & ", "
                sentencia += seriecantidad & ", "
                sentencia += seriePagos & ", "
                sentencia += "True);"

                conexionWeb.ejecuta_sentencia(sentencia)
                ' Errors from here on show a message box and the loop goes on; they add no row to
                ' the log grid.
                If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)

                'Obtenemos el id del regimen fiscal
                maximoID = conexionWeb.ejecutar_escalar("SELECT reg_ID FROM cat_RegimenFiscal WHERE reg_descripcion= '" & _dtbEmpresa.Rows(cont)("regimenfiscal").ToString().Replace("'", "''") & "'")
                ' An empty result means no regime has exactly this description. One is inserted
                ' with status True, and its ID is taken as MAX(reg_ID), on the assumption that the
                ' newest row has the highest ID.
                If maximoID = "" Then
                    sentencia = "INSERT INTO cat_RegimenFiscal (reg_descripcion, reg_estatus) VALUES ("
                    sentencia += "'" & _dtbEmpresa.Rows(cont)("regimenfiscal").ToString().Replace("'", "''") & "', True);"
                    conexionWeb.ejecutar_escalar(sentencia)
                    If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)
                    maximoID = conexionWeb.ejecutar_escalar("SELECT MAX(reg_ID) FROM cat_RegimenFiscal")
                End If

                Dim resultadoRegimenEmpresa As String = conexionWeb.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID= 1 AND rel_regimenID = " + maximoID)

                ' The link between company 1 and the regime is added only when the count comes
                ' back as the string "0", so running the import again does not duplicate the pair.
                If conexionWeb.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID= 1 AND rel_regimenID = " + maximoID) = "0" Then

                    sentencia = "INSERT INTO rel_empresa_regimen VALUES(1, " + maximoID + ");"
                    conexionWeb.ejecutar_escalar(sentencia)
                    If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)
                End If

            Else
                'Si la empresa no es la principal y no ha sido importada, la agregamos
                If _dtbEmpresa.Rows(cont)("emp_nombre").ToString() <> _dtbEmpresa.Rows(0)("emp_nombre").ToString() Then
                    ' Rows whose name equals the first row's name are skipped with no company,
                    ' series or regime, but they still use up an index. With names A, A, B,
                    ' company B gets emp_ID 3.
                    Dim strSentencia As String
                    ' The emp_ID is passed as quoted text of cont + 1. emp_carpetapagos and
                    ' emp_registropatronal are not in the column list, so they take the table's
                    ' defaults.
                    strSentencia = "INSERT INTO cat_empresas (emp_ID, emp_nombre, emp_curp, emp_nombrecomercial, emp_telefono, emp_sitioweb, emp_correo, emp_eslogan, emp_calle, emp_noexterior, emp_nointerior, emp_colonia, emp_localidad, emp_referencia, emp_municipio, emp_estado, emp_pais, emp_codigopostal, emp_archivocertificado, emp_archivollave, emp_clavellave, emp_carpetaxml, emp_carpetapdf, emp_archivologo, emp_leyendapagare, emp_rfc) VALUES ('" & (cont + 1).ToString() & "','" & _dtbEmpresa.Rows(cont)("emp_nombre").ToString().Replace("'", "''") & "','','" & _dtbEmpresa.Rows(cont)("emp_nombre").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_telefono").ToString().Replace("'", "''") & "','','','','" & _dtbEmpresa.Rows(cont)("emp_calle").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_noexterior").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_nointerior").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_colonia").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_localidad").ToString().Replace("'", "''") & "','','" & _dtbEmpresa.Rows(cont)("emp_municipio").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_estado").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_pais").ToString().Replace("'", "''") & "','" & _dtbEmpresa.Rows(cont)("emp_codigopostal").ToString().Replace("'", "''") & "','','','','','','','','" & _dtbEmpresa.Rows(cont)("rfc").ToString().Replace("'", "''") & "'); "
                    conexionWeb.ejecuta_sentencia(strSentencia)
                    ' A failed insert shows a message box and also adds an error row to the log
                    ' grid below.
                    If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)

                    If conexionWeb.mensaje_de_error = "" Then
                        log.Rows.Add()
                        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importacion de Empresa"
                        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date + " " + DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00") + ":" + DateTime.Now.Second.ToString("00") + ":" + DateTime.Now.Millisecond.ToString("000")
                    Else
                        log.Rows.Add()
                        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al Importacion de Empresa" + conexionWeb.mensaje_de_error
                        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                        log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date + " " + DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00") + ":" + DateTime.Now.Second.ToString("00") + ":" + DateTime.Now.Millisecond.ToString("000")
                    End If


                    'Aqui debo agregar la serie, folio
                    Dim maximoID, serieFolio, seriecantidad, seriePagos As String

                    ' The series ID, folio and fixed amounts follow the same rules as for the
                    ' first company.
                    maximoID = conexionWeb.ejecutar_escalar("SELECT MAX(ser_ID) FROM cat_series")
                    If maximoID <> "" Then
                        maximoID = (CInt(maximoID) + 1).ToString
                    Else
                        maximoID = "0"
                    End If
                    serieFolio = "1"
                    If _dtbEmpresa.Rows(cont)("folioini").ToString() = "" Then
                        serieFolio = "1"
                    Else
                        serieFolio = _dtbEmpresa.Rows(cont)("folioini").ToString()
                    End If
                    seriecantidad = "10000"
                    seriePagos = "0"

                    'Insertar
                    strSentencia = "INSERT INTO cat_series VALUES (" & maximoID & ","
                    ' The company column gets cont + 1, the same emp_ID just inserted, so the
                    ' series belongs to this company rather than company 1.
                    strSentencia += (cont + 1).ToString() & ", "
                    strSentencia += "'" & _dtbEmpresa.Rows(cont)("serie").ToString().Replace("'", "''") & "', "
                    strSentencia += serieFolio & ", "
                    strSentencia += seriecantidad & ", "
                    strSentencia += seriePagos & ", "
                    strSentencia += "True);"

                    conexionWeb.ejecuta_sentencia(strSentencia)
                    If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)

                    'Obtenemos el id del regimen fiscal
                    maximoID = conexionWeb.ejecutar_escalar("SELECT reg_ID FROM cat_RegimenFiscal WHERE reg_descripcion= '" & _dtbEmpresa.Rows(cont)("regimenfiscal").ToString().Replace("'", "''") & "'")
                    ' The regime is looked up or created exactly as for the first company;
                    ' maximoID then holds a reg_ID and no longer a series ID.
                    If maximoID = "" Then
                        strSentencia = "INSERT INTO cat_RegimenFiscal (reg_descripcion, reg_estatus) VALUES ("
                        strSentencia += "'" & _dtbEmpresa.Rows(cont)("regimenfiscal").ToString().Replace("'", "''") & "', True);"
                        conexionWeb.ejecutar_escalar(strSentencia)
                        If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)
                        maximoID = conexionWeb.ejecutar_escalar("SELECT MAX(reg_ID) FROM cat_RegimenFiscal")
                    End If


                    Dim resultadoRegimenEmpresa As String = conexionWeb.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID=" + (cont + 1).ToString() + " AND rel_regimenID = " + maximoID)
                    ' The link is made for company cont + 1 and added only if that pair is not
                    ' already present.
                    If conexionWeb.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID=" + (cont + 1).ToString() + " AND rel_regimenID = " + maximoID) = "0" Then
                        strSentencia = "INSERT INTO rel_empresa_regimen VALUES(" + (cont + 1).ToString() + ", " + maximoID + ");"
                        conexionWeb.ejecutar_escalar(strSentencia)
                        If conexionWeb.mensaje_de_error <> "" Then MessageBoxes.Show(conexionWeb.mensaje_de_error)
                    End If

                End If

            End If

        Next

        ' Both connections are released only after every row has been processed.
        localConexion.Dispose()
        conexionWeb.Dispose()
    End Sub
    ''' <summary>
    ''' Obtine el ID de la ForPag de la fuente, en relacion a la ForPag de la BDWeb
    ''' </summary>
    ''' <param name="descripcion"></param>
    ''' <returns></returns>
    Public Function ObtenerMetodoPagoIDECCO(ByVal descripcion As String) As Integer
        ' An empty description returns 1 with no lookup. Otherwise the first exact match in
        ' _dtbmetodoPago gives met_ID, and no match returns 0.
        Dim id As Integer = 0
        If descripcion = "" Then Return 1
        Try
            ' The description goes into the filter without doubled quotes. A value containing a
            ' single quote makes the expression invalid, and the catch block then returns 0.
            Dim resultado() As DataRow = _dtbmetodoPago.Select("met_descripcion='" & descripcion & "'")
            If resultado.Length > 0 Then
                id = CInt(resultado(0)("met_ID"))
                Return id
            End If
        Catch unEx As Exception
            _strMensajeDeError = unEx.Message
            Return id
        End Try
        Return id
    End Function

    ''' <summary>
    ''' Carga las condiciones de pago, y las condiciones de pago
    ''' </summary>
    Public Sub CargarDatosTemporalesTablasECCO()

        ' conexionWeb receives the catalog inserts, and conexionLocal supplies the distinct source
        ' values.
        Dim conexionWeb As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim conexionLocal As New clsConectorBD.clsConectorBD(RutaAnterior, My.Settings.TipoConexion)

        ' The distinct formadepago values of clients and of invoices both go into the same
        ' cat_metodopago catalog, along with the distinct product units.
        Dim strConsultaCondicionPago As String = "SELECT DISTINCT formadepago FROM clientes;"
        Dim strConsultaFormaPago As String = "SELECT DISTINCT formadepago FROM facturas;"
        Dim strConsultaUnidadMedida As String = "SELECT DISTINCT medida FROM productos;"

        _dtbcondicionesPago = conexionLocal.consultar_tabla(strConsultaCondicionPago)

        Dim dbtFormaPago As DataTable
        dbtFormaPago = conexionLocal.consultar_tabla(strConsultaFormaPago)

        ' DataTable is a reference type, so _dtbmetodoPago now points at the same object as
        ' _dtbcondicionesPago; no copy is made.
        _dtbmetodoPago = _dtbcondicionesPago


        _dtbunidadMedida = conexionLocal.consultar_tabla(strConsultaUnidadMedida)

        'Iterar las coondiciones de pago para insertarlas en la BDWEB
        strConsultaCondicionPago = Nothing
        strConsultaFormaPago = Nothing
        strConsultaUnidadMedida = Nothing

        ' A value is inserted only if cat_metodopago has no row with exactly that description,
        ' using fixed met_numoblig 1 and status 1. A value found in both clients and invoices is
        ' inserted once, because this first loop's insert is visible to the second loop's check.
        For cont As Integer = 0 To _dtbcondicionesPago.Rows.Count - 1

            Dim strConsulta As String = "Select met_descripcion From cat_metodopago where met_descripcion='" & _dtbcondicionesPago.Rows(cont)("formadepago").ToString().Replace("'", "''") & "'"
            Dim drMetodoPago As DataRow
            drMetodoPago = conexionWeb.obtener_renglon(strConsulta)
            ' The check reads drMetodoPago.Table.Rows.Count, so obtener_renglon must return a row
            ' attached to a table even when the query matches nothing.
            If drMetodoPago.Table.Rows.Count = 0 Then
                Dim strSentencia As String = "INSERT INTO cat_metodopago (met_descripcion,met_numoblig,met_estatus) VALUES('" & _dtbcondicionesPago.Rows(cont)("formadepago").ToString().Replace("'", "''") & "',1,1)"
                conexionWeb.ejecuta_sentencia(strSentencia)
            End If

        Next


        ' The invoice values go through the same check-then-insert against cat_metodopago as the
        ' client values above.
        For cont As Integer = 0 To dbtFormaPago.Rows.Count - 1

            Dim strConsulta As String = "Select met_descripcion From cat_metodopago where met_descripcion='" & dbtFormaPago.Rows(cont)("formadepago").ToString().Replace("'", "''") & "'"
            Dim drMetodoPago As DataRow
            drMetodoPago = conexionWeb.obtener_renglon(strConsulta)
            If drMetodoPago.Table.Rows.Count = 0 Then
                Dim strSentencia As String = "INSERT INTO cat_metodopago (met_descripcion,met_numoblig,met_estatus) VALUES('" & dbtFormaPago.Rows(cont)("formadepago").ToString().Replace("'", "''") & "',1,1)"
                conexionWeb.ejecuta_sentencia(strSentencia)
            End If

        Next


        ' Units of measure follow the same check-then-insert pattern against cat_unidadmedida,
        ' with status 1.
        For cont As Integer = 0 To _dtbunidadMedida.Rows.Count - 1
            Dim strConsulta As String = "SELECT um_descripcion From cat_unidadmedida where um_descripcion='" & _dtbunidadMedida.Rows(cont)("medida").ToString().Replace("'", "''") & "'"
            Dim drUnidadMedida As DataRow
            drUnidadMedida = conexionWeb.obtener_renglon(strConsulta)
            If drUnidadMedida.Table.Rows.Count = 0 Then
                Dim strSentencia As String = "INSERT INTO cat_unidadmedida (um_descripcion,um_estatus) VALUES('" & _dtbunidadMedida.Rows(cont)("medida").ToString().Replace("'", "''") & "',1)"
                conexionWeb.ejecuta_sentencia(strSentencia)
            End If
        Next


        ' The source-value tables are disposed here, and GC.Collect forces an immediate garbage
        ' collection before the connections are released.
        _dtbcondicionesPago.Dispose()
        dbtFormaPago.Dispose()
        _dtbunidadMedida.Dispose()


        GC.Collect()

        conexionWeb.Dispose()
        conexionLocal.Dispose()


        ' CargarTablasTemporales runs only after all catalog inserts have been sent to the target.
        CargarTablasTemporales()
    End Sub


    ''' <summary>
    ''' Se obtiene el ClienteID de la tabla CategoriaClientes de ECCO
    ''' </summary>
    ''' <param name="codigoCliente"></param>
    ''' <returns></returns>
    Public Function ObtenerClienteID(ByVal codigoCliente As String) As Integer
        Dim id As Integer = 0

        ' Lookups run on the trimmed code, e.g. " 00123 " becomes "00123".
        codigoCliente = codigoCliente.Trim

        Try
            ' The search order is an exact cli_codigo match, then a cli_razonsocial containing the
            ' code (LIKE with % on both sides), then the row named 'CLIENTE GENERAL'. The first
            ' column of the first match is returned.
            Dim resultado() As DataRow = _dtbCliente.Select("cli_codigo='" & codigoCliente.Replace("'", "''") & "'")

            If resultado.Length > 0 Then
                id = resultado(0).ItemArray(0)
            Else

                resultado = _dtbCliente.Select("cli_razonsocial like '%" & codigoCliente.Replace("'", "''") & "%'")

                If resultado.Length = 0 Then
                    resultado = _dtbCliente.Select("cli_razonsocial='CLIENTE GENERAL'")
                End If

                ' If even the fallback finds nothing, resultado(0) throws, and the catch block
                ' leaves id at 0.
                id = resultado(0).ItemArray(0)

            End If

        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
        Return id
    End Function

    Public Function ObtenerEmpreaID(ByVal sucursal As Integer) As Integer
        Dim id As Integer = 0
        Try
            ' The filter needs _dtbEmpresa to hold an emp_ID column. A missing column or no match
            ' throws, and 0 is returned.
            Dim resultado() As DataRow = _dtbEmpresa.Select("emp_ID=" & sucursal & "")
            id = resultado(0).ItemArray(0)

        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
        Return id
    End Function
    ''' <summary>
    ''' A product matches only when both the trimmed description and the trimmed code are equal.
    ''' Otherwise the row named 'PRODUCTO GENÉRICO' is used, and 0 is returned if that is also
    ''' missing.
    ''' </summary>
    Public Function ObtenerProductoID(ByVal descripcion As String, ByVal codigo As String) As Integer
        descripcion = descripcion.Trim
        codigo = codigo.Trim
        Dim id As Integer = 0
        Try
            Dim resultado() As DataRow = _dtbProductos.Select("prod_descripcion='" & descripcion.Replace("'", "''") & "' AND prod_codigo='" & codigo.Replace("'", "''") & "'")
            If resultado.Length > 0 Then
                id = resultado(0).ItemArray(0)
            Else
                resultado = _dtbProductos.Select("prod_descripcion='PRODUCTO GENÉRICO'")
                id = resultado(0).ItemArray(0)
            End If
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
        Return id
    End Function
    Public Function ObtenerMonedaID(ByVal descripcion As String) As Integer
        Dim id As Integer = 0
        Try
            ' The currency must match its description exactly, with no fallback; no match makes
            ' resultado(0) throw, and 0 is returned.
            Dim resultado() As DataRow = _dtbmoneda.Select("mon_descripcion='" & descripcion & "'")
            id = resultado(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
        Return id
    End Function

    Public Function ObtenerClasificacionID(ByVal descripcion As String) As Integer
        Dim id As Integer = 0
        ' An empty description returns classification 1 without any lookup.
        If descripcion <> "" Then
            ' The text is converted implicitly to Integer before the Try, so non-numeric text
            ' throws to the caller instead of returning 0. For "3", the filter becomes clas_ID=3.
            Dim tmp As Integer = descripcion
            Try
                Dim resultado() As DataRow = _dtbClasificacion.Select("clas_ID=" & tmp.ToString() & "")
                id = resultado(0).ItemArray(0)
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        Else
            id = 1
        End If
        Return id
    End Function

End Class
End Namespace
