Imports Xunit

' The screens that add and edit a client, a supplier and an employee, driven as a user does:
' fields filled, the panel's own save, then the same record opened again in a new panel.
Public Class PantallasTests
    Private Const Empresa As Integer = 9102

    Friend Shared Function Campo(ByVal panel As Control, ByVal nombre As String) As Control
        Return panel.Controls.Find(nombre, True).Single()
    End Function

    ''' <summary>Shows the panel in a window, as frmPrincipal shows it in its own.</summary>
    Friend Shared Function Mostrar(ByVal panel As Control) As Form
        Dim ventana As New Form With {.ShowInTaskbar = False, .Size = New Size(1100, 800)}
        panel.Dock = DockStyle.Fill
        ventana.Controls.Add(panel)
        ventana.Show()
        Application.DoEvents()
        Return ventana
    End Function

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
        Dim rfc As String = BaseDatosTests.RfcNuevo("PAN")
        ConEmpresa(
            Sub()
                Try
                    Using d As New Dialogos
                        Dim nuevo As New MetroBill.ClienteNuevoControl
                        Dim id As String
                        Using Mostrar(nuevo)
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
                            id = nuevo.IDCliente
                            Assert.NotEqual("", id)
                        End Using

                        ' It is in frmPrincipal's client list of that company.
                        Dim lista As DataTable = New clsCliente With {.EmpresaID = CStr(Empresa)}.busqueda_catalogo("", rfc, "", "")
                        Assert.Equal(1, lista.Rows.Count)

                        Dim edicion As New MetroBill.ClienteNuevoControl With {.IDCliente = id}
                        Using Mostrar(edicion)
                            edicion.LlenarDatos()
                            Assert.Equal("CLIENTE DE PANTALLA", Campo(edicion, "txtNombre").Text)
                            Assert.Equal(rfc, Campo(edicion, "txtRFC").Text)
                            Assert.Equal("Monterrey", Campo(edicion, "cbxMunicipio").Text)
                            Campo(edicion, "txtNombre").Text = "CLIENTE EDITADO"
                            Assert.True(edicion.Guardar_Cliente(False), d.Todo)
                        End Using
                        Dim leido As New clsCliente
                        leido.obtener_datos(id)
                        Assert.Equal("CLIENTE EDITADO", leido.razonSocial)
                        Assert.Equal("pantalla@prueba.mx", leido.correo)
                    End Using
                Finally
                    BaseDatosTests.BorrarCliente(rfc)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Proveedor_se_agrega_y_se_edita_en_ProveedorNuevoControl()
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
                    Assert.True(nuevo.Guardar_Proveedor(False), d.Todo)
                    id = nuevo.IDProveedor
                    Assert.NotEqual("", id)
                End Using

                ' The same RFC a second time is refused.
                Dim otro As New MetroBill.ProveedorNuevoControl
                Using Mostrar(otro)
                    Campo(otro, "txtRFC").Text = rfc
                    Campo(otro, "txtNombre").Text = "OTRO"
                    Assert.False(otro.Guardar_Proveedor(False))
                    Assert.Contains("ya se encuentra registrado", d.Todo)
                End Using

                Assert.Equal(1, New clsProveedor().busqueda_catalogo("", rfc, "", "").Rows.Count)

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
                Assert.Equal(rfc, leido.RFC)
            End Using
        Finally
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
                            Assert.True(nuevo.Guardar_Empleado(False), d.Todo)
                        End Using
                        Dim id As String = Conector().ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & rfc & "'")
                        Assert.NotEqual("", id)
                        ' It is in frmPrincipal's employee list.
                        Assert.Equal(1, New clsEmpleados With {.EmpresaID = ""}.busqueda_empleado_catalogo("", rfc, "", "").Rows.Count)

                        Dim edicion As New MetroBill.EmpleadoNuevoControl With {.IDCliente = id}
                        Using Mostrar(edicion)
                            edicion.LlenarDatos()
                            Assert.Equal("EMPLEADO DE PANTALLA", Campo(edicion, "txtNombre").Text)
                            Assert.Equal("0077", Campo(edicion, "txtNumEmpleado").Text)
                            Assert.Equal("12345678901", Campo(edicion, "txtNumSeguridadSocial").Text)
                            Campo(edicion, "txtNombre").Text = "EMPLEADO EDITADO"
                            Campo(edicion, "txtNumSeguridadSocial").Text = "10987654321"
                            Assert.True(edicion.Guardar_Empleado(False), d.Todo)
                        End Using
                        Dim cliente As New clsCliente
                        cliente.obtener_datos(id)
                        Assert.Equal("EMPLEADO EDITADO", cliente.razonSocial)
                        Dim empleado As New clsEmpleados
                        empleado.obtener_datos(CInt(id))
                        Assert.Equal("10987654321", empleado.numeross)
                        Assert.Equal("0077", empleado.numero)
                    End Using
                Finally
                    BaseDatosTests.BorrarCliente(rfc)
                End Try
            End Sub)
    End Sub
End Class
