Imports Xunit

' The payroll receipt screen (NominaControl) driven as a user does: its "Empleado" button, and a
' receipt with one perception generated up to the licence check.
Public Class NominaTests

    ''' <summary>An employee of the company in My.Settings.EmpresaID, as EmpleadoNuevoControl saves one.</summary>
    Private Shared Function Empleado(ByVal rfc As String) As String
        Dim e As New clsEmpleados
        e.insertar_empleado("", "", 1, "EMPLEADO DE NOMINA", rfc, "", "XEXX010101HNEXXXA4", "", "", "", "", "", 1, 1, 1, "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000", "",
                            "0091", 2, "12345678901", 1, "", 1, New Date(2020, 1, 15), 1, 1, 1, 4, "500", "1", "520", False, "No", "NLE")
        Assert.Equal("", "" & e.mensajeDeError)
        Return Conector().ejecutar_escalar("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & rfc & "'")
    End Function

    ''' <summary>Answers the employee search by choosing the employee's row, as a double click does.</summary>
    Private Shared Function Elegir(ByVal rfc As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmEmpleadoBusqueda Then Return False
                   Dim grid As DataGridView = CType(PantallasTests.Campo(f, "dgvBusqueda"), DataGridView)
                   grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("RFC").Value.ToString() = rfc).Cells("RFC")
                   f.DialogResult = DialogResult.OK
                   Return True
               End Function
    End Function

    ''' <summary>The user opens one of the screen's side tabs (Empresa, Empleado, Info. Pago).</summary>
    Private Shared Sub Pestana(ByVal panel As NominaControl, ByVal nombre As String)
        Dim pestanas As DevComponents.DotNetBar.SuperTabControl = CType(PantallasTests.Campo(panel, "SuperTabControl2"), DevComponents.DotNetBar.SuperTabControl)
        pestanas.SelectedTab = CType(pestanas.Tabs(nombre), DevComponents.DotNetBar.SuperTabItem)
        Application.DoEvents()
    End Sub

    ''' <summary>The user opens the "Empleado" tab and presses its "Empleado" button.</summary>
    Private Shared Sub PulsarEmpleado(ByVal panel As NominaControl)
        Pestana(panel, "TabEmpleado")
        CType(PantallasTests.Campo(panel, "btnCliente"), Button).PerformClick()
    End Sub

    ''' <summary>The user types a text in a row's cell and goes on to another cell of the row.</summary>
    Private Shared Sub Teclear(ByVal grid As DataGridView, ByVal fila As Integer, ByVal columna As String, ByVal texto As String, ByVal siguiente As String)
        grid.Focus()
        grid.CurrentCell = grid.Rows(fila).Cells(columna)
        grid.BeginEdit(True)
        grid.EditingControl.Text = texto
        grid.NotifyCurrentCellDirty(True)
        grid.CurrentCell = grid.Rows(fila).Cells(siguiente)
        Application.DoEvents()
    End Sub

    ' In the entry rows of a new receipt the user types the perception's clave 001 (Sueldos) and the
    ' deduction's clave 002 (ISR), then their amounts: each keeps its own SAT code, and the ISR counts
    ' under Impuestos.
    <Fact>
    Public Sub Percepcion_y_deduccion_tecleadas_por_clave_guardan_su_codigo()
        Preparar()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New NominaControl
                Using PantallasTests.Mostrar(panel)
                    Dim percepciones As DataGridView = CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView)
                    Dim fila As Integer = percepciones.NewRowIndex
                    Teclear(percepciones, fila, "clavePercepcion", "001", "importeGravadoPer")
                    Teclear(percepciones, fila, "importeGravadoPer", "1000", "clavePercepcion")
                    Dim deducciones As DataGridView = CType(PantallasTests.Campo(panel, "dgvDeducciones"), DataGridView)
                    Dim renglon As Integer = deducciones.NewRowIndex
                    Teclear(deducciones, renglon, "claveDeduccion", "002", "importeDed")
                    Teclear(deducciones, renglon, "importeDed", "100", "claveDeduccion")
                    Assert.True("001" = CStr(percepciones.Rows(fila).Cells("codigoPercepcion").Value), d.Todo)
                    Assert.True("002" = CStr(deducciones.Rows(renglon).Cells("codigoDeduccion").Value), d.Todo)
                    Assert.Equal(FormatCurrency(100, 2), PantallasTests.Campo(panel, "lblDedImpuestos").Text)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    ' A deduction typed by its clave (002) whose amount the user leaves blank does not stop the
    ' totals: the perception's taxed amount typed next is counted, though the user first cleared
    ' the entry row's exempt amount and left it blank.
    <Fact>
    Public Sub Deduccion_sin_importe_no_detiene_los_totales()
        Preparar()
        Using d As New Dialogos
            Dim panel As New NominaControl
            Using PantallasTests.Mostrar(panel)
                Dim deducciones As DataGridView = CType(PantallasTests.Campo(panel, "dgvDeducciones"), DataGridView)
                Dim renglon As Integer = deducciones.NewRowIndex
                Teclear(deducciones, renglon, "claveDeduccion", "002", "importeDed")
                Teclear(deducciones, renglon, "importeDed", "", "claveDeduccion")
                Dim percepciones As DataGridView = CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView)
                Dim fila As Integer = percepciones.NewRowIndex
                Teclear(percepciones, fila, "importeExentoPer", "", "clavePercepcion")
                Teclear(percepciones, fila, "clavePercepcion", "001", "importeGravadoPer")
                Teclear(percepciones, fila, "importeGravadoPer", "1000", "clavePercepcion")
                Assert.True(d.Errores.Count = 0, d.Todo)
                Assert.Equal(FormatCurrency(1000, 2), PantallasTests.Campo(panel, "lblSumaPercepciones").Text)
            End Using
        End Using
    End Sub

    ' The receipt's bank lookup (obtenerIDporClave) on a connection that fails shows the error and
    ' gives no bank ID, not the fixed ID 1 of another catalogue row.
    <Fact>
    Public Sub Banco_sin_conexion_no_da_un_ID()
        Preparar()
        Using d As New Dialogos, panel As New NominaControl
            Try
                Ajustes("CadenaConexion") = "Server=127.0.0.1;Port=1;Database=x;Uid=metrobill;Pwd=metrobill;SslMode=None"
                Dim buscar As Reflection.MethodInfo = GetType(NominaControl).GetMethod("obtenerIDporClave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim id As Object = buscar.Invoke(panel, {"GEN", "ban", "cat_bancos"})
                Assert.True(id Is Nothing, "ID " & CStr(id) & " / " & d.Todo)
                Assert.True(d.Vistos.Count = 1, d.Todo)
            Finally
                Preparar()
            End Try
        End Using
    End Sub

    ' A concept picked from the Concepto list of a new receipt's entry row (Premios por puntualidad)
    ' keeps its SAT code 010.
    <Fact>
    Public Sub Concepto_elegido_de_la_lista_guarda_su_codigo()
        Preparar()
        Using d As New Dialogos
            Dim panel As New NominaControl
            Using PantallasTests.Mostrar(panel)
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView)
                Dim conceptos As DataTable = CType(grid.Columns("conceptoPercepcion"), DataGridViewComboBoxColumn).DataSource
                Dim premio As DataRow = conceptos.Select("rep_codigo = '010'")(0)
                Dim fila As Integer = grid.NewRowIndex
                grid.Focus()
                grid.CurrentCell = grid.Rows(fila).Cells("conceptoPercepcion")
                grid.BeginEdit(True)
                CType(grid.EditingControl, ComboBox).SelectedValue = premio("rep_clave")
                grid.NotifyCurrentCellDirty(True)
                grid.CurrentCell = grid.Rows(fila).Cells("importeGravadoPer")
                Application.DoEvents()
                Assert.True("010" = CStr(grid.Rows(fila).Cells("codigoPercepcion").Value), d.Todo)
                Assert.Equal(CStr(premio("rep_descripcion")), CStr(grid.Rows(fila).Cells("conceptoPercepcion").FormattedValue))
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Boton_Empleado_carga_el_empleado_elegido()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("NOM")
        Try
            Empleado(rfc)
            Using d As New Dialogos With {.Respuesta = Elegir(rfc)}
                Dim panel As New NominaControl
                Using PantallasTests.Mostrar(panel)
                    PulsarEmpleado(panel)
                    Assert.Equal(rfc, PantallasTests.Campo(panel, "txtRFCempelado").Text)
                    Assert.Equal("0091", PantallasTests.Campo(panel, "txtNumEmpleado").Text)
                    ' The first company offers the perceptions linked to it.
                    Dim conceptos As DataTable = CType(CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView).Columns("conceptoPercepcion"), DataGridViewComboBoxColumn).DataSource
                    Assert.True(conceptos.Select("rep_clave = '001'").Length = 1, d.Todo)
                End Using
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
        Finally
            BaseDatosTests.BorrarCliente(rfc)
        End Try
    End Sub

    <Fact>
    Public Sub Recibo_con_una_percepcion_llega_a_la_licencia()
        Preparar()
        Const empresa As Integer = 9125
        Dim rfc As String = BaseDatosTests.RfcNuevo("NOR")
        Dim csd As CsdPrueba = CsdPrueba.Principal
        ' The amounts are shown and read back as currency of the users' culture.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            ' A company with its CSD and a regime, saved as the company screen saves it, with the
            ' perception its Percepciones tile links to it.
            Dim e As New clsEmpresas
            e.agregar_regimen(1)
            e.insertar_empresa(empresa, "EMPRESA DE NOMINA", "", "", "", "", "", "", "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000",
                               csd.RutaCer, csd.RutaKey, CsdPrueba.Clave, csd.Carpeta, csd.Carpeta, csd.Carpeta, "", "", "", CsdPrueba.Rfc, "", "")
            Assert.Equal("", "" & e.mensajeDeError)
            Ejecutar("INSERT INTO rel_empresa_percepciones (rep_empresaID, rep_codigo, rep_clave, rep_descripcion, rep_estatus) VALUES (@p0, '001', '001', 'Sueldos', TRUE)", empresa)
            ' The payment dialog takes its currency from cat_monedas (seeded here).
            Ejecutar("INSERT INTO cat_monedas (mon_ID, mon_descripcion, mon_estatus, mon_tipocambio) VALUES (@p0, 'MXN', TRUE, 1)", empresa)
            Ejecutar("UPDATE rel_cli_emp SET rce_empresaID = @p0 WHERE rce_clienteID = @p1", empresa, Empleado(rfc))
            Using d As New Dialogos With {.Respuesta = Elegir(rfc)}
                Dim panel As New NominaControl
                Using PantallasTests.Mostrar(panel)
                    CType(PantallasTests.Campo(panel, "cbxEmpresa"), ComboBox).SelectedValue = empresa
                    PulsarEmpleado(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvPercepciones"), DataGridView)
                    grid.Rows.Add()
                    ' The concept chosen from the company's list gives the SAT code; then the key.
                    grid.Rows(0).Cells("conceptoPercepcion").Value = "001"
                    grid.Rows(0).Cells("clavePercepcion").Value = "001"
                    grid.Rows(0).Cells("importeGravadoPer").Value = 1000
                    Assert.False(panel.Generar())
                End Using
                Assert.True(d.Todo.Contains("Error al cargar la licencia"), d.Todo)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            BaseDatosTests.BorrarCliente(rfc)
            Ejecutar("DELETE FROM cat_monedas WHERE mon_ID = @p0", empresa)
            Ejecutar("DELETE FROM rel_empresa_percepciones WHERE rep_empresaID = @p0", empresa)
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0", empresa)
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0", empresa)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", empresa)
        End Try
    End Sub
End Class
