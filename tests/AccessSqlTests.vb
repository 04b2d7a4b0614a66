Imports System.Reflection
Imports Xunit

' The program's Access SQL on MariaDB, each through the job that sends it: backslashes in literals,
' SELECT TOP n, IIF / VAL / CINT, joins of texts with +, ISNULL as Access's True (-1) and
' INSERT INTO ... SELECT matched by name.
Public Class AccessSqlTests
    ''' <summary>
    ''' Company IDs used only by these tests. Borrar deletes both IDs from cat_certificados and
    ''' cat_empresas, so any company row a test creates under them is removed afterwards.
    ''' </summary>
    Private Const Empresa As Integer = 9171
    Private Const Otra As Integer = 9172

    ''' <summary>A client (name and RFC <paramref name="nombre"/>) of company <paramref name="empresa"/>.</summary>
    Private Shared Function Cliente(ByVal empresa As Object, ByVal nombre As String) As String
        ' The same text is stored as code-free name and RFC. The ID is then read back by RFC
        ' rather than taken from the insert, so a client with the same RFC left over from an
        ' earlier failed run could be the one returned.
        Ejecutar("INSERT INTO cat_clientes (cli_codigo, cli_rfc, cli_razonsocial) VALUES ('ASQ', @p0, @p0)", nombre)
        Dim id As String = Conector().ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & nombre & "'")
        ' The client is linked to the company as type 1, unblocked, with the description 'VENTAS'.
        ' Cliente_se_copia_a_otra_empresa expects that description to reappear on the copied link.
        Ejecutar("INSERT INTO rel_cli_emp (rce_empresaID, rce_clienteID, rce_tipoclienteID, rce_descripcion, rce_bloqueado) VALUES (@p0, @p1, 1, 'VENTAS', 0)", empresa, id)
        Return id
    End Function

    ''' <summary>The client, its invoices and the test's companies.</summary>
    Private Shared Sub Borrar(ByVal nombre As String)
        ' Invoices go first, while the client row still exists for the subquery to find their
        ' cfdi_clienteID.
        Ejecutar("DELETE FROM top_cfd WHERE cfdi_clienteID IN (SELECT cli_ID FROM cat_clientes WHERE cli_rfc = @p0)", nombre)
        BaseDatosTests.BorrarCliente(nombre)
        ' Certificates are deleted before the companies they belong to.
        Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID IN (@p0, @p1)", Empresa, Otra)
        Ejecutar("DELETE FROM cat_empresas WHERE emp_ID IN (@p0, @p1)", Empresa, Otra)
    End Sub

    ' The company's certificate, key and folders keep their backslashes.
    <Fact>
    Public Sub Rutas_de_la_empresa_se_guardan_con_sus_diagonales()
        Preparar()
        ' The paths are built with literal backslashes so the test sees whether they survive being
        ' written through SQL, where MariaDB treats a backslash inside a quoted literal as an
        ' escape.
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "accesssql")
        IO.Directory.CreateDirectory(IO.Path.Combine(carpeta, "sellos"))
        Dim cer As String = carpeta & "\sellos\csd.cer", key As String = carpeta & "\sellos\csd.key"
        ' The byte contents are arbitrary; only the files' existence and paths matter here.
        IO.File.WriteAllBytes(cer, {1, 2, 3})
        IO.File.WriteAllBytes(key, {4, 5, 6})
        Try
            Dim nueva As New clsEmpresas
            ' The three folder paths end in a backslash, the hardest case, since an unescaped
            ' backslash there would swallow the literal's closing quote.
            nueva.insertar_empresa(Empresa, "EMPRESA DE RUTAS", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", cer, key, "clave",
                                   carpeta & "\xml\", carpeta & "\pdf\", carpeta & "\pagos\", "", "", "", "AAA010101AAA", "", "")
            ' Prefixing "" turns a Nothing message into "", so the assertion passes whether the
            ' message is null or empty.
            Assert.Equal("", "" & nueva.mensajeDeError)
            Dim leida As New clsEmpresas
            leida.obtener_datos(Empresa)
            Assert.Equal(cer, leida.archivocertificado)
            Assert.Equal(key, leida.archivollave)
            Assert.Equal(carpeta & "\xml\", leida.carpetaxml)
        Finally
            ' No client is created in this test; the call is made for its certificate and company
            ' deletes, which remove company 9171.
            Borrar("SIN CLIENTE")
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' The free edition's product search (every SELECT made SELECT TOP 2) gives at most two rows.
    <Fact>
    Public Sub Busqueda_de_productos_de_la_edicion_gratuita_da_dos_renglones()
        Preparar()
        ' The test assumes the database is set to the free edition, where the search is limited to
        ' two rows; any other setting fails here rather than later.
        Assert.Equal(1, CInt(Ajustes("TipoVersion")))
        ' INSERT IGNORE lets a type or unit left by an earlier run stand instead of failing. The
        ' finally block deletes them either way.
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9017, 'Tipo de prueba', 16, 0, 0)")
        Ejecutar("INSERT IGNORE INTO cat_unidadmedida (um_ID, um_descripcion) VALUES (9017, 'PIEZA')")
        Try
            For Each codigo As String In {"ASQ-1", "ASQ-2", "ASQ-3"}
                Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_bloqueado, prod_modulo) VALUES (@p0, 'Producto de búsqueda', 9017, 9017, 10, 0, 1)", codigo)
            Next
            Dim p As New clsProductos
            Dim tabla As DataTable = p.busqueda_productos("ASQ-", "", "", "")
            Assert.Equal("", "" & p.mensajeDeError)
            ' The comparison is ordered, so it also checks that the two rows kept are the first
            ' two codes.
            Assert.Equal({"ASQ-1", "ASQ-2"}, tabla.Rows.Cast(Of DataRow).Select(Function(r) r("Codigo").ToString))
        Finally
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo LIKE 'ASQ-%'")
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9017")
            Ejecutar("DELETE FROM cat_unidadmedida WHERE um_ID = 9017")
        End Try
    End Sub

    ' The next product code (MAX(VAL(...))) and employee number (MAX(CINT(...))).
    <Fact>
    Public Sub Codigos_siguientes_de_producto_y_de_empleado()
        Preparar()
        ' The expected next code 98766 holds only if no numeric product code above 98765 already
        ' exists; the type and unit ID 1 are assumed present.
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_modulo) VALUES ('98765', 'Código alto', 1, 1, 1)")
        Dim id As String = Cliente(1, "ASQ010101EMP")
        ' An employee needs a client, so one is created in company 1. The expected next number is
        ' 98771, the stored maximum 98770 plus one.
        Ejecutar("INSERT INTO cat_empleados (empl_clienteID, empl_numero) VALUES (@p0, '98770')", id)
        Try
            Dim p As New clsProductos
            Assert.Equal("98766", p.generarCodigoProducto())
            Assert.Equal("", "" & p.mensajeDeError)
            Dim e As New clsEmpleados
            Assert.Equal("98771", e.generar_codigo_empleado())
            Assert.Equal("", "" & e.mensajeDeError)
        Finally
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = '98765'")
            Borrar("ASQ010101EMP")
        End Try
    End Sub

    ' The cut report (IIF): a credit note counts negative, an invoice positive; today's cut, and a
    ' cut over a range that ends today (its last day's invoices included).
    <Fact>
    Public Sub Corte_resta_las_notas_de_credito()
        Preparar()
        Dim id As String = Cliente(1, "ASQ010101CRT")
        Dim hoy As String = Date.Today.ToString("yyyy-MM-dd") & "T10:00:00"
        ' The same value, 1 or 2, is used as folio, classification and voucher type, giving two
        ' documents of 116 each that the report must return as -116 and +116.
        For Each clase As Integer In {1, 2}
            Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_fecha, cfdi_total, cfdi_subtotal, cfdi_descuento, cfdi_uuid, cfdi_clienteID, cfdi_estatus, cfdi_clasificacionID, cfdi_tipocomprobanteID, cfdi_metodopagoID, cfdi_formadepago) " &
                     "VALUES ('ASQCORTE', @p0, 1, @p1, 116, 100, 0, @p2, @p3, 1, @p0, @p0, 1, 'Pago en una sola exhibición')", clase, hoy, Guid.NewGuid().ToString(), id)
        Next
        Try
            Using d As New Dialogos
                Dim datos As DataSet = Nothing
                ' Each form the program opens passes through here. The report form's dataset is
                ' captured and the form is closed so the test does not block, and False is
                ' returned for any other form.
                d.Respuesta = Function(f)
                                  If TypeOf f IsNot frmReportes Then Return False
                                  datos = CType(f, frmReportes).dtsDatos
                                  f.Close()
                                  Return True
                              End Function
                ' The first pass keeps the control's default of today's cut. The second pass ends
                ' its range today, so the 10:00 invoices are only found if the last day is counted
                ' to its end.
                For Each rango As Boolean In {False, True}
                    ' Reset on each pass so the second pass cannot succeed with the first pass's
                    ' dataset.
                    datos = Nothing
                    Dim corte As New MetroBill.CorteControl
                    Using PantallasTests.Mostrar(corte)
                        ' Company 1 and series ASQCORTE match the inserted invoices, so only these
                        ' two rows should come back.
                        CType(Miembro(corte, "cbxEmpresa"), ComboBox).SelectedValue = 1
                        CType(Miembro(corte, "rbtSerie"), CheckBox).Checked = True
                        CType(Miembro(corte, "cbxSerie"), ComboBox).Text = "ASQCORTE"
                        If rango Then
                            CType(Miembro(corte, "rbRangoEspecificado"), RadioButton).Checked = True
                            CType(Miembro(corte, "dtpDesde"), DateTimePicker).Value = Date.Today.AddDays(-2)
                            CType(Miembro(corte, "dtpHasta"), DateTimePicker).Value = Date.Today
                        End If
                        CType(Miembro(corte, "btnImprimir"), Button).PerformClick()
                    End Using
                    Assert.True(datos IsNot Nothing, d.Todo)
                    Assert.DoesNotContain("Error al recuperar", d.Todo)
                    ' The totals are sorted before comparing, so row order in the report does not
                    ' matter.
                    Assert.Equal({-116.0, 116.0}, datos.Tables("TOP_CFD").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("TOTAL"))).OrderBy(Function(t) t))
                Next
            End Using
        Finally
            Borrar("ASQ010101CRT")
        End Try
    End Sub

    ' The regime list shows each regime's key and description.
    <Fact>
    Public Sub Lista_de_regimenes_muestra_clave_y_descripcion()
        Preparar()
        Dim combo As New DevComponents.DotNetBar.Controls.ComboBoxEx
        Dim regimenes As New clsRegimenes
        regimenes.colocar_regimenes(combo)
        Assert.Equal("", "" & regimenes.mensajeDeError)
        ' The description is read from the catalog rather than written into the test. Each combo
        ' entry is expected to be key, hyphen and description in the reg_descripcion column.
        Dim descripcion As String = Conector().ejecutar_escalar("SELECT reg_descripcion FROM cat_RegimenFiscal WHERE reg_clave = '601'")
        Assert.Contains("601-" & descripcion, CType(combo.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("reg_descripcion").ToString))
    End Sub

    ' The invoice list's XML and Pago ticks: ticked only where the file is stored.
    <Fact>
    Public Sub Lista_de_facturas_marca_xml_y_pago_segun_lo_guardado()
        Preparar()
        Dim nombre As String = "ASQ010101LST"
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    ' The client and invoices are created in whichever company the main window
                    ' selected, so the search there finds them.
                    Dim empresa As Object = CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue
                    Dim id As String = Cliente(empresa, nombre)
                    ' Folio 1 has a stored XML and no payment file, and folio 2 the reverse; the
                    ' ticks must follow the stored columns, not the folio.
                    Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_clienteID, cfdi_clasificacionID, cfdi_tipocomprobanteID, cfdi_metodopagoID, cfdi_archivoxml, cfdi_archivopago) VALUES " &
                             "('ASQ', '1', @p0, @p1, 1, 1, 1, '<cfdi/>', NULL), ('ASQ', '2', @p0, @p1, 1, 1, 1, NULL, 'pago.pdf')", empresa, id)
                    CType(Miembro(ventana, "tabCFDI"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    CType(Miembro(ventana, "txtCliente"), Control).Text = nombre
                    CType(Miembro(ventana, "chbNombre"), CheckBox).Checked = True
                    ' The date range is switched off because the inserted invoices carry no date.
                    CType(Miembro(ventana, "chbRango"), CheckBox).Checked = False
                    Pulsar(Miembro(ventana, "bbFacturaBusqueda"))
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvComprobantes"), DataGridView)
                    Assert.True(grid.Rows.Count = 2, d.Todo)
                    ' These checks assume the grid lists folio 1 before folio 2.
                    Assert.Equal({True, False}, {CBool(grid.Rows(0).Cells("XML").Value), CBool(grid.Rows(0).Cells("pago").Value)})
                    Assert.Equal({False, True}, {CBool(grid.Rows(1).Cells("XML").Value), CBool(grid.Rows(1).Cells("pago").Value)})
                End Using
            End Using
        Finally
            Borrar(nombre)
        End Try
    End Sub

    ' A client copied to another company from the clients tab.
    <Fact>
    Public Sub Cliente_se_copia_a_otra_empresa()
        Preparar()
        Dim nombre As String = "ASQ010101CPY"
        ' INSERT IGNORE keeps a destination company left from an earlier run; Borrar deletes it in
        ' the finally block.
        Ejecutar("INSERT IGNORE INTO cat_empresas (emp_ID, emp_nombre, emp_rfc) VALUES (@p0, 'EMPRESA DESTINO', 'AAA010101AAA')", Otra)
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabClientes"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    ' Lets the tab finish loading before its company combo is read.
                    Application.DoEvents()
                    Dim id As String = Cliente(CType(Miembro(ventana, "cbxEmpresaCli"), ComboBox).SelectedValue, nombre)
                    ' copiarclientes is private, so it is reached through reflection with the
                    ' client ID and destination company as strings. The test expects True and no
                    ' dialog shown.
                    Dim copiar As MethodInfo = ventana.GetType().GetMethod("copiarclientes", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Assert.True(CBool(copiar.Invoke(ventana, {id, CStr(Otra)})))
                    Assert.True(d.Vistos.Count = 0, d.Todo)
                End Using
            End Using
            ' The link in the destination company must keep the 'VENTAS' description set by
            ' Cliente.
            Assert.Equal("VENTAS", Conector().ejecutar_escalar("SELECT rce_descripcion FROM rel_cli_emp INNER JOIN cat_clientes ON cli_ID = rce_clienteID WHERE cli_rfc = '" & nombre & "' AND rce_empresaID = " & Otra))
        Finally
            Borrar(nombre)
        End Try
    End Sub

    ' A company's connection saved again with another connection type.
    <Fact>
    Public Sub Conexion_de_la_empresa_cambia_de_tipo()
        Preparar()
        Try
            Dim conexion As New clsConector
            ' The first save stores a mySQL connection for the company. The second save below
            ' changes the type for the same sucursal and uses a server name that contains a
            ' backslash.
            conexion.guardar_datos(CStr(Empresa), clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL, "metrobill", "metrobill", "127.0.0.1", "metrobill", "", False)
            Assert.Equal("", "" & conexion.mensajeDeError)
            conexion.guardar_datos(CStr(Empresa), clsConectorBD.clsConectorBD.tipo_de_conexion.SQL_Server, "sa", "clave", "SERVIDOR\SQLEXPRESS", "MetroBill", "", False)
            Assert.Equal("", "" & conexion.mensajeDeError)
            ' A single value is expected for the company, the second type's ID, so the second save
            ' must have changed the existing row.
            Assert.Equal("1", Conector().ejecutar_escalar("SELECT idTipo FROM of_conector WHERE sucursal = '" & Empresa & "'"))
        Finally
            Ejecutar("DELETE FROM of_conector WHERE sucursal = @p0", CStr(Empresa))
        End Try
    End Sub

    ' The import of an older database: a company not yet in the target keeps its logo's path. The
    ' program's user may not drop tables, so the old database's table stays, emptied.
    <Fact>
    Public Sub Importacion_de_empresa_nueva_guarda_la_ruta_del_logo()
        Preparar()
        Dim columnas() As String = {"nombre", "curp", "nombreCorto", "telefono", "paginaDeInternet", "correoElectronico", "slogan", "calle", "noExterior", "noInterior", "colonia", "localidad", "referencia", "municipio", "estado", "pais", "codigoPostal", "archivoCertificado", "archivoKey", "contrasena", "carpetaXML", "carpetaPDF", "rutaLogo", "Pagare", "nombreSucursal"}
        ' The old database's table is created with only the columns the import reads. IF NOT
        ' EXISTS reuses the emptied table a previous run left behind.
        Ejecutar("CREATE TABLE IF NOT EXISTS of_empresa (sucursal INT, imagenLogo LONGBLOB, " & String.Join(", ", columnas.Select(Function(c) c & " TEXT")) & ")")
        Try
            ' The logo path contains backslashes, and the image is a two-byte placeholder.
            Ejecutar("INSERT INTO of_empresa (sucursal, nombre, rutaLogo, imagenLogo) VALUES (@p0, 'IMPORTADA', 'C:\logos\logo.png', @p1)", Otra, New Byte() {1, 2})
            Using d As New Dialogos, importacion As New MetroBill.ImportacionBDControl
                ' RutaAnterior is private, so it is set through reflection to point the import at
                ' the test database.
                GetType(MetroBill.ImportacionBDControl).GetField("RutaAnterior", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(importacion, Cadena)
                Dim imagenes As ImageList = CType(Miembro(importacion, "listaImagenes"), ImageList)
                If imagenes.Images.Count = 0 Then imagenes.Images.AddRange({New Bitmap(1, 1), New Bitmap(1, 1)})
                importacion.importarEmpresas()
            End Using
            ' The path must come back unchanged, backslashes included.
            Assert.Equal("C:\logos\logo.png", Conector().ejecutar_escalar("SELECT emp_archivologo FROM cat_empresas WHERE emp_ID = " & Otra))
        Finally
            ' The whole table is emptied, not just this test's row, because it cannot be dropped.
            Ejecutar("DELETE FROM of_empresa")
            ' No client exists here; the call removes company 9172, created by the import.
            Borrar("SIN CLIENTE")
        End Try
    End Sub
End Class
