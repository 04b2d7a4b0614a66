Imports Xunit

' The program's catalogues on MariaDB through its own classes (clsCliente, clsProductos,
' clsEmpleados over clsConectorBD's mySQL type). Each test removes the rows it made.
Public Class BaseDatosTests

    ''' <summary>
    ''' One shared Random, so RFCs drawn in quick succession come from one sequence instead of from
    ''' new time-based seeds that could repeat.
    ''' </summary>
    Private Shared ReadOnly azar As New Random()

    ''' <summary>A well-formed RFC no other row has: 3 letters, a date, a random homoclave of digits.</summary>
    Friend Shared Function RfcNuevo(ByVal letras As String) As String
        ' Next's upper bound is exclusive, so the homoclave has three digits, 100 to 999. For
        ' example, RfcNuevo("PRU") can give "PRU010101457", twelve characters.
        Return letras & "010101" & azar.Next(100, 1000).ToString()
    End Function

    ''' <summary>
    ''' Deletes everything tied to an RFC. The link rows and employee rows are found through a
    ''' subquery on cat_clientes, so they must go before the client rows that subquery reads.
    ''' </summary>
    Friend Shared Sub BorrarCliente(ByVal rfc As String)
        Ejecutar("DELETE FROM rel_cli_emp WHERE rce_clienteID IN (SELECT cli_ID FROM cat_clientes WHERE cli_rfc = @p0)", rfc)
        Ejecutar("DELETE FROM cat_empleados WHERE empl_clienteID IN (SELECT cli_ID FROM cat_clientes WHERE cli_rfc = @p0)", rfc)
        Ejecutar("DELETE FROM cat_clientes WHERE cli_rfc = @p0", rfc)
    End Sub

    <Fact>
    Public Sub Cliente_se_inserta_lee_actualiza_y_se_da_de_baja()
        Preparar()
        Dim rfc As String = RfcNuevo("PRU")
        Try
            ' EmpresaID "0" is set on the inserting instance; the same instance is then used for
            ' the duplicate insert.
            Dim nuevo As New clsCliente With {.EmpresaID = "0"}
            ' insert_cliente returns the new ID as text and leaves mensajeDeError empty on
            ' success.
            Dim id As String = nuevo.insertar_cliente("", 2, "CLIENTE DE PRUEBA", rfc, "", "", "", "cliente@prueba.mx", "8180000000", "", "Contacto", 1, 1, 1, "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000", "", False)
            ' Concatenating with "" turns a Nothing message into "", so an unset message and an
            ' empty one both pass.
            Assert.Equal("", "" & nuevo.mensajeDeError)
            Assert.NotEqual("", id)

            Dim leido As New clsCliente
            leido.obtener_datos(id)
            Assert.Equal("", "" & leido.mensajeDeError)
            Assert.Equal("CLIENTE DE PRUEBA", leido.razonSocial)
            Assert.Equal(rfc, leido.RFC)
            Assert.Equal("Nuevo León", leido.estado)
            Assert.Equal("cliente@prueba.mx", leido.correo)

            ' The same RFC a second time is refused.
            Assert.Equal("", nuevo.insertar_cliente("", 2, "OTRO", rfc, "", "", "", "", "", "", "", 1, 1, 1, "", "", "", "", "", "", "", "", "", "", "", False))
            ' A refused insert returns "" as its ID, and its message names the RFC as the reason.
            Assert.Contains("RFC", nuevo.mensajeDeError)

            Dim cambio As New clsCliente
            ' The update passes 1 where the insert passed 2; the read back checks that persona is
            ' now 1.
            cambio.actualizar_datos(id, leido.codigo, 1, "CLIENTE MODIFICADO", rfc, "", "", "", "otro@prueba.mx", "", "", "", 1, 1, 1, "Otra", "5", "", "Centro", "", "", "Guadalupe", "Nuevo León", "México", "67100", "", False)
            Assert.Equal("", "" & cambio.mensajeDeError)
            leido.obtener_datos(id)
            Assert.Equal("CLIENTE MODIFICADO", leido.razonSocial)
            Assert.Equal("Guadalupe", leido.municipio)
            Assert.Equal(1, leido.persona)

            ' The program never deletes a client: it takes it out of use by blocking it.
            Dim baja As New clsCliente With {.EmpresaID = ""}
            baja.bloquear_cliente(id)
            Assert.Equal("", "" & baja.mensajeDeError)
            Dim ya As New clsCliente
            ' Once blocked, the client is not found by this lookup, which sets an error message
            ' instead.
            ya.obtener_datos_clienteID(id)
            Assert.NotEqual("", ya.mensajeDeError)
        Finally
            BorrarCliente(rfc)
        End Try
    End Sub

    <Fact>
    Public Sub Producto_se_inserta_lee_actualiza_y_se_da_de_baja()
        Preparar()
        ' Six hex characters from a new Guid give each run its own product code, which the Finally
        ' block deletes.
        Dim codigo As String = "PRUEBA-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' A type and a unit for it, in case the catalogues are still empty.
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9001, 'Tipo de prueba', 16, 0, 0)")
        Ejecutar("INSERT IGNORE INTO cat_unidadmedida (um_ID, um_descripcion) VALUES (9001, 'PIEZA')")
        Try
            Dim p As New clsProductos
            ' True asks for a new product. The call returns the new ID, or "0" when the save is
            ' refused, as the zero-price case shows.
            Dim id As String = p.guardarDatos(True, codigo, "Producto de prueba", 9001, 9001, "", 50, 100, "", 50, "")
            Assert.Equal("", "" & p.mensajeDeError)
            Assert.NotEqual("0", id)

            Dim leido As New clsProductos
            leido.obtener_datos(codigo)
            Assert.Equal("", "" & leido.mensajeDeError)
            Assert.Equal("Producto de prueba", leido.descripcion)
            Assert.Equal(100D, leido.precioFinal)
            Assert.Equal(16D, leido.tasaIVA)

            Dim cambio As New clsProductos
            ' Saving an existing code (False) keeps the product's ID and returns it.
            Assert.Equal(id, cambio.guardarDatos(False, codigo, "Producto modificado", 9001, 9001, "", 60, 120, "", 60, ""))
            Assert.Equal("", "" & cambio.mensajeDeError)
            leido.obtener_datos(codigo)
            Assert.Equal("Producto modificado", leido.descripcion)
            Assert.Equal(120D, leido.precioFinal)

            ' A price of zero is refused before anything is written.
            Assert.Equal("0", New clsProductos().guardarDatos(False, codigo, "Sin precio", 9001, 9001, "", 0, 0, "", 0, ""))

            ' eliminar_producto blocks it (the row stays); called again, it unblocks it.
            Dim baja As New clsProductos
            baja.eliminar_producto(codigo)
            Assert.Equal("", "" & baja.mensajeDeError)
            ' Reads the block flag straight from the table, because eliminar_producto only toggles
            ' it.
            Dim bloqueado As Func(Of Boolean) = Function() CBool(Conector().ejecutar_escalar("SELECT prod_bloqueado FROM cat_productos WHERE prod_codigo = '" & codigo & "'"))
            Assert.True(bloqueado())
            ' The second call on a blocked product unblocks it and reports this through
            ' mensajeDeError instead of as an error.
            baja.eliminar_producto(codigo)
            Assert.Equal("Producto desbloqueado", baja.mensajeDeError)
            Assert.False(bloqueado())
        Finally
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9001")
            Ejecutar("DELETE FROM cat_unidadmedida WHERE um_ID = 9001")
        End Try
    End Sub

    <Fact>
    Public Sub Empleado_se_inserta_lee_actualiza_y_se_da_de_baja()
        Preparar()
        Dim rfc As String = RfcNuevo("EMP")
        Try
            Dim e As New clsEmpleados
            ' insertar_empleado returns nothing. The employee is stored as a client row keyed by
            ' the RFC, plus an employee row linked to it.
            e.insertar_empleado("", "", 1, "EMPLEADO DE PRUEBA", rfc, "", "XEXX010101HNEXXXA4", "", "", "", "", "", 1, 1, 1, "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000", "",
                                "0042", 2, "12345678901", 1, "012345678901234567", 1, New Date(2020, 1, 15), 1, 1, 1, 4, "500", "1", "520", False, "No", "NLE")
            Assert.Equal("", "" & e.mensajeDeError)
            ' The new client ID is found through the RFC because the insert did not return it.
            Dim id As String = New clsConectorBD.clsConectorBD(Cadena, clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL).ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & rfc & "'")
            Assert.NotEqual("", id)

            Dim leido As New clsEmpleados
            leido.obtener_datos(CInt(id))
            Assert.Equal("", "" & leido.mensajeDeError)
            Assert.Equal("0042", leido.numero)
            Assert.Equal("12345678901", leido.numeross)
            Assert.Equal(New Date(2020, 1, 15), leido.fechaContrato.Date)
            Assert.Equal("520", leido.salarioDiario)
            ' The search without a company finds the employee once; the risk combo reads the risk catalogue.
            Dim todos As DataTable = New clsEmpleados With {.EmpresaID = ""}.busqueda_empleado("0042", rfc, "", "")
            Assert.Equal(1, todos.Rows.Count)
            Dim riesgo As New DevComponents.DotNetBar.Controls.ComboBoxEx
            leido.obtener_riesgo(3, riesgo)
            ' obtener_riesgo binds the combo to a DataTable. The first row's display column for
            ' class 3 is checked.
            Assert.Equal("Clase III", CType(riesgo.DataSource, DataTable).Rows(0)(riesgo.DisplayMember))

            Dim cambio As New clsEmpleados
            ' The update changes the social-security number, contract date and daily salary, each
            ' of which is read back below.
            cambio.actualizar_datos(id, leido.numero, 2, "98765432109", 1, "", 2, New Date(2021, 6, 1), 1, 1, 1, 4, "600", "1", "640", False, "Sí", "NLE")
            Assert.Equal("", "" & cambio.mensajeDeError)
            leido.obtener_datos(CInt(id))
            Assert.Equal("98765432109", leido.numeross)
            Assert.Equal(New Date(2021, 6, 1), leido.fechaContrato.Date)
            Assert.Equal("640", leido.salarioDiario)

            Dim baja As New clsEmpleados With {.EmpresaID = ""}
            baja.bloquear_empleado(id)
            Assert.Equal("", "" & baja.mensajeDeError)
            ' Blocking keeps the employee row and sets empl_bloqueado, read here through a new
            ' connector.
            Assert.True(CBool(New clsConectorBD.clsConectorBD(Cadena, clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL).ejecutar_escalar("SELECT empl_bloqueado FROM cat_empleados WHERE empl_clienteID = " & id)))
        Finally
            BorrarCliente(rfc)
        End Try
    End Sub

    ' A statement the server refuses leaves its reason in mensaje_de_error, and the next good call
    ' clears it; a transaction with a bad statement keeps none of its statements.
    <Fact>
    Public Sub ConectorBD_deja_el_error_en_mensaje_de_error()
        Dim bd As clsConectorBD.clsConectorBD = Conector()
        bd.ejecuta_sentencia("UPDATE tabla_que_no_existe SET x = 1")
        Assert.Contains("tabla_que_no_existe", bd.mensaje_de_error)
        ' The next statement that succeeds clears the message left by the failed UPDATE.
        Assert.Equal("1", bd.ejecutar_escalar("SELECT 1"))
        Assert.Equal("", bd.mensaje_de_error)

        ' A failed query still returns a table, with no rows, so callers can count rows without
        ' checking for Nothing.
        Dim tabla As DataTable = bd.consultar_tabla("SELECT columna_inexistente FROM cat_clientes")
        Assert.Contains("columna_inexistente", bd.mensaje_de_error)
        Assert.Equal(0, tabla.Rows.Count)

        Dim rfc As String = RfcNuevo("TRX")
        Try
            ' The statements are separated by "|" and run in one transaction. The second one
            ' fails, so the first INSERT must not be kept and the count is "0".
            bd.ejecuta_transaccion("INSERT INTO cat_clientes (cli_codigo, cli_rfc, cli_razonsocial) VALUES ('TRX', '" & rfc & "', 'X')|INSERT INTO tabla_que_no_existe VALUES (1)")
            Assert.NotEqual("", bd.mensaje_de_error)
            Assert.Equal("0", bd.ejecutar_escalar("SELECT COUNT(*) FROM cat_clientes WHERE cli_rfc = '" & rfc & "'"))
        Finally
            BorrarCliente(rfc)
        End Try

        ' A write-back whose second row fails (changed in the database since it was read) rolls back
        ' the first row's update too: that row keeps its edit pending, and the next write-back saves it.
        Dim banco As String = RfcNuevo("BAN")
        Try
            ' Two rows share the random name and differ by code, so one can be changed in the
            ' database behind the table.
            Ejecutar("INSERT INTO cat_bancos (ban_nombre, ban_codigo) VALUES (@p0, '1'), (@p0, '2')", banco)
            Dim bancos As DataTable = bd.consultar_tabla("SELECT * FROM cat_bancos WHERE ban_nombre = '" & banco & "' ORDER BY ban_codigo")
            bancos.Rows(0)("ban_descripcion") = "PRIMERO"
            bancos.Rows(1)("ban_descripcion") = "SEGUNDO"
            ' Row '2' is changed in the database after it was read, so the table's update of that
            ' row no longer matches and the write-back fails.
            Ejecutar("UPDATE cat_bancos SET ban_descripcion = 'OTRO' WHERE ban_nombre = @p0 AND ban_codigo = '2'", banco)
            bd.acutalizar_tabla(bancos, "cat_bancos")
            Assert.NotEqual("", bd.mensaje_de_error)
            ' The failed write-back did not accept row 0's change, so it is still pending.
            Assert.Equal(DataRowState.Modified, bancos.Rows(0).RowState)
            ' Dropping row 1's edit leaves only row 0 for the second write-back, which then
            ' succeeds and marks it Unchanged.
            bancos.Rows(1).RejectChanges()
            bd.acutalizar_tabla(bancos, "cat_bancos")
            Assert.Equal("", bd.mensaje_de_error)
            Assert.Equal(DataRowState.Unchanged, bancos.Rows(0).RowState)
            Assert.Equal("PRIMERO", bd.ejecutar_escalar("SELECT ban_descripcion FROM cat_bancos WHERE ban_nombre = '" & banco & "' AND ban_codigo = '1'"))
        Finally
            Ejecutar("DELETE FROM cat_bancos WHERE ban_nombre = @p0", banco)
        End Try

        ' The table list gives names longer than 30 characters whole (one of information_schema's).
        Dim tablas As DataTable = bd.obtener_tablas()
        Assert.Equal("", bd.mensaje_de_error)
        ' The list has a "nombre" column. This information_schema name has more than 30 characters
        ' and must come through whole.
        Assert.Contains("COLLATION_CHARACTER_SET_APPLICABILITY", From r As DataRow In tablas.Rows Select CStr(r("nombre")))

        ' A server that does not answer: the write-back records the failure instead of throwing.
        Dim caido As New clsConectorBD.clsConectorBD("Server=127.0.0.1;Port=1;Database=x;Uid=x;Pwd=x;SslMode=None;Connection Timeout=2", clsConectorBD.clsConectorBD.tipo_de_conexion.mySQL)
        ' Both write-back methods are called with an empty table. The connection failure must show
        ' up in mensaje_de_error, not as an exception.
        caido.acutalizar_tabla(New DataTable, "cat_clientes")
        Assert.NotEqual("", caido.mensaje_de_error)
        caido.actualizar_tabla_parcial(New DataTable, "SELECT * FROM cat_clientes")
        Assert.NotEqual("", caido.mensaje_de_error)
    End Sub

    ' A start whose program version equals the stored one (1.3.1.1) runs that step again, which
    ' fails on the tables it already has: no step is recorded and the version stays.
    <Fact>
    Public Sub Actualizacion_con_la_base_al_dia_no_falla()
        Dim bd As clsConectorBD.clsConectorBD = Conector()
        ' The stored version is read first so the Finally block can put it back after the test
        ' sets its own.
        Dim version As String = bd.ejecutar_escalar("SELECT conf_version FROM configuracion")
        Try
            Ejecutar("UPDATE configuracion SET conf_version = '1.3.1.1'")
            Using actualizacion As New clsActualizacionBase
                ' An empty result from ActualizarBaseDeDatos is what this test takes as success.
                Assert.Equal("", actualizacion.ActualizarBaseDeDatos("1.3.1.1", False))
            End Using
            Assert.Equal("1.3.1.1", bd.ejecutar_escalar("SELECT conf_version FROM configuracion"))
        Finally
            Ejecutar("UPDATE configuracion SET conf_version = @p0", version)
        End Try
    End Sub
End Class
