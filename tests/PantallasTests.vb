Imports Xunit

' The screens that add and edit a client, a supplier and an employee, driven as a user does:
' fields filled, the panel's own save, then the same record opened again in a new panel.
Public Class PantallasTests
    ''' <summary>
    ''' Fixed company ID shared by the client and employee tests. ConEmpresa inserts it before a
    ''' test and deletes it afterwards.
    ''' </summary>
    Private Const Empresa As Integer = 9102

    ''' <summary>
    ''' Searches the whole control tree, nested containers included. Single throws when no control
    ''' or more than one control has the name, so a renamed or duplicated field fails the test at
    ''' once instead of filling the wrong box.
    ''' </summary>
    Friend Shared Function Campo(ByVal panel As Control, ByVal nombre As String) As Control
        Return panel.Controls.Find(nombre, True).Single()
    End Function

    ''' <summary>Shows the panel in a window, as frmPrincipal shows it in its own.</summary>
    Friend Shared Function Mostrar(ByVal panel As Control) As Form
        ' The window is disposed by the caller's Using block, which also disposes the docked
        ' panel. That is why each test reads IDs out of a panel before its Using block ends.
        Dim ventana As New Form With {.ShowInTaskbar = False, .Size = New Size(1100, 800)}
        panel.Dock = DockStyle.Fill
        ventana.Controls.Add(panel)
        ventana.Show()
        ' Lets Load and other handlers queued by Show run before the test touches any field.
        ' Without it, combos may still be unbound when a value is assigned.
        Application.DoEvents()
        Return ventana
    End Function

    ''' <summary>
    ''' Runs a test with company Empresa present. INSERT IGNORE lets a row left over from an earlier
    ''' run pass without an error. Finally removes the rel_cli_emp links before the company row,
    ''' even when the test throws.
    ''' </summary>
    Private Shared Sub ConEmpresa(ByVal prueba As Action)
        Preparar()
        Ejecutar("INSERT IGNORE INTO cat_empresas (emp_ID, emp_nombre, emp_rfc) VALUES (@p0, 'EMPRESA DE PANTALLAS', 'AAA010101AAA')", Empresa)
        Try
            prueba()
        Finally
            Ejecutar("DELETE FROM rel_cli_emp WHERE rce_empresaID = @p0", Empresa)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", Empresa)
        End Try
    End Sub

    <Fact>
    Public Sub Cliente_se_agrega_y_se_edita_en_ClienteNuevoControl()
        ' The same RFC finds the stored client in the checks and removes it in the inner Finally.
        ' That Finally runs before ConEmpresa deletes the company.
        Dim rfc As String = BaseDatosTests.RfcNuevo("PAN")
        ConEmpresa(
            Sub()
                Try
                    Using d As New Dialogos
                        Dim nuevo As New MetroBill.ClienteNuevoControl
                        Dim id As String
                        Using Mostrar(nuevo)
                            ' Works only because ConEmpresa inserted the company first, so the
                            ' bound combo has a row with this value.
                            CType(Campo(nuevo, "cbxEmpresa"), ComboBox).SelectedValue = Empresa
                            Campo(nuevo, "txtNombre").Text = "CLIENTE DE PANTALLA"
                            Campo(nuevo, "txtCorreo").Text = "pantalla@prueba.mx"
                            Campo(nuevo, "txtCalle").Text = "Principal"
                            Campo(nuevo, "cbxMunicipio").Text = "Monterrey"
                            ' An RFC that is not one is refused and nothing is stored.
                            Campo(nuevo, "txtRFC").Text = "NO ES RFC"
                            Assert.False(nuevo.Guardar_Cliente(False))
                            Assert.Contains("RFC no es válido", d.Todo)
                            Campo(nuevo, "txtRFC").Text = rfc
                            Assert.True(nuevo.Guardar_Cliente(False), d.Todo)
                            ' The ID is read while the panel is alive, because the edit panel
                            ' below needs it after this window is gone.
                            id = nuevo.IDCliente
                            Assert.NotEqual("", id)
                        End Using

                        ' It is in frmPrincipal's client list of that company.
                        Dim lista As DataTable = New clsCliente With {.EmpresaID = CStr(Empresa)}.busqueda_catalogo("", rfc, "", "")
                        ' The search is filtered by company and by RFC. Exactly one row proves the
                        ' save linked the client to this company and stored it once, not also on
                        ' the refused attempt.
                        Assert.Equal(1, lista.Rows.Count)

                        ' IDCliente is set before showing, and LlenarDatos is called once the
                        ' panel is visible, to load the stored record into the fields.
                        Dim edicion As New MetroBill.ClienteNuevoControl With {.IDCliente = id}
                        Using Mostrar(edicion)
                            edicion.LlenarDatos()
                            Assert.Equal("CLIENTE DE PANTALLA", Campo(edicion, "txtNombre").Text)
                            Assert.Equal(rfc, Campo(edicion, "txtRFC").Text)
                            Assert.Equal("Monterrey", Campo(edicion, "cbxMunicipio").Text)
                            Campo(edicion, "txtNombre").Text = "CLIENTE EDITADO"
                            Assert.True(edicion.Guardar_Cliente(False), d.Todo)
                        End Using
                        ' Reads the record back from the database rather than from the panel. The
                        ' name must show the edit, and the email, which the edit did not touch,
                        ' must be unchanged.
                        Dim leido As New clsCliente
                        leido.obtener_datos(id)
                        Assert.Equal("CLIENTE EDITADO", leido.razonSocial)
                        Assert.Equal("pantalla@prueba.mx", leido.correo)
                    End Using
                Finally
                    ' Cleanup is by RFC, so it works even when the test failed before an ID was
                    ' known.
                    BaseDatosTests.BorrarCliente(rfc)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Proveedor_se_agrega_y_se_edita_en_ProveedorNuevoControl()
        ' No company is needed here, so Preparar is called directly instead of through ConEmpresa.
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("PRV")
        Try
            Using d As New Dialogos
                Dim nuevo As New MetroBill.ProveedorNuevoControl
                Dim id As String
                Using Mostrar(nuevo)
                    Campo(nuevo, "txtRFC").Text = rfc
                    Campo(nuevo, "txtNombre").Text = "PROVEEDOR DE PANTALLA"
                    Campo(nuevo, "txtCorreo").Text = "proveedor@prueba.mx"
                    Campo(nuevo, "cbxEstado").Text = "Nuevo León"
                    ' Only RFC, name, email and state are filled, which shows those are enough for
                    ' a supplier save to pass.
                    Assert.True(nuevo.Guardar_Proveedor(False), d.Todo)
                    id = nuevo.IDProveedor
                    Assert.NotEqual("", id)
                End Using

                ' The same RFC a second time is refused.
                Dim otro As New MetroBill.ProveedorNuevoControl
                ' A second, separate panel with the same RFC must be refused with a duplicate
                ' message. This happens before any edit, so the RFC is still the stored one.
                Using Mostrar(otro)
                    Campo(otro, "txtRFC").Text = rfc
                    Campo(otro, "txtNombre").Text = "OTRO"
                    Assert.False(otro.Guardar_Proveedor(False))
                    Assert.Contains("ya se encuentra registrado", d.Todo)
                End Using

                ' One row with the RFC means the refused second save stored nothing.
                Assert.Equal(1, New clsProveedor().busqueda_catalogo("", rfc, "", "").Rows.Count)

                ' Same edit path as clients: ID set first, LlenarDatos after the panel is shown.
                Dim edicion As New MetroBill.ProveedorNuevoControl With {.IDProveedor = id}
                Using Mostrar(edicion)
                    edicion.LlenarDatos()
                    Assert.Equal("PROVEEDOR DE PANTALLA", Campo(edicion, "txtNombre").Text)
                    Assert.Equal("Nuevo León", Campo(edicion, "cbxEstado").Text)
                    Campo(edicion, "txtNombre").Text = "PROVEEDOR EDITADO"
                    Assert.True(edicion.Guardar_Proveedor(False), d.Todo)
                End Using
                Dim leido As New clsProveedor
                leido.obtener_datos(id)
                Assert.Equal("PROVEEDOR EDITADO", leido.razonSocial)
                ' The edit changed only the name, so the RFC read back must still be the generated
                ' one.
                Assert.Equal(rfc, leido.RFC)
            End Using
        Finally
            ' Deleting by RFC removes the supplier whatever ID it was given, including after a
            ' partial failure.
            Ejecutar("DELETE FROM cat_proveedores WHERE prv_rfc = @p0", rfc)
        End Try
    End Sub

    <Fact>
    Public Sub Empleado_se_agrega_y_se_edita_en_EmpleadoNuevoControl()
        Dim rfc As String = BaseDatosTests.RfcNuevo("EPA")
        ConEmpresa(
            Sub()
                Try
                    Using d As New Dialogos
                        Dim nuevo As New MetroBill.EmpleadoNuevoControl
                        Using Mostrar(nuevo)
                            CType(Campo(nuevo, "cbxEmpresa"), ComboBox).SelectedValue = Empresa
                            Campo(nuevo, "txtNombre").Text = "EMPLEADO DE PANTALLA"
                            Campo(nuevo, "txtRFC").Text = rfc
                            Campo(nuevo, "txtCURP").Text = "XEXX010101HNEXXXA4"
                            Campo(nuevo, "txtNumEmpleado").Text = "0077"
                            Campo(nuevo, "txtNumSeguridadSocial").Text = "12345678901"
                            Campo(nuevo, "txtSalarioBase").Text = "500"
                            Campo(nuevo, "txtSalarioDiario").Text = "520"
                            ' The employee save is checked only for success. The panel's ID is not
                            ' read.
                            Assert.True(nuevo.Guardar_Empleado(False), d.Todo)
                        End Using
                        ' The employee's ID is found as the cat_clientes row carrying its RFC. The
                        ' edit panel is then opened through IDCliente with that value.
                        Dim id As String = Conector().ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & rfc & "'")
                        Assert.NotEqual("", id)
                        ' It is in frmPrincipal's employee list.
                        Assert.Equal(1, New clsEmpleados With {.EmpresaID = ""}.busqueda_empleado_catalogo("", rfc, "", "").Rows.Count)

                        Dim edicion As New MetroBill.EmpleadoNuevoControl With {.IDCliente = id}
                        Using Mostrar(edicion)
                            ' The loaded fields must show the name, employee number and social
                            ' security number exactly as typed, including the leading zeros of
                            ' "0077".
                            edicion.LlenarDatos()
                            Assert.Equal("EMPLEADO DE PANTALLA", Campo(edicion, "txtNombre").Text)
                            Assert.Equal("0077", Campo(edicion, "txtNumEmpleado").Text)
                            Assert.Equal("12345678901", Campo(edicion, "txtNumSeguridadSocial").Text)
                            Campo(edicion, "txtNombre").Text = "EMPLEADO EDITADO"
                            Campo(edicion, "txtNumSeguridadSocial").Text = "10987654321"
                            Assert.True(edicion.Guardar_Empleado(False), d.Todo)
                        End Using
                        ' The edit is checked in two places: the name through clsCliente and the
                        ' employee fields through clsEmpleados. Its obtener_datos takes the ID as
                        ' Integer, hence CInt.
                        Dim cliente As New clsCliente
                        cliente.obtener_datos(id)
                        Assert.Equal("EMPLEADO EDITADO", cliente.razonSocial)
                        Dim empleado As New clsEmpleados
                        empleado.obtener_datos(CInt(id))
                        ' The changed social security number is stored and the untouched employee
                        ' number is kept.
                        Assert.Equal("10987654321", empleado.numeross)
                        Assert.Equal("0077", empleado.numero)
                    End Using
                Finally
                    BaseDatosTests.BorrarCliente(rfc)
                End Try
            End Sub)
    End Sub

    ' The company screen of EMPRESAS' "Editar empresa": a change saved keeps the company's RFC.
    <Fact>
    Public Sub Empresa_guardada_en_EmpresaNuevaControl_conserva_su_RFC()
        Preparar()
        ' A different ID from Empresa, so this company does not collide with the rows ConEmpresa
        ' creates and removes.
        Const empresaEditada As Integer = 9104
        Dim csd As CsdPrueba = CsdPrueba.Principal
        ' Guardar copies the CSD into the program's csd folder.
        Dim copias As String = IO.Path.Combine(Application.StartupPath, "csd")
        ' Records whether the csd folder already existed, so Finally deletes it only when this
        ' test created it.
        Dim habiaCopias As Boolean = IO.Directory.Exists(copias)
        Try
            Dim e As New clsEmpresas
            ' The regime is given before insertar_empresa, which then stores the company with the
            ' test certificate, key, password and folders.
            e.agregar_regimen(1)
            e.insertar_empresa(empresaEditada, "EMPRESA EDITADA", "", "", "", "", "", "", "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000",
                               csd.RutaCer, csd.RutaKey, CsdPrueba.Clave, csd.Carpeta, csd.Carpeta, csd.Carpeta, "", "", "", CsdPrueba.Rfc, "", "")
            ' Concatenating with "" turns a Nothing error message into "", so both Nothing and
            ' empty pass.
            Assert.Equal("", "" & e.mensajeDeError)
            Using d As New Dialogos
                Dim edicion As New MetroBill.EmpresaNuevaControl With {.empresaID = empresaEditada}
                Using Mostrar(edicion)
                    ' No LlenarDatos call here. Setting empresaID before showing is enough for the
                    ' panel to show the stored RFC.
                    Assert.Equal(CsdPrueba.Rfc, Campo(edicion, "txtRFC").Text)
                    Campo(edicion, "txtNombreComercial").Text = "EDITADA"
                    Assert.True(edicion.Guardar(), d.Todo)
                End Using
            End Using
            ' Read from the table after saving. Only the trade name was changed, so the RFC must
            ' come back unchanged.
            Assert.Equal(CsdPrueba.Rfc, Conector().ejecutar_escalar("SELECT emp_rfc FROM cat_empresas WHERE emp_ID = " & empresaEditada))
        Finally
            ' Rows hanging off the company are removed before the company itself.
            Ejecutar("DELETE FROM cat_series WHERE ser_empresaID = @p0", empresaEditada)
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0", empresaEditada)
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0", empresaEditada)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", empresaEditada)
            If Not habiaCopias AndAlso IO.Directory.Exists(copias) Then IO.Directory.Delete(copias, True)
        End Try
    End Sub

    ' The regimes catalogue (Configuración, "Regimenes fiscales"): text added to a regime's
    ' description as the grid shows it is saved as that description.
    <Fact>
    Public Sub Regimen_editado_en_RegimenesControl_guarda_la_descripcion_que_muestra()
        Preparar()
        ' Keeps the current description of regime 4 so Finally can restore it whatever the test
        ' did.
        Dim original As String = CStr(Conector().ejecutar_escalar("SELECT reg_descripcion FROM cat_regimenfiscal WHERE reg_ID = 4"))
        Try
            Using d As New Dialogos
                Dim regimenes As New MetroBill.RegimenesControl
                Using Mostrar(regimenes)
                    Dim grid As DataGridView = CType(Campo(regimenes, "dgvRegimen"), DataGridView)
                    ' First throws if the grid has no row with ID 4, which fails the test before
                    ' anything is saved.
                    Dim fila As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("ID").Value) = 4)
                    fila.Cells("DESCRIPCION").Value = fila.Cells("DESCRIPCION").Value.ToString() & " de inmuebles"
                    ' EndEdit commits the typed cell value. Moving the current cell afterwards
                    ' mimics a user clicking elsewhere before saving.
                    grid.EndEdit()
                    grid.CurrentCell = grid.Rows(0).Cells("DESCRIPCION")
                    Assert.True(regimenes.Guardar(), d.Todo)
                End Using
            End Using
            ' The stored description must be exactly the original plus the added text.
            Assert.Equal(original & " de inmuebles", Conector().ejecutar_escalar("SELECT reg_descripcion FROM cat_regimenfiscal WHERE reg_ID = 4"))
        Finally
            ' Restores the shared catalogue row even when an assertion failed.
            Ejecutar("UPDATE cat_regimenfiscal SET reg_descripcion = @p0 WHERE reg_ID = 4", original)
        End Try
    End Sub

    <Fact>
    Public Sub Factura_de_entrada_se_captura_en_FacturaEntradaControl()
        Preparar()
        Const empresaEntradas As Integer = 9103
        Dim rfc As String = BaseDatosTests.RfcNuevo("ENT")
        ' A folder under the temp path, unique through the RFC. The empty csd.cer inside it only
        ' has to exist for the company's file checks.
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "entradas" & rfc)
        Dim archivo As String = IO.Path.Combine(carpeta, "csd.cer")
        IO.Directory.CreateDirectory(carpeta)
        IO.File.WriteAllText(archivo, "")
        ' A company that passes cumple_condiciones: its CSD files and folders exist, they are stored
        ' in base 64 and it has a regime.
        Ejecutar("INSERT IGNORE INTO cat_empresas (emp_ID, emp_nombre, emp_rfc, emp_archivocertificado, emp_archivollave, emp_carpetaxml, emp_carpetapdf, emp_calle, emp_municipio, emp_estado, emp_pais, emp_codigopostal) VALUES (@p0, 'EMPRESA DE ENTRADAS', 'AAA010101AAA', @p1, @p1, @p2, @p2, 'Principal', 'Monterrey', 'Nuevo León', 'México', '64000')", empresaEntradas, archivo, carpeta)
        ' Certificate and regime rows complete the company that the panel's checks require.
        Ejecutar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada) VALUES (@p0, 'MA==', 'MA==')", empresaEntradas)
        Ejecutar("INSERT INTO rel_empresa_regimen (rel_empresaID, rel_regimenID) VALUES (@p0, 1)", empresaEntradas)
        ' The supplier search asks for a new supplier, whose form gets its data and is accepted.
        Dim respuesta As Func(Of Form, Boolean) =
            Function(f)
                If TypeOf f Is frmProveedorBusqueda Then
                    CType(Campo(f, "btnNuevo"), Button).PerformClick()
                    Return True
                End If
                If Not TypeOf f Is frmProveedorEntradas Then Return False
                Campo(f, "txtRFC").Text = rfc
                Campo(f, "txtNombre").Text = "PROVEEDOR DE ENTRADA"
                Campo(f, "txtCalle").Text = "Hidalgo"
                Campo(f, "txtPais").Text = "México"
                CType(Campo(f, "btnAceptar"), Button).PerformClick()
                Return True
            End Function
        ' The panel takes its currency symbol from the culture's region, as on the users' machines.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos With {.Respuesta = respuesta}
                Dim panel As New MetroBill.FacturaEntradaControl
                Using Mostrar(panel)
                    CType(Campo(panel, "cbxEmpresa"), ComboBox).SelectedValue = empresaEntradas
                    ' An invoice without articles is refused.
                    Assert.False(panel.Guardar())
                    Assert.Contains("mayor a $0.00", d.Todo)
                    Dim grid As DataGridView = CType(Campo(panel, "dgvProductos"), DataGridView)
                    ' One line of 2 pieces at 50 with a tasa of 16: subtotal 2 × 50 = 100, tax 100
                    ' × 16% = 16, total 116. The final queries check these figures.
                    grid.Rows.Add()
                    With grid.Rows(0)
                        .Cells("DESCRIPCION").Value = "PAPEL"
                        .Cells("UNIDAD").Value = "Pieza"
                        .Cells("CANTIDAD").Value = 2
                        .Cells("VALOR").Value = 50
                        .Cells("TASA").Value = 16
                    End With
                    ' The time picker holds the time of day on opening and from an imported fecha; Enter
                    ' adds a line to the description only from the grid, not from another field or with no
                    ' current row.
                    Dim hora As DevComponents.Editors.DateTimeAdv.DateTimeInput = CType(Campo(panel, "dtpHora"), DevComponents.Editors.DateTimeAdv.DateTimeInput)
                    ' The time picker must already hold a real value on opening, not
                    ' Date.MinValue.
                    Assert.NotEqual(Date.MinValue, hora.Value)
                    ' ProcessCmdKey is not public, so it is reached by reflection and called with
                    ' an empty Message and Keys.Enter.
                    Dim tecla As Reflection.MethodInfo = GetType(MetroBill.FacturaEntradaControl).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    ' First case: the grid has a current cell but focus is in txtFolio. Second
                    ' case: the grid has no current cell. In both, Enter must leave the
                    ' description as "PAPEL".
                    grid.CurrentCell = grid.Rows(0).Cells("DESCRIPCION")
                    Campo(panel, "txtFolio").Focus()
                    tecla.Invoke(panel, {New Message, Keys.Enter})
                    grid.CurrentCell = Nothing
                    tecla.Invoke(panel, {New Message, Keys.Enter})
                    Assert.Equal("PAPEL", grid.Rows(0).Cells("DESCRIPCION").Value)
                    ' A one-row table with only a fecha column stands in for an imported CFDI and
                    ' is passed to the non-public xml_cargar_cfdi.
                    Dim cfdi As New DataTable
                    cfdi.Columns.Add("fecha")
                    cfdi.Rows.Add("2024-01-31T10:20:30")
                    panel.GetType().GetMethod("xml_cargar_cfdi", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel, {cfdi})
                    ' The date picker plus the time of day from the time picker must rebuild the
                    ' imported moment. For example, 2024-01-31 00:00 plus 10:20:30 gives 10:20:30
                    ' on that day.
                    Assert.Equal(New Date(2024, 1, 31, 10, 20, 30), CType(Campo(panel, "dtpFecha"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value + hora.Value.TimeOfDay)
                    ' The click opens the supplier search, and respuesta answers it by creating
                    ' the supplier. Afterwards the panel must show that supplier's RFC.
                    CType(Campo(panel, "btnProveedor"), Button).PerformClick()
                    Assert.Equal(rfc, Campo(panel, "txtRFCProveedor").Text)
                    ' With no company selected the check refuses with a message (the bound combo takes the
                    ' first -1 as its first row).
                    Dim empresa As ComboBox = CType(Campo(panel, "cbxEmpresa"), ComboBox)
                    empresa.SelectedIndex = -1
                    empresa.SelectedIndex = -1
                    Assert.False(panel.Guardar())
                    Assert.Contains("ninguna empresa", d.Todo)
                    ' With the company selected again, the same invoice saves. This is the only
                    ' successful Guardar, so exactly one entrada is stored.
                    empresa.SelectedValue = empresaEntradas
                    Assert.True(panel.Guardar(), d.Todo)
                End Using
                ' No error dialog may have appeared at any point in the panel's use.
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
            ' The incoming-invoices tab lists it: its query joins the supplier and the payment method.
            Dim fila As DataRow = Conector().obtener_renglon("SELECT ent_ID, ent_total, prv_nombre FROM top_entradas AS A, cat_proveedores AS B, cat_metodopago AS D WHERE ent_proveedorID = prv_ID AND ent_metodopagoID = met_ID AND ent_empresaID = " & empresaEntradas & " AND prv_rfc = '" & rfc & "'")
            Assert.Equal(116D, CDec(fila("ent_total")))
            Assert.Equal("PROVEEDOR DE ENTRADA", fila("prv_nombre").ToString())
            ' The detail amount is the line's value before tax: 2 × 50 = 100, compared in the
            ' six-decimal text form that is read back.
            Assert.Equal("100.000000", Conector().ejecutar_escalar("SELECT end_importe FROM top_entradasdet WHERE end_provisionID = " & fila("ent_ID").ToString()))
        Finally
            ' The culture is restored first, so a failing delete below cannot leave es-MX on the
            ' thread.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            ' Detail rows go first, selected through the entradas of this company, while those
            ' entradas still exist.
            Ejecutar("DELETE FROM top_entradasdet WHERE end_provisionID IN (SELECT ent_ID FROM top_entradas WHERE ent_empresaID = @p0)", empresaEntradas)
            Ejecutar("DELETE FROM top_entradas WHERE ent_empresaID = @p0", empresaEntradas)
            Ejecutar("DELETE FROM cat_proveedores WHERE prv_rfc = @p0", rfc)
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0", empresaEntradas)
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0", empresaEntradas)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", empresaEntradas)
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' The 3.3 invoice panel: once Def. pago's dialog has closed, a click in Observaciones (sent to the
    ' box as the mouse sends it) gives the box the focus, so the text typed goes into it.
    <Fact>
    Public Sub Observaciones_del_panel_33_toman_el_foco_con_un_clic_tras_un_dialogo()
        Preparar()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl33
                Using Mostrar(panel)
                    ' The click opens Def. pago's dialog. The test then needs it closed before
                    ' clicking Observaciones.
                    CType(Campo(panel, "btnPago"), Button).PerformClick()
                    Dim caja As Control = Campo(panel, "txtObservacion")
                    ' WndProc is not public, so it is taken from Control by reflection and invoked
                    ' on the text box itself, so the button down and up go through the box's own
                    ' message handling.
                    Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    For Each mensaje As Integer In {&H201, &H202} ' WM_LBUTTONDOWN, WM_LBUTTONUP
                        wndProc.Invoke(caja, {Message.Create(caja.Handle, mensaje, IntPtr.Zero, New IntPtr(&H50005))})
                    Next
                    ' Processes any pending messages, such as focus changes, before the focus is
                    ' checked.
                    Application.DoEvents()
                    Assert.True(caja.Focused AndAlso d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    ' The fuel-consumption complement (Complementos, Combustible): a date of yesterday afternoon, left in
    ' the picker, is the date its original string carries.
    <Fact>
    Public Sub Consumo_de_combustible_conserva_la_fecha_elegida()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos, forma As New frmconsumoCombustible
                forma.Show()
                Application.DoEvents()
                ' Yesterday at 15:00, a time in the afternoon that the original string must keep
                ' with its hour.
                Dim fecha As Date = Date.Today.AddDays(-1).AddHours(15)
                ' ActiveControl is set before each value, so focus moves field by field as a user
                ' tabbing through the form would cause.
                forma.ActiveControl = Campo(forma, "dtpFecha")
                CType(Campo(forma, "dtpFecha"), DateTimePicker).Value = fecha
                For Each dato As String() In {({"txtRfcReceptor", "XAXX010101000"}), ({"txtNumCuenta", "1234"}), ({"txtClaveEstacion", "E1"}),
                                              ({"txtCantidad", "10"}), ({"txtNombreCombustible", "Magna"}), ({"txtFolio", "F1"}),
                                              ({"txtValorUnitario", "20"}), ({"txtIdentificador", "55"}), ({"txtTasa", "16"})}
                    forma.ActiveControl = Campo(forma, dato(0))
                    Campo(forma, dato(0)).Text = dato(1)
                Next
                ' Focus moves to the button before the click, as it would when a user clicks it.
                forma.ActiveControl = Campo(forma, "btAceptar")
                CType(Campo(forma, "btAceptar"), Button).PerformClick()
                Assert.True(forma._cadenaOriginal IsNot Nothing, d.Todo)
                ' Field 6 of the '|'-separated original string must be the chosen moment, e.g.
                ' yesterday at 15:00 formatted with "T15:00:00".
                Assert.Equal(fecha.ToString("yyyy-MM-ddTHH:mm:ss"), forma._cadenaOriginal.Split("|"c)(6))
                ' The account number and the identifier each in its own place.
                Assert.Equal({"1234", "55"}, {forma._cadenaOriginal.Split("|"c)(2), forma._cadenaOriginal.Split("|"c)(5)})
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    ' Aerolíneas (a complement of the invoice panels): a charge whose amount was left empty is
    ' refused with a message and the dialog stays open (reading the empty amount ended the program).
    <Fact>
    Public Sub Cargo_de_aerolinea_sin_importe_se_rechaza()
        Using d As New Dialogos
            Using dialogo As New frmAerolineas
                dialogo.Show()
                Dim grid As DataGridView = CType(Campo(dialogo, "dgvAerolineas"), DataGridView)
                ' Rows.Add returns the new row's index. Only codigo is set, so the amount cell
                ' stays empty.
                grid.Rows(grid.Rows.Add()).Cells("codigo").Value = "YQ"
                CType(Campo(dialogo, "btnAceptar"), Button).PerformClick()
                Application.DoEvents()
                ' DialogResult.None means the dialog did not close. No original string may have
                ' been built and no error shown.
                Assert.True(dialogo.DialogResult = DialogResult.None AndAlso dialogo._cadenaOriginal Is Nothing AndAlso d.Errores.Count = 0, d.Todo)
            End Using
        End Using
    End Sub
End Class
