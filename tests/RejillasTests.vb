Imports System.Reflection
Imports Xunit

' The program's grids as Mono runs them: the main window's client search that keeps the row
' selected across searches, a concept's unit in the CFDI, and a row added to a payroll catalogue.
Public Class RejillasTests
    Private Shared Function Miembro(ByVal objeto As Object, ByVal nombre As String) As Object
        Const todos As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p As PropertyInfo = objeto.GetType().GetProperty(nombre, todos)
        If p IsNot Nothing Then Return p.GetValue(objeto)
        Return objeto.GetType().GetField(nombre, todos).GetValue(objeto)
    End Function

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
                    ventana.Show()
                    Application.DoEvents()
                    CType(Miembro(Miembro(Miembro(ventana, "_Commands"), "WizardCommands"), "Cancel"), DevComponents.DotNetBar.Command).Execute()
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
End Class
