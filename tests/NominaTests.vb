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

    ''' <summary>The user opens the "Empleado" tab and presses its "Empleado" button.</summary>
    Private Shared Sub PulsarEmpleado(ByVal panel As NominaControl)
        Dim pestanas As DevComponents.DotNetBar.SuperTabControl = CType(PantallasTests.Campo(panel, "SuperTabControl2"), DevComponents.DotNetBar.SuperTabControl)
        pestanas.SelectedTab = CType(pestanas.Tabs("TabEmpleado"), DevComponents.DotNetBar.SuperTabItem)
        Application.DoEvents()
        CType(PantallasTests.Campo(panel, "btnCliente"), Button).PerformClick()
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
End Class
