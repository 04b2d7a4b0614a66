Imports System.Reflection
Imports Xunit

' frmPrincipal's block buttons of the client, supplier and employee tabs: the row is found
' with the tab's own search, selected, and the button pressed twice (confirming each time); the row
' and the database show it blocked, then unblocked. (The products tab's search is the free edition's
' first two products, so its button is tested through clsProductos in BaseDatosTests.)
Public Class ManejadoresTests
    Private Shared Function Valor(ByVal sql As String) As String
        Return Conector().ejecutar_escalar(sql)
    End Function

    ''' <summary>
    ''' Opens the main window on the tab, searches it with one filter (checked box, text) and presses
    ''' the block button twice; after each press the grid's flag column and bloqueado() must agree.
    ''' </summary>
    Private Shared Sub BloquearYDesbloquear(ByVal pestana As String, ByVal casilla As String, ByVal filtro As String, ByVal texto As String, ByVal buscar As String,
                                            ByVal rejilla As String, ByVal columna As String, ByVal bloquear As String, ByVal bloqueado As Func(Of Boolean),
                                            Optional ByVal alAbrir As Action(Of MetroBill.frmPrincipal) = Nothing)
        Using d As New Dialogos
            Using ventana As New MetroBill.frmPrincipal
                Abrir(ventana, d)
                CType(Miembro(ventana, pestana), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                Application.DoEvents()
                If alAbrir IsNot Nothing Then alAbrir(ventana)
                CType(Miembro(ventana, filtro), Control).Text = texto
                CType(Miembro(ventana, casilla), CheckBox).Checked = True
                Pulsar(Miembro(ventana, buscar))
                Dim grid As DataGridView = CType(Miembro(ventana, rejilla), DataGridView)
                For Each esperado As Boolean In {True, False}
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    grid.Rows(0).Selected = True
                    Pulsar(Miembro(ventana, bloquear))
                    Assert.True(esperado = bloqueado(), d.Todo)
                    Pulsar(Miembro(ventana, buscar))
                    Assert.Equal(esperado, CBool(grid.Rows(0).Cells(columna).Value))
                Next
                Assert.Contains("¿Desea bloquear", d.Todo)
                Assert.Contains("¿Desea desbloquear", d.Todo)
            End Using
        End Using
    End Sub

    ' A client is blocked for one company: the tab's company filter (its combo shows the company
    ' the free edition works with) is ticked, and the client is linked to that company.
    <Fact>
    Public Sub Cliente_se_bloquea_y_desbloquea_desde_su_pestana()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("BLQ")
        Dim empresa As String = ""
        Dim principal As MetroBill.frmPrincipal = Nothing
        Try
            BloquearYDesbloquear("tabClientes", "chbRFCCliente", "txtRFCCliente", rfc, "bbClienteBuscar", "dgvClientes", "BORR", "bbClienteBloquear",
                                 Function()
                                     Dim bloqueado As Boolean = CBool(Valor("SELECT R.rce_bloqueado FROM rel_cli_emp AS R INNER JOIN cat_clientes AS C ON C.cli_ID = R.rce_clienteID WHERE C.cli_rfc = '" & rfc & "' AND R.rce_empresaID = " & empresa))
                                     ' Blocked, the button that unblocks it ("Desbloquear cliente", pressed next) is what a
                                     ' click in the bubble bar's visible area reaches.
                                     If bloqueado Then
                                         Dim barra As Control = CType(Miembro(principal, "BubbleBarClientes"), Control)
                                         Dim boton As Control = CType(Miembro(Miembro(principal, "bbClienteBloquear"), "View"), Control)
                                         Dim centro As Point = boton.PointToScreen(New Point(boton.Width \ 2, boton.Height \ 2))
                                         Dim alcanzado As Control = barra
                                         Do While alcanzado.GetChildAtPoint(alcanzado.PointToClient(centro)) IsNot Nothing
                                             alcanzado = alcanzado.GetChildAtPoint(alcanzado.PointToClient(centro))
                                         Loop
                                         Assert.True(barra.RectangleToScreen(barra.ClientRectangle).Contains(centro) AndAlso alcanzado Is boton AndAlso boton.Enabled, boton.Text)
                                         Assert.Equal("Desbloquear cliente", boton.Text)
                                     End If
                                     Return bloqueado
                                 End Function,
                                 Sub(ventana)
                                     principal = ventana
                                     empresa = CType(Miembro(ventana, "cbxEmpresaCli"), ComboBox).SelectedValue.ToString
                                     Dim nuevo As New clsCliente With {.EmpresaID = empresa}
                                     nuevo.insertar_cliente("", 2, "CLIENTE A BLOQUEAR", rfc, "", "", "", "", "", "", "", 1, 1, 1, "", "", "", "", "", "", "", "", "México", "", "", False)
                                     Assert.Equal("", "" & nuevo.mensajeDeError)
                                     CType(Miembro(ventana, "chbEmpresaCli"), CheckBox).Checked = True
                                 End Sub)
        Finally
            BaseDatosTests.BorrarCliente(rfc)
        End Try
    End Sub

    ' The client selected in the list stays the one selected when a new search brings it up first.
    <Fact>
    Public Sub Cliente_seleccionado_sigue_seleccionado_al_buscar_de_nuevo()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("SEL")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabClientes"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    For Each n As String In {"1", "2", "3"}
                        Ejecutar("INSERT INTO cat_clientes (cli_rfc, cli_razonsocial, cli_codigo, cli_correo, cli_tipopersonaID) VALUES (@p0, @p0, @p0, '', 2)", rfc & n)
                        Ejecutar("INSERT INTO rel_cli_emp (rce_empresaID, rce_clienteID, rce_tipoclienteID, rce_bloqueado) SELECT @p0, cli_ID, 1, 0 FROM cat_clientes WHERE cli_rfc = @p1",
                                 CType(Miembro(ventana, "cbxEmpresaCli"), ComboBox).SelectedValue, rfc & n)
                    Next
                    CType(Miembro(ventana, "txtRFCCliente"), Control).Text = rfc
                    CType(Miembro(ventana, "chbRFCCliente"), CheckBox).Checked = True
                    Pulsar(Miembro(ventana, "bbClienteBuscar"))
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvClientes"), DataGridView)
                    grid.CurrentCell = grid.Rows(1).Cells("RFC")
                    Assert.Equal(rfc & "2", grid.SelectedRows(0).Cells("RFC").Value.ToString)
                    ' The first client leaves the list: the selected one is now the first row.
                    Ejecutar("DELETE FROM rel_cli_emp WHERE rce_clienteID IN (SELECT cli_ID FROM cat_clientes WHERE cli_rfc = @p0)", rfc & "1")
                    Pulsar(Miembro(ventana, "bbClienteBuscar"))
                    Assert.True(1 = grid.SelectedRows.Count, d.Todo)
                    Assert.Equal(rfc & "2", grid.SelectedRows(0).Cells("RFC").Value.ToString)
                End Using
            End Using
        Finally
            For Each n As String In {"1", "2", "3"}
                BaseDatosTests.BorrarCliente(rfc & n)
            Next
        End Try
    End Sub

    ' Without the block right (the button's Tag), ticking the one-company filter leaves the
    ' client and employee block buttons off.
    <Fact>
    Public Sub Filtro_de_empresa_no_habilita_bloquear_sin_permiso()
        Preparar()
        Using d As New Dialogos
            Using ventana As New MetroBill.frmPrincipal
                Abrir(ventana, d)
                For Each par As String() In {({"bbClienteBloquear", "chbEmpresaCli"}), ({"bbEmpleadoBloquear", "chbEmpresaEmp"})}
                    Dim boton As DevComponents.DotNetBar.BaseItem = CType(Miembro(ventana, par(0)), DevComponents.DotNetBar.BaseItem)
                    boton.Tag = False
                    CType(Miembro(ventana, par(1)), CheckBox).Checked = False
                    CType(Miembro(ventana, par(1)), CheckBox).Checked = True
                    Assert.False(boton.Enabled, par(0))
                Next
            End Using
        End Using
    End Sub

    ' The companies tab keeps the selected company, and its screen offset as far as it can, when a
    ' search brings it up nearer the top than it was shown. Once it is gone the refresh selects no
    ' row (on .NET), and "Editar" then does nothing.
    <Fact>
    Public Sub Empresa_seleccionada_se_conserva_o_se_pierde_al_buscar_de_nuevo()
        Preparar()
        Try
            For Each id As Integer In {9201, 9202, 9203}
                Ejecutar("INSERT INTO cat_empresas (emp_ID, emp_nombre) VALUES (@p0, 'EMPRESA DE LISTA')", id)
            Next
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabEmpresas"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    Pulsar(Miembro(ventana, "bbEmpresaBuscar"))
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvEmpresa"), DataGridView)
                    grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells("CODSUCURSAL")
                    Ejecutar("DELETE FROM cat_empresas WHERE emp_ID IN (9201, 9202)")
                    Pulsar(Miembro(ventana, "bbEmpresaBuscar"))
                    Assert.Equal("9203", grid.SelectedRows(0).Cells("CODSUCURSAL").Value.ToString)
                    Assert.Equal(0, grid.FirstDisplayedScrollingRowIndex)
                    Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = 9203")
                    Pulsar(Miembro(ventana, "bbEmpresaBuscar"))
                    grid.ClearSelection()
                    Pulsar(Miembro(ventana, "bbEmpresaEditar"))
                    Assert.True(Miembro(ventana, "_EnterpriseControl") Is Nothing AndAlso d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID IN (9201, 9202, 9203)")
        End Try
    End Sub

    ' The products tab with no row selected (the one selected ctrl-clicked off): a new search and
    ' "Editar" do nothing wrong.
    <Fact>
    Public Sub Productos_sin_seleccion_se_buscan_y_no_se_editan()
        Preparar()
        Dim codigo As String = "SEL" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO', 1, 1, 100, 0, 0, '', '', 0, 1)", codigo)
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabProductos"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    Pulsar(Miembro(ventana, "bbProductoBuscar"))
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvProductos"), DataGridView)
                    Assert.True(grid.Rows.Count > 0, d.Todo)
                    grid.ClearSelection()
                    Pulsar(Miembro(ventana, "bbProductoBuscar"))
                    grid.ClearSelection()
                    Pulsar(Miembro(ventana, "bbProductoEditar"))
                    Assert.True(Miembro(ventana, "_ProductControl") Is Nothing AndAlso d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
        End Try
    End Sub

    <Fact>
    Public Sub Proveedor_se_bloquea_y_desbloquea_desde_su_pestana()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("PBL")
        Ejecutar("INSERT INTO cat_proveedores (prv_codigo, prv_rfc, prv_nombre, prv_correo, prv_bloqueado) VALUES ('PBL', @p0, 'PROVEEDOR A BLOQUEAR', '', 0)", rfc)
        Try
            BloquearYDesbloquear("tabProveedores", "chbRFCProveedor", "txtRFCProveedor", rfc, "bbProveedorBuscar", "dgvProveedor", "BORRPRV", "bbProveedorBloquear",
                                 Function() CBool(Valor("SELECT prv_bloqueado FROM cat_proveedores WHERE prv_rfc = '" & rfc & "'")))
        Finally
            Ejecutar("DELETE FROM cat_proveedores WHERE prv_rfc = @p0", rfc)
        End Try
    End Sub

    ' An employee is blocked for one company, as a client is.
    <Fact>
    Public Sub Empleado_se_bloquea_y_desbloquea_desde_su_pestana()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("EBL")
        Dim empresa As String = ""
        Ejecutar("INSERT IGNORE INTO cat_bancos (ban_ID, ban_nombre, ban_codigo, ban_estatus) VALUES (9001, 'BANCO DE PRUEBA', '999', 1)")
        Dim anterior As Object = Ajustes("EmpresaID")
        Try
            BloquearYDesbloquear("tabEmpleados", "chbRFCEmpleado", "txtRFCEmpleado", rfc, "bbEmpleadoBuscar", "dgvEmpleados", "ColBloqEmp", "bbEmpleadoBloquear",
                                 Function() CBool(Valor("SELECT R.rce_bloqueado FROM rel_cli_emp AS R INNER JOIN cat_clientes AS C ON C.cli_ID = R.rce_clienteID WHERE C.cli_rfc = '" & rfc & "' AND R.rce_empresaID = " & empresa)),
                                 Sub(ventana)
                                     ' New employees are linked to the company of the settings.
                                     empresa = CType(Miembro(ventana, "cbxEmpresaEmp"), ComboBox).SelectedValue.ToString
                                     Ajustes("EmpresaID") = CInt(empresa)
                                     Dim e As New clsEmpleados
                                     e.insertar_empleado("", "", 1, "EMPLEADO A BLOQUEAR", rfc, "", "XEXX010101HNEXXXA4", "", "", "", "", "", 1, 1, 1, "", "", "", "", "", "", "", "", "México", "", "",
                                                         "0099", 2, "", 1, "", 9001, New Date(2020, 1, 15), 1, 1, 1, 1, "500", "1", "520", False, "No", "NLE")
                                     Assert.Equal("", "" & e.mensajeDeError)
                                     CType(Miembro(ventana, "chbEmpresaEmp"), CheckBox).Checked = True
                                 End Sub)
        Finally
            Ajustes("EmpresaID") = anterior
            BaseDatosTests.BorrarCliente(rfc)
            Ejecutar("DELETE FROM cat_bancos WHERE ban_ID = 9001")
        End Try
    End Sub
End Class

' The invoice panel (FacturaControl): its totals follow the lines added (a product code put in a
' new line's code cell, which the panel looks up) and removed, and the discount given in its
' discount dialog.
Public Class FacturaTests

    Private Shared Function Importe(ByVal panel As Control, ByVal campo As String) As Double
        Return Double.Parse(Text.RegularExpressions.Regex.Replace(PantallasTests.Campo(panel, campo).Text, "[^0-9.\-]", ""), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub Clic(ByVal grid As DataGridView, ByVal columna As String, ByVal fila As Integer)
        grid.CurrentCell = grid.Rows(fila).Cells(columna)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(columna).Index, fila)})
    End Sub

    ''' <summary>
    ''' Adds a line and puts the product code in its code cell, as the panel's search does with the
    ''' product chosen; the panel looks the code up and fills the line.
    ''' </summary>
    Private Shared Sub Agregar(ByVal grid As DataGridView, ByVal codigo As String)
        grid.Rows.Add()
        grid.Rows(grid.NewRowIndex - 1).Cells("ColCodigo").Value = codigo
    End Sub

    <Fact>
    Public Sub Totales_siguen_a_los_renglones_y_al_descuento()
        Preparar()
        Dim codigos As String() = {"FAC" & Guid.NewGuid().ToString("N").Substring(0, 6), "FAC" & Guid.NewGuid().ToString("N").Substring(0, 6)}
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9001, 'Tipo de prueba', 16, 0, 0)")
        Ejecutar("INSERT IGNORE INTO cat_unidadmedida (um_ID, um_descripcion) VALUES (9001, 'PIEZA')")
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO UNO', 9001, 9001, 100, 0, 0, '', '', 0, 1)", codigos(0))
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO DOS', 9001, 9001, 50, 0, 0, '', '', 0, 1)", codigos(1))
        ' The panel takes its currency symbol from the culture's region, as on the users' machines.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Totales(codigos)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            For Each codigo As String In codigos
                Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
            Next
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9001")
            Ejecutar("DELETE FROM cat_unidadmedida WHERE um_ID = 9001")
        End Try
    End Sub

    ''' <summary>
    ''' Free edition: leaving the second line's cell turns adding rows off (the grid keeps no new
    ''' row), and the totals still count both lines.
    ''' </summary>
    <Fact>
    Public Sub Totales_cuentan_los_dos_renglones_de_la_edicion_gratuita()
        Preparar()
        Dim codigo As String = "FAC" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO UNO', 1, 1, 100, 0, 0, '', '', 0, 1)", codigo)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl
                Dim ventana As Form = PantallasTests.Mostrar(panel)
                Try
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                    Agregar(grid, codigo)
                    Agregar(grid, codigo)
                    ' The second line's quantity typed, and its cell left.
                    grid.CurrentCell = grid.Rows(1).Cells("ColCantidad")
                    grid.BeginEdit(False)
                    grid.EditingControl.Text = "2"
                    grid.CurrentCell = grid.Rows(0).Cells("ColCantidad")
                    Assert.True(2 = grid.Rows.Count AndAlso Not grid.AllowUserToAddRows, d.Todo)
                    Assert.Equal(300D, Importe(panel, "txtSubtotal"))
                    Assert.Equal(348D, Importe(panel, "txtTotal"))
                    Assert.True(d.Errores.Count = 0, d.Todo)
                Finally
                    ventana.Dispose()
                End Try
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
        End Try
    End Sub

    Private Shared Sub Totales(ByVal codigos As String())
        ' The discount dialog gets 25 off, accepted.
        Dim respuesta As Func(Of Form, Boolean) =
            Function(f)
                If Not TypeOf f Is frmDescuento Then Return False
                PantallasTests.Campo(f, "txtImporte").Text = "25"
                CType(PantallasTests.Campo(f, "btnAceptar"), Button).PerformClick()
                Return True
            End Function
        Using d As New Dialogos With {.Respuesta = respuesta}
            Dim panel As New MetroBill.FacturaControl
            Dim ventana As Form = PantallasTests.Mostrar(panel)
            Dim completo As Boolean = False
            Try
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                Agregar(grid, codigos(0))
                Assert.True(2 = grid.Rows.Count AndAlso "ARTICULO UNO" = CStr(grid.Rows(0).Cells("ColDescripcion").Value), d.Todo)
                grid.Rows(0).Cells("ColCantidad").Value = 2
                Agregar(grid, codigos(1))
                Assert.True(3 = grid.Rows.Count AndAlso "ARTICULO DOS" = CStr(grid.Rows(1).Cells("ColDescripcion").Value), d.Todo)
                Assert.Equal(250D, Importe(panel, "txtSubtotal"))
                Assert.Equal(40D, Importe(panel, "txtIVA"))
                Assert.Equal(290D, Importe(panel, "txtTotal"))

                ' The second line's delete cell, confirmed.
                Clic(grid, "ColumnEliminar", 1)
                Assert.Contains("¿Desea eliminar", d.Todo)
                Assert.Equal(200D, Importe(panel, "txtSubtotal"))
                Assert.Equal(232D, Importe(panel, "txtTotal"))

                CType(PantallasTests.Campo(panel, "btnDescuento"), Button).PerformClick()
                Assert.Equal(25D, Importe(panel, "txtDescuento"))
                Assert.Equal(175D, Importe(panel, "txtSubtotalNeto"))
                Assert.Equal(28D, Importe(panel, "txtIVA"))
                Assert.Equal(203D, Importe(panel, "txtTotal"))
                Assert.True(d.Errores.Count = 0, d.Todo)
                completo = True
            Finally
                ' Closing the panel is part of the job; a failure above is the one reported.
                Try
                    ventana.Dispose()
                Catch ex As Exception When Not completo
                End Try
            End Try
        End Using
    End Sub
End Class

' The start page (InicioControl): a category button shows its own page's title.
Public Class InicioTests
    <Fact>
    Public Sub Boton_de_categoria_muestra_el_titulo_de_su_pagina()
        Preparar()
        Dim panel As New MetroBill.InicioControl
        Using PantallasTests.Mostrar(panel)
            CType(PantallasTests.Campo(panel, "btnUtilerias"), Button).PerformClick()
            Assert.Equal("Utilerías", PantallasTests.Campo(panel, "pageTitleLabel").Text)
            CType(PantallasTests.Campo(panel, "btnInicio"), Button).PerformClick()
            Assert.Equal("Tutorial", PantallasTests.Campo(panel, "pageTitleLabel").Text)
        End Using
    End Sub
End Class
