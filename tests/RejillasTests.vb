Imports System.Reflection
Imports Xunit

' The program's grids as Mono runs them: the main window's client search that keeps the row
' selected across searches, a concept's unit in the CFDI, a row added to or deleted from a payroll
' catalogue, another company's row kept by a catalogue's save, a catalogue sorted by its header,
' the invoice list's payment ticks and toolbar, and the concept chosen in a payroll receipt's first
' row.
Public Class RejillasTests
    ' CLIENTES (the free edition holds two clients): the name of one typed (one row, selected), the
    ' name filter unticked (two rows, the selection kept in the second), then the other's RFC typed
    ' letter by letter (two rows, then one). Each search reads the grid's first displayed row to keep
    ' the selection in view.
    <Fact>
    Public Sub Busqueda_de_clientes_pasa_de_dos_renglones_a_uno()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim nombres As String() = {"OTRO CLIENTE " & marca, "CLIENTE REJILLA " & marca}
        Dim rfcs As String() = {BaseDatosTests.RfcNuevo("REJ"), BaseDatosTests.RfcNuevo("REK")}
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabClientes"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    For i As Integer = 0 To 1
                        Dim nuevo As New clsCliente With {.EmpresaID = CType(Miembro(ventana, "cbxEmpresaCli"), ComboBox).SelectedValue.ToString}
                        nuevo.insertar_cliente("", 2, nombres(i), rfcs(i), "", "", "", "", "", "", "", 1, 1, 1, "", "", "", "", "", "", "", "", "México", "", "", False)
                        Assert.Equal("", "" & nuevo.mensajeDeError)
                    Next
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvClientes"), DataGridView)
                    CType(Miembro(ventana, "txtNombreCliente"), Control).Text = nombres(1)
                    CType(Miembro(ventana, "chbNombreCliente"), CheckBox).Checked = True
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    CType(Miembro(ventana, "chbNombreCliente"), CheckBox).Checked = False
                    Assert.True(2 = grid.Rows.Count, d.Todo)
                    CType(Miembro(ventana, "chbRFCCliente"), CheckBox).Checked = True
                    For i As Integer = 1 To rfcs(0).Length
                        CType(Miembro(ventana, "txtRFCCliente"), Control).Text = rfcs(0).Substring(0, i)
                    Next
                    Assert.True(1 = grid.Rows.Count AndAlso rfcs(0) = CStr(grid.Rows(0).Cells("RFC").Value), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            For Each rfc As String In rfcs
                BaseDatosTests.BorrarCliente(rfc)
            Next
        End Try
    End Sub

    ' The invoice panel: a product line (its code put in the line, which the panel looks up, as its
    ' search does) shows the product's unit by name, and the panel's concepts carry that name into the
    ' CFDI.
    <Fact>
    Public Sub Unidad_del_concepto_llega_al_xml_por_su_nombre()
        Preparar()
        Dim codigo As String = "UNI" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9002, 'Tipo de prueba', 16, 0, 0)")
        Ejecutar("INSERT IGNORE INTO cat_unidadmedida (um_ID, um_descripcion, um_estatus) VALUES (9002, 'CAJA DE PRUEBA', 1)")
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO EN CAJA', 9002, 9002, 100, 0, 0, '', '', 0, 1)", codigo)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl
                Dim ventana As Form = PantallasTests.Mostrar(panel)
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                grid.Rows.Add()
                grid.Rows(grid.NewRowIndex - 1).Cells("ColCodigo").Value = codigo
                Assert.True("CAJA DE PRUEBA" = CStr(grid.Rows(0).Cells("ColUnidad").FormattedValue), d.Todo)
                Dim xml As New RVCFDI.GeneraCFDI
                xml.agregarComprobante("3.2", "A", "1", "2026-12-15T10:00:00", "Pago en una sola exhibición", "", 100, 0, "", "1", "MXN", 116, "ingreso", "Efectivo", "64000", "", Nothing, Nothing, Nothing, 0)
                panel.GetType().GetMethod("agregar_los_conceptos", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel, {xml, New clsEvlaFen})
                Dim concepto As XElement = XDocument.Parse(xml.Xml).Descendants(XNamespace.Get("http://www.sat.gob.mx/cfd/3") + "Concepto").Single()
                Assert.Equal("CAJA DE PRUEBA", concepto.@unidad)
                Assert.True(d.Errores.Count = 0, d.Todo)
                ' Closing the panel is not the job tried here (FacturaTests).
                Try
                    ventana.Dispose()
                Catch
                End Try
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9002")
            Ejecutar("DELETE FROM cat_unidadmedida WHERE um_ID = 9002")
        End Try
    End Sub

    ' Both invoice panels: in a product's line the user picks another unit from the Unidad list and
    ' goes on to the quantity; the line keeps the unit's ID and the CFDI's concept carries its name.
    <Fact>
    Public Sub Unidad_elegida_en_el_renglon_llega_al_xml()
        EnLosPanelesDeFactura({1},
            Sub(panel, grid, d, codigos)
                grid.Rows.Add()
                grid.Rows(0).Cells("ColCodigo").Value = codigos(0)
                Assert.True("H87 - Pieza" = CStr(grid.Rows(0).Cells("ColUnidad").FormattedValue), d.Todo)
                grid.Focus()
                grid.CurrentCell = grid.Rows(0).Cells("ColUnidad")
                grid.BeginEdit(True)
                CType(grid.EditingControl, ComboBox).SelectedValue = 2
                grid.NotifyCurrentCellDirty(True)
                grid.CurrentCell = grid.Rows(0).Cells("ColCantidad")
                Assert.True(Not grid.IsCurrentCellInEditMode AndAlso grid.CurrentCell Is grid.Rows(0).Cells("ColCantidad"), d.Todo)
                Assert.Equal("2", Convert.ToString(grid.Rows(0).Cells("ColUnidad").Value))
                Dim xml As New RVCFDI.GeneraCFDI
                xml.agregarComprobante("3.2", "A", "1", "2026-12-15T10:00:00", "Pago en una sola exhibición", "", 100, 0, "", "1", "MXN", 116, "ingreso", "Efectivo", "64000", "", Nothing, Nothing, Nothing, 0)
                panel.GetType().GetMethod("agregar_los_conceptos", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel, {xml, New clsEvlaFen})
                Dim concepto As XElement = XDocument.Parse(xml.Xml).Descendants(XNamespace.Get("http://www.sat.gob.mx/cfd/3") + "Concepto").Single()
                Assert.Equal("E48 - Unidad de servicio", concepto.@unidad)
            End Sub)
    End Sub

    ' Both invoice panels with two product lines, by the service unit (E48, ID 2) and by the piece (H87,
    ' ID 1): a click on the Unidad header sorts the lines by the unit's ID, as on .NET, and a second
    ' click the other way; both lines stay and nothing is thrown (Mono parsed the units' names as
    ' numbers and ended the program).
    <Fact>
    Public Sub Encabezado_unidad_ordena_los_renglones_de_la_factura()
        EnLosPanelesDeFactura({2, 1},
            Sub(panel, grid, d, codigos)
                For Each codigo As String In codigos
                    grid.Rows.Add()
                    grid.Rows(grid.NewRowIndex - 1).Cells("ColCodigo").Value = codigo
                Next
                Dim lineas As Func(Of String) = Function() String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("ColCodigo").Value))
                For Each orden As String In {codigos(1) & "," & codigos(0), codigos(0) & "," & codigos(1)}
                    Dim encabezado As New DataGridViewCellMouseEventArgs(grid.Columns("ColUnidad").Index, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {encabezado})
                    Assert.Equal(orden, lineas())
                Next
            End Sub)
    End Sub

    ' Both invoice panels in turn, in Mexico's culture, with a product of the test's type for each unit ID
    ' given (their codes handed on), each panel's product grid to the test; no error shown, the products
    ' removed afterwards.
    Private Sub EnLosPanelesDeFactura(ByVal unidades As Integer(), ByVal prueba As Action(Of Control, DataGridView, Dialogos, String()))
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim codigos As String() = unidades.Select(Function(u, i) "UN" & i & marca).ToArray()
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9002, 'Tipo de prueba', 16, 0, 0)")
        For i As Integer = 0 To codigos.Length - 1
            Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, 'ARTICULO', 9002, @p1, 100, 0, 0, '', '', 0, 1)", codigos(i), unidades(i))
        Next
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            For Each panel As Control In {New MetroBill.FacturaControl, CType(New MetroBill.FacturaControl33, Control)}
                Using d As New Dialogos
                    Dim ventana As Form = PantallasTests.Mostrar(panel)
                    prueba(panel, CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView), d, codigos)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                    Try
                        ventana.Dispose()
                    Catch
                    End Try
                End Using
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo LIKE @p0", "%" & marca)
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9002")
        End Try
    End Sub

    ' Catálogo puestos, as a user adds a position: the new row's description typed, Tab to its status
    ' (ticked), Enter (down to the next new row), then Guardar (the grid left for the button). One row
    ' typed, one row stored.
    <Fact>
    Public Sub Renglon_agregado_al_catalogo_de_puestos_se_guarda_una_vez()
        Preparar()
        Dim puesto As String = "PUESTO " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim antes As String = Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.PuestosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPuestos"), DataGridView)
                    grid.Focus()
                    grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("pto_descripcion")
                    grid.BeginEdit(True)
                    grid.EditingControl.Text = puesto
                    grid.NotifyCurrentCellDirty(True)
                    grid.CurrentCell = grid.CurrentRow.Cells("pto_estatus")
                    grid.CurrentCell.Value = True
                    grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("pto_descripcion")
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            Assert.Equal("1", Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos WHERE pto_descripcion = '" & puesto & "' AND pto_estatus = 1"))
            Assert.Equal(CInt(antes) + 1, CInt(Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos")))
        Finally
            Ejecutar("DELETE FROM cat_puestos WHERE pto_descripcion = @p0 OR pto_descripcion IS NULL", puesto)
        End Try
    End Sub

    ' The given texts typed into the new row's column one after the other as on the keyboard: each
    ' typed, Tab to its status, space to tick it, Tab out of the row (onto the next row's delete button,
    ' then Tab to the column); at the end a space on the blank row's delete button.
    Private Shared Sub Teclear(ByVal grid As DataGridView, ByVal columna As String, ByVal textos As String(), ByVal d As Dialogos)
        Dim dialogo As MethodInfo = GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim tecla As MethodInfo = GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        grid.Focus()
        grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(columna)
        For Each texto As String In textos
            If grid.CurrentCell.OwningColumn.Name = "Eliminar" Then dialogo.Invoke(grid, {Keys.Tab})
            Assert.True(columna = grid.CurrentCell.OwningColumn.Name, d.Todo)
            grid.BeginEdit(True)
            grid.EditingControl.Text = texto
            grid.NotifyCurrentCellDirty(True)
            dialogo.Invoke(grid, {Keys.Tab})
            tecla.Invoke(grid, {New KeyEventArgs(Keys.Space)})
            dialogo.Invoke(grid, {Keys.Tab})
            Application.DoEvents()
        Next
        tecla.Invoke(grid, {New KeyEventArgs(Keys.Space)})
        Application.DoEvents()
    End Sub

    ' Catálogo puestos, two positions typed one after the other as on the keyboard: a description, Tab
    ' to its status, space to tick it, Tab out of the row (onto the next row's delete button), Tab to its
    ' description, where the next one is typed; after the second, a space lands on the delete button of
    ' the blank row below (Mono clicks it at once; as on .NET the program asks nothing). Guardar stores
    ' each once, and nothing else.
    <Fact>
    Public Sub Dos_renglones_tecleados_en_puestos_se_guardan_una_vez_cada_uno()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim puestos As String() = {"PUESTO A " & marca, "PUESTO B " & marca}
        Dim antes As String = Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.PuestosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPuestos"), DataGridView)
                    Teclear(grid, "pto_descripcion", puestos, d)
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            For Each puesto As String In puestos
                Assert.Equal("1", Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos WHERE pto_descripcion = '" & puesto & "' AND pto_estatus = 1"))
            Next
            Assert.Equal(CInt(antes) + 2, CInt(Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos")))
        Finally
            Ejecutar("DELETE FROM cat_puestos WHERE pto_descripcion IN (@p0, @p1) OR pto_descripcion IS NULL OR pto_descripcion = ' '", puestos(0), puestos(1))
        End Try
    End Sub

    ' Catálogo puestos with three positions: the middle one's Eliminar cell clicked, OK on the
    ' question, then Guardar. Only that one is gone from the table.
    <Fact>
    Public Sub Puesto_eliminado_de_tres_es_el_unico_que_se_borra()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim puestos As String() = {"PUESTO A " & marca, "PUESTO B " & marca, "PUESTO C " & marca}
        For Each puesto As String In puestos
            Ejecutar("INSERT INTO cat_puestos (pto_descripcion, pto_estatus) VALUES (@p0, 1)", puesto)
        Next
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.PuestosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPuestos"), DataGridView)
                    Dim fila As Integer = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) puestos(1).Equals(r.Cells("pto_descripcion").Value)).Index
                    grid.CurrentCell = grid.Rows(fila).Cells("Eliminar")
                    GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("Eliminar").Index, fila)})
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            Assert.Equal("PUESTO A " & marca & ",PUESTO C " & marca, Conector().ejecutar_escalar("SELECT GROUP_CONCAT(pto_descripcion ORDER BY pto_descripcion) FROM cat_puestos WHERE pto_descripcion LIKE '%" & marca & "'"))
        Finally
            Ejecutar("DELETE FROM cat_puestos WHERE pto_descripcion LIKE @p0", "%" & marca)
        End Try
    End Sub

    ' Catálogo puestos with two positions, the first one current: the blank new row's Eliminar cell
    ' clicked. As on .NET, nothing happens: no question, no row added (nor the last position deleted).
    <Fact>
    Public Sub Eliminar_en_el_renglon_nuevo_de_puestos_no_hace_nada()
        Preparar()
        Dim puesto As String = "PUESTO " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ejecutar("INSERT INTO cat_puestos (pto_descripcion, pto_estatus) VALUES (@p0, 1)", puesto)
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.PuestosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPuestos"), DataGridView)
                    Dim filas As Integer = grid.RowCount
                    Dim fila As Integer = grid.NewRowIndex
                    grid.Focus()
                    grid.CurrentCell = grid.Rows(fila).Cells("Eliminar")
                    GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("Eliminar").Index, fila)})
                    Assert.True(d.Vistos.Count = 0 AndAlso filas = grid.RowCount, d.Todo)
                End Using
            End Using
        Finally
            Ejecutar("DELETE FROM cat_puestos WHERE pto_descripcion = @p0", puesto)
        End Try
    End Sub

    ' Catálogo deptos. with three more departments, sorted by Descripción (descending): the middle
    ' one's Eliminar cell clicked, OK on the question, then the blank new row's Eliminar cell clicked
    ' (Mono raises a cell's click on the mouse down; after the question the grid has no focus). As on
    ' .NET the second click does nothing: no question, no row added; Guardar deletes only the first
    ' one and stores nothing else.
    <Fact>
    Public Sub Eliminar_en_el_renglon_nuevo_tras_borrar_en_departamentos_ordenados_no_hace_nada()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim deptos As String() = {"DEPTO A " & marca, "DEPTO B " & marca, "DEPTO C " & marca}
        For Each depto As String In deptos
            Ejecutar("INSERT INTO cat_departamentos (dep_descripcion, dep_estatus) VALUES (@p0, 1)", depto)
        Next
        Dim antes As String = Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_departamentos")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.DepartamentosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvDepartamentos"), DataGridView)
                    Dim clic As Action(Of Integer) =
                        Sub(fila)
                            Dim celda As Rectangle = grid.GetCellDisplayRectangle(grid.Columns("Eliminar").Index, fila, False)
                            GetType(DataGridView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2, 0)})
                        End Sub
                    grid.Sort(grid.Columns("dep_descripcion"), ComponentModel.ListSortDirection.Descending)
                    clic(grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) deptos(1).Equals(r.Cells("dep_descripcion").Value)).Index)
                    Dim filas As Integer = grid.RowCount
                    clic(grid.NewRowIndex)
                    Assert.True(d.Vistos.Count = 1 AndAlso filas = grid.RowCount, d.Todo)
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            Assert.Equal("DEPTO A " & marca & ",DEPTO C " & marca, Conector().ejecutar_escalar("SELECT GROUP_CONCAT(dep_descripcion ORDER BY dep_descripcion) FROM cat_departamentos WHERE dep_descripcion LIKE '%" & marca & "'"))
            Assert.Equal(CInt(antes) - 1, CInt(Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_departamentos")))
        Finally
            Ejecutar("DELETE FROM cat_departamentos WHERE dep_descripcion LIKE @p0 OR dep_descripcion IS NULL", "%" & marca)
        End Try
    End Sub

    ' Catálogo puestos with two more positions: the last one's Eliminar cell clicked (the row just above
    ' the blank new row), OK on the question, then the grid left for Guardar. As on .NET the program
    ' goes on and Guardar deletes that position only (leaving the grid ended the program).
    <Fact>
    Public Sub Eliminar_el_ultimo_renglon_de_puestos_y_guardar_lo_borra()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        For Each puesto As String In {"PUESTO A ", "PUESTO B "}
            Ejecutar("INSERT INTO cat_puestos (pto_descripcion, pto_estatus) VALUES (@p0, 1)", puesto & marca)
        Next
        Dim id As String = Conector().ejecutar_escalar("SELECT MAX(pto_ID) FROM cat_puestos")
        Dim demas As String = "SELECT GROUP_CONCAT(CONCAT(pto_ID, '=', IFNULL(pto_descripcion, '')) ORDER BY pto_ID) FROM cat_puestos WHERE pto_ID <> " & id
        Dim antes As String = Conector().ejecutar_escalar(demas)
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.PuestosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPuestos"), DataGridView)
                    Dim celda As Rectangle = grid.GetCellDisplayRectangle(grid.Columns("Eliminar").Index, grid.NewRowIndex - 1, False)
                    GetType(DataGridView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2, 0)})
                    Application.DoEvents()
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Application.DoEvents()
                    Assert.True(d.Vistos.Count = 1 AndAlso d.Errores.Count = 0, d.Todo)
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            Assert.Equal("0", Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_puestos WHERE pto_ID = " & id))
            Assert.Equal(antes, Conector().ejecutar_escalar(demas))
        Finally
            Ejecutar("DELETE FROM cat_puestos WHERE pto_descripcion LIKE @p0 OR pto_descripcion IS NULL", "%" & marca)
        End Try
    End Sub

    ' Catálogo deptos. with three more departments, sorted by Descripción (ascending): two departments
    ' typed into the new row one after the other as on the keyboard (as in Catálogo puestos above). As on
    ' .NET each is a new row (the last row while it is typed, then in its sorted place): Guardar stores
    ' each once, and the other departments stay as they were (the first went into the last department,
    ' and the second, moving that row to its sorted place amid the Tab, ended the program).
    <Fact>
    Public Sub Dos_renglones_tecleados_en_departamentos_ordenados_se_guardan_sin_tocar_los_demas()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        For Each depto As String In {"ZONA A ", "ZONA C ", "ZONA E "}
            Ejecutar("INSERT INTO cat_departamentos (dep_descripcion, dep_estatus) VALUES (@p0, 1)", depto & marca)
        Next
        Dim nuevos As String() = {"ZONA D " & marca, "ZONA B " & marca}
        Dim demas As String = "SELECT GROUP_CONCAT(CONCAT(dep_ID, '=', dep_descripcion, '=', IFNULL(dep_estatus, '')) ORDER BY dep_ID) FROM cat_departamentos WHERE dep_descripcion NOT IN ('" & nuevos(0) & "', '" & nuevos(1) & "')"
        Dim antes As String = Conector().ejecutar_escalar(demas)
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.DepartamentosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvDepartamentos"), DataGridView)
                    grid.Sort(grid.Columns("dep_descripcion"), ComponentModel.ListSortDirection.Ascending)
                    Teclear(grid, "dep_descripcion", nuevos, d)
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            For Each depto As String In nuevos
                Assert.Equal("1", Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_departamentos WHERE dep_descripcion = '" & depto & "' AND dep_estatus = 1"))
            Next
            Assert.Equal(antes, Conector().ejecutar_escalar(demas))
            Assert.Equal("0", Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_departamentos WHERE dep_descripcion IS NULL OR dep_descripcion = ' '"))
        Finally
            Ejecutar("DELETE FROM cat_departamentos WHERE dep_descripcion LIKE @p0 OR dep_descripcion IS NULL OR dep_descripcion = ' '", "%" & marca)
        End Try
    End Sub

    ' Catálogo deptos. with three more departments, sorted by Descripción (ascending): the first one's
    ' description typed over so that it sorts last, then Tab, Tab as on the keyboard (to Estatus, then
    ' out of the row). As on .NET the row keeps its place while it is edited and moves to its sorted
    ' place when it is left, the row after it being the one entered; Guardar stores the new text on its
    ' id, and the other departments stay as they were (the edited text moved the row amid the first Tab
    ' and ended the program).
    <Fact>
    Public Sub Departamento_editado_en_departamentos_ordenados_se_guarda_en_su_renglon()
        Preparar()
        Dim marca As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        For Each depto As String In {"ZONA A ", "ZONA C ", "ZONA E "}
            Ejecutar("INSERT INTO cat_departamentos (dep_descripcion, dep_estatus) VALUES (@p0, 1)", depto & marca)
        Next
        Dim id As String = Conector().ejecutar_escalar("SELECT dep_ID FROM cat_departamentos WHERE dep_descripcion = 'ZONA A " & marca & "'")
        Dim demas As String = "SELECT GROUP_CONCAT(CONCAT(dep_ID, '=', dep_descripcion, '=', IFNULL(dep_estatus, '')) ORDER BY dep_ID) FROM cat_departamentos WHERE dep_ID <> " & id
        Dim antes As String = Conector().ejecutar_escalar(demas)
        Dim dialogo As MethodInfo = GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.DepartamentosControl
                Using ventana As Form = PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvDepartamentos"), DataGridView)
                    grid.Sort(grid.Columns("dep_descripcion"), ComponentModel.ListSortDirection.Ascending)
                    grid.Focus()
                    Dim fila As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) ("ZONA A " & marca).Equals(r.Cells("dep_descripcion").Value))
                    Dim siguiente As Object = grid.Rows(fila.Index + 1).DataBoundItem
                    grid.CurrentCell = fila.Cells("dep_descripcion")
                    grid.BeginEdit(True)
                    grid.EditingControl.Text = "ZONA F " & marca
                    grid.NotifyCurrentCellDirty(True)
                    dialogo.Invoke(grid, {Keys.Tab})
                    dialogo.Invoke(grid, {Keys.Tab})
                    Application.DoEvents()
                    Dim textos As List(Of String) = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(If(IsDBNull(r.Cells("dep_descripcion").Value), "", r.Cells("dep_descripcion").Value))).ToList()
                    Assert.True(grid.CurrentRow.DataBoundItem Is siguiente AndAlso textos.IndexOf("ZONA F " & marca) > textos.IndexOf("ZONA E " & marca), d.Todo & String.Join("|", textos))
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Assert.True(panel.Guardar(), d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            Assert.Equal("ZONA F " & marca, Conector().ejecutar_escalar("SELECT dep_descripcion FROM cat_departamentos WHERE dep_ID = " & id))
            Assert.Equal(antes, Conector().ejecutar_escalar(demas))
        Finally
            Ejecutar("DELETE FROM cat_departamentos WHERE dep_descripcion LIKE @p0", "%" & marca)
        End Try
    End Sub

    ' Catálogo percepciones with a second company's perception: the user picks that company, which
    ' shows only its perception, and Guardar leaves every perception with its own company.
    <Fact>
    Public Sub Percepciones_de_otra_empresa_se_guardan_con_su_empresa()
        EnOtraEmpresa(9126, "percepciones", "rep", Function() New MetroBill.PercepcionesControl, "dgvPercepciones", "SUELDO DE OTRA",
                      Sub(empresa, grid)
                          Assert.Equal("9126", CStr(empresa.SelectedValue))
                          Assert.Equal(2, grid.Rows.GetRowCount(DataGridViewElementStates.Visible))
                      End Sub,
                      "INSERT INTO rel_empresa_percepciones (rep_empresaID, rep_codigo, rep_clave, rep_descripcion, rep_estatus) VALUES (@p0, '001', '900', 'SUELDO DE OTRA', TRUE)")
    End Sub

    ' Catálogo deducciones under a second company: a deduction typed into the new row (its clave, then
    ' its description and SAT deduction), then Guardar. The first company's deductions, hidden, keep
    ' their company.
    <Fact>
    Public Sub Deduccion_tecleada_en_otra_empresa_deja_las_de_la_primera()
        EnOtraEmpresa(9127, "deducciones", "red", Function() New MetroBill.DeduccionesControl, "dgvDeducciones", "DEDUCCION DE OTRA",
                      Sub(empresa, grid)
                          grid.Focus()
                          grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("red_clave")
                          grid.BeginEdit(True)
                          grid.EditingControl.Text = "901"
                          grid.NotifyCurrentCellDirty(True)
                          grid.CurrentCell = grid.CurrentRow.Cells("red_descripcion")
                          grid.CurrentCell.Value = "DEDUCCION DE OTRA"
                          grid.CurrentRow.Cells("red_codigo").Value = "001"
                      End Sub)
    End Sub

    ' A payroll catalogue (rel_empresa_<tabla>, columns <p>_...) with a second company chosen in its
    ' combo: the test's step on the grid, then Guardar. The row described ends with the second company,
    ' and the first company keeps all its rows.
    Private Sub EnOtraEmpresa(ByVal otra As Integer, ByVal tabla As String, ByVal p As String, ByVal pantalla As Func(Of Object), ByVal rejilla As String,
                              ByVal descripcion As String, ByVal paso As Action(Of ComboBox, DataGridView), Optional ByVal alta As String = Nothing)
        Preparar()
        Dim primera As String = Conector().ejecutar_escalar("SELECT MIN(emp_ID) FROM cat_empresas")
        Dim cuenta As String = "SELECT COUNT(*) FROM rel_empresa_" & tabla & " WHERE " & p & "_empresaID = " & primera
        Dim suyas As String = Conector().ejecutar_escalar(cuenta)
        Try
            Ejecutar("INSERT INTO cat_empresas (emp_ID, emp_nombre) VALUES (@p0, 'OTRA EMPRESA')", otra)
            If alta IsNot Nothing Then Ejecutar(alta, otra)
            Using d As New Dialogos
                Dim panel As Object = pantalla()
                Using PantallasTests.Mostrar(panel)
                    Dim empresa As ComboBox = CType(PantallasTests.Campo(panel, "cbxEmpresa"), ComboBox)
                    empresa.SelectedValue = otra
                    Application.DoEvents()
                    paso(empresa, CType(PantallasTests.Campo(panel, rejilla), DataGridView))
                    PantallasTests.Campo(panel, "saveButton").Select()
                    Assert.True(panel.Guardar(), d.Todo)
                End Using
            End Using
            Assert.Equal(CStr(otra), Conector().ejecutar_escalar("SELECT " & p & "_empresaID FROM rel_empresa_" & tabla & " WHERE " & p & "_descripcion = '" & descripcion & "'"))
            Assert.Equal(suyas, Conector().ejecutar_escalar(cuenta))
        Finally
            Ejecutar("DELETE FROM rel_empresa_" & tabla & " WHERE " & p & "_descripcion = @p0", descripcion)
            Ejecutar("UPDATE rel_empresa_" & tabla & " SET " & p & "_empresaID = @p0 WHERE " & p & "_empresaID = @p1", primera, otra)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", otra)
        End Try
    End Sub

    ' Catálogo régimen empleados: its "Régimen" header clicked twice, then "Estatus". The rows sort by
    ' the regime's name, ascending, then descending (the designer binds the column to REG_DESCRIPCION,
    ' the query gives reg_descripcion); Estatus, bound to REG_ESTATUS, which the query lacks, sorts
    ' nothing, as on .NET. Nothing is thrown.
    <Fact>
    Public Sub Regimen_empleados_se_ordena_por_sus_encabezados()
        Preparar()
        Using d As New Dialogos
            Dim panel As New MetroBill.RegimenEmpleadosControl
            Using ventana As Form = PantallasTests.Mostrar(panel)
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvRegimenEmpleado"), DataGridView)
                Dim nombres As Func(Of List(Of String)) = Function() grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("REG_DESCRIPCION").Value)).ToList()
                Dim ascendente As List(Of String) = nombres().OrderBy(Function(n) n, StringComparer.CurrentCultureIgnoreCase).ToList()
                Dim descendente As List(Of String) = Enumerable.Reverse(ascendente).ToList()
                For Each paso As Tuple(Of String, List(Of String)) In {Tuple.Create("REG_DESCRIPCION", ascendente), Tuple.Create("REG_DESCRIPCION", descendente), Tuple.Create("ESTATUS", descendente)}
                    Dim encabezado As New DataGridViewCellMouseEventArgs(grid.Columns(paso.Item1).Index, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {encabezado})
                    Assert.Equal(paso.Item2, nombres())
                Next
                Assert.True(ascendente.Count > 1 AndAlso d.Errores.Count = 0, d.Todo)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Lista_de_facturas_marca_la_que_tiene_pago()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("PAG")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    Ejecutar("INSERT INTO cat_clientes (cli_rfc, cli_razonsocial, cli_codigo) VALUES (@p0, 'CLIENTE CON PAGO', @p0)", rfc)
                    For Each folio As String In {"1", "2"}
                        Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_archivoxml, cfdi_fecha, cfdi_total, cfdi_uuid, cfdi_clienteID, cfdi_estatus, cfdi_clasificacionID, cfdi_metodopagoID, cfdi_tipocomprobanteID, cfdi_version, cfdi_archivopago) " &
                                 "SELECT @p0, @p1, @p2, '<Comprobante/>', '2026-12-15T10:00:00', 116, UUID(), MAX(cli_ID), 1, 1, 1, 1, 3.3, @p3 FROM cat_clientes WHERE cli_rfc = @p0",
                                 rfc, folio, CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue, If(folio = "1", "pago.pdf", Nothing))
                    Next
                    CType(Miembro(ventana, "txtRFC"), Control).Text = rfc
                    CType(Miembro(ventana, "chbRFC"), CheckBox).Checked = True
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvComprobantes"), DataGridView)
                    Assert.True(2 = grid.Rows.Count, d.Todo)
                    Assert.Equal(True, grid.Rows(0).Cells("pago").FormattedValue)
                    Assert.Equal(False, grid.Rows(1).Cells("pago").FormattedValue)
                    ' As the grid draws them: a tick (dark pixels) in the middle of the first row's box only.
                    grid.ClearSelection()
                    Using imagen As New Bitmap(grid.Width, grid.Height)
                        grid.DrawToBitmap(imagen, New Rectangle(0, 0, grid.Width, grid.Height))
                        Dim marcada As Func(Of Integer, Boolean) =
                            Function(fila)
                                Dim celda As Rectangle = grid.GetCellDisplayRectangle(grid.Columns("pago").Index, fila, False)
                                Dim centro As New Point(celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2)
                                Return Enumerable.Range(-3, 7).Any(Function(x) Enumerable.Range(-3, 7).Any(Function(y) imagen.GetPixel(centro.X + x, centro.Y + y).GetBrightness() < 0.4))
                            End Function
                        Assert.True(marcada(0))
                        Assert.False(marcada(1))
                    End Using
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Ejecutar("DELETE FROM top_cfd WHERE cfdi_serie = @p0", rfc)
            BaseDatosTests.BorrarCliente(rfc)
        End Try
    End Sub

    ' Nueva nómina: in the first perception row (there when the screen loads its concepts) the user
    ' types the clave 003, which puts its concept in the row (shown by name), opens the concept's list
    ' (on that concept) and goes on to the amount; the row keeps the concept (the text "Vista prev."
    ' puts in the receipt).
    <Fact>
    Public Sub Primera_percepcion_del_recibo_guarda_su_concepto()
        Preparar()
        Using d As New Dialogos
            Dim panel As New NominaControl
            Using PantallasTests.Mostrar(panel)
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView)
                Dim conceptos As DataTable = CType(grid.Columns("conceptoPercepcion"), DataGridViewComboBoxColumn).DataSource
                Dim ptu As String = CStr(conceptos.Select("rep_clave = '003'")(0)("rep_descripcion"))
                grid.Focus()
                grid.CurrentCell = grid.Rows(0).Cells("clavePercepcion")
                grid.BeginEdit(True)
                grid.EditingControl.Text = "003"
                grid.NotifyCurrentCellDirty(True)
                grid.CurrentCell = grid.Rows(0).Cells("conceptoPercepcion")
                Assert.True(ptu = CStr(grid.CurrentCell.FormattedValue), d.Todo)
                grid.BeginEdit(True)
                grid.NotifyCurrentCellDirty(True)
                grid.CurrentCell = grid.Rows(0).Cells("importeGravadoPer")
                Assert.Equal(ptu, CStr(grid.Rows(0).Cells("conceptoPercepcion").FormattedValue))
            End Using
        End Using
    End Sub

    ' FACTURAS at the window's designed size: the toolbar over the grid's bottom right, once its "..."
    ' is pressed, shows every button (the extra "Cancelar factura" too) within the tab, uncovered.
    <Fact>
    Public Sub Barra_de_facturas_muestra_todos_sus_botones()
        Preparar()
        Using d As New Dialogos
            Using ventana As New MetroBill.frmPrincipal
                Abrir(ventana, d)
                Dim barra As DevComponents.DotNetBar.Metro.MetroToolbar = CType(Miembro(ventana, "toolbarCFDI"), DevComponents.DotNetBar.Metro.MetroToolbar)
                barra.Controls.OfType(Of Button)().First(Function(b) b.Text = "...").PerformClick()
                Application.DoEvents()
                For Each item As DevComponents.DotNetBar.BaseItem In barra.Items.Cast(Of DevComponents.DotNetBar.BaseItem)().Concat(barra.ExtraItems.Cast(Of DevComponents.DotNetBar.BaseItem)())
                    Dim vista As Control = CType(Miembro(item, "View"), Control)
                    Dim centro As New Point(barra.Left + vista.Left + vista.Width \ 2, barra.Top + vista.Top + vista.Height \ 2)
                    Assert.True(barra.Parent.ClientRectangle.Contains(centro) AndAlso barra.Parent.GetChildAtPoint(centro) Is barra, item.Text)
                Next
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
        End Using
    End Sub
End Class
