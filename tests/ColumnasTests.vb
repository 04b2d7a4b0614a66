Imports System.Reflection
Imports Xunit

' Screens whose grids behave unlike .NET under Mono: a column looked up by a name in another letter
' case is not found, a disposed grid still raises RowsRemoved, and a row typed in is added only when
' its edit ends.
Public Class ColumnasTests
    Private Const Empresa As Integer = 9105

    ''' <summary>A code typed by the user in a row's code cell, as the keyboard does it.</summary>
    Private Shared Sub Teclear(ByVal grid As DataGridView, ByVal fila As Integer, ByVal codigo As String)
        grid.CurrentCell = grid.Rows(fila).Cells("ColCodigo")
        grid.BeginEdit(True)
        grid.EditingControl.Text = codigo
        grid.EndEdit()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Catalogo_de_regimenes_abre_y_los_lista()
        Preparar()
        Using d As New Dialogos
            Dim panel As New MetroBill.RegimenesControl
            Using PantallasTests.Mostrar(panel)
                Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvRegimen"), DataGridView)
                Dim total As Integer = CInt(Conector().ejecutar_escalar("SELECT COUNT(*) FROM cat_RegimenFiscal"))
                Assert.True(total > 0 AndAlso total = grid.Rows.Cast(Of DataGridViewRow)().Count(Function(f) Not f.IsNewRow), d.Todo)
                Assert.Equal(Conector().ejecutar_escalar("SELECT MIN(reg_ID) FROM cat_RegimenFiscal"), CStr(grid.Rows(0).Cells("ID").Value))
            End Using
            Assert.True(d.Errores.Count = 0, d.Todo)
        End Using
    End Sub

    ' The 3.3 panel opened from the main window for a company ready to issue, and closed empty with
    ' its own Cancelar (the main window disposes it).
    <Fact>
    Public Sub Panel_33_se_cancela_vacio()
        Preparar()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "columnas" & Guid.NewGuid().ToString("N"))
        Dim archivo As String = IO.Path.Combine(carpeta, "csd.cer")
        IO.Directory.CreateDirectory(carpeta)
        IO.File.WriteAllText(archivo, "")
        Ejecutar("INSERT IGNORE INTO cat_empresas (emp_ID, emp_nombre, emp_rfc, emp_archivocertificado, emp_archivollave, emp_carpetaxml, emp_carpetapdf, emp_calle, emp_municipio, emp_estado, emp_pais, emp_codigopostal) VALUES (@p0, 'EMPRESA DE COLUMNAS', 'AAA010101AAA', @p1, @p1, @p2, @p2, 'Principal', 'Monterrey', 'Nuevo León', 'México', '64000')", Empresa, archivo, carpeta)
        Ejecutar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada) VALUES (@p0, 'MA==', 'MA==')", Empresa)
        Ejecutar("INSERT INTO rel_empresa_regimen (rel_empresaID, rel_regimenID) VALUES (@p0, 1)", Empresa)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    ventana.Show()
                    Application.DoEvents()
                    Dim comandos As Object = Miembro(ventana, "_Commands")
                    CType(Miembro(Miembro(comandos, "WizardCommands"), "Cancel"), DevComponents.DotNetBar.Command).Execute()
                    CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue = Empresa
                    CType(Miembro(Miembro(comandos, "NewInvoive33Commands"), "New"), DevComponents.DotNetBar.Command).Execute()
                    Application.DoEvents()
                    Dim panel As Control = CType(Miembro(ventana, "_InvoiceControl33"), Control)
                    Assert.True(panel IsNot Nothing, d.Todo)
                    CType(PantallasTests.Campo(panel, "cancelButton"), Button).PerformClick()
                    Application.DoEvents()
                    Assert.True(panel.IsDisposed AndAlso Miembro(ventana, "_InvoiceControl33") Is Nothing, d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0", Empresa)
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0", Empresa)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", Empresa)
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' A code typed once in each row of "Crear nuevo CFDI" fills each row with its product. The free
    ' edition takes two articles: once the second code is typed the grid keeps no entry row, as on
    ' .NET, so a third code finds none and the second row keeps its product.
    <Fact>
    Public Sub Codigos_tecleados_llenan_sus_renglones_y_un_tercero_no_reemplaza_el_segundo()
        Preparar()
        Dim codigos As String() = Enumerable.Range(0, 3).Select(Function(i) "TER" & Guid.NewGuid().ToString("N").Substring(0, 6)).ToArray()
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9002, 'Tipo de columnas', 16, 0, 0)")
        Ejecutar("INSERT IGNORE INTO cat_unidadmedida (um_ID, um_descripcion) VALUES (9002, 'PIEZA')")
        For Each codigo As String In codigos
            Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, @p0, 9002, 9002, 100, 0, 0, '', '', 0, 1)", codigo)
        Next
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl
                Using PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                    For Each codigo As String In codigos
                        If grid.AllowUserToAddRows Then Teclear(grid, grid.NewRowIndex, codigo)
                    Next
                    Assert.True(2 = grid.Rows.Count AndAlso Not grid.AllowUserToAddRows, d.Todo)
                    Assert.Equal(codigos(0), CStr(grid.Rows(0).Cells("ColDescripcion").Value))
                    Assert.Equal(codigos(1), CStr(grid.Rows(1).Cells("ColDescripcion").Value))
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            For Each codigo As String In codigos
                Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
            Next
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9002")
            Ejecutar("DELETE FROM cat_unidadmedida WHERE um_ID = 9002")
        End Try
    End Sub

    ' In "Crear nuevo CFDI 3.3" a local tax row whose rate is still empty, then a product typed: the
    ' new subtotal recalculates the local taxes and the row without a rate is skipped (its empty rate
    ' was converted to a number, threw, and the totals stayed at $0.00).
    <Fact>
    Public Sub Impuesto_local_sin_tasa_no_detiene_el_renglon_tecleado()
        Preparar()
        Dim codigo As String = "ISL" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ejecutar("INSERT IGNORE INTO cat_tipoproductos (tpp_ID, tpp_descripcion, tpp_tasaiva, tpp_tasaieps, tpp_tasaivaret) VALUES (9003, 'Tipo de columnas', 16, 0, 0)")
        Ejecutar("INSERT INTO cat_productos (prod_codigo, prod_descripcion, prod_tipoID, prod_unidadID, prod_precio, prod_costo, prod_utilidad, prod_codigobarras, prod_rutaimagen, prod_bloqueado, prod_modulo) VALUES (@p0, @p0, 9003, 1, 100, 0, 0, '', '', 0, 1)", codigo)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl33
                Using PantallasTests.Mostrar(panel)
                    Dim locales As DataGridView = CType(PantallasTests.Campo(panel, "dgvImpuestosLocales"), DataGridView)
                    Dim local As DataGridViewRow = locales.Rows(locales.Rows.Add())
                    local.Cells("loc_ID").Value = "1"
                    local.Cells("loc_nombre").Value = "5 al Millar"
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                    Teclear(grid, grid.NewRowIndex, codigo)
                    Assert.Equal(codigo, CStr(grid.Rows(0).Cells("ColDescripcion").Value))
                    Assert.Equal("$116.00", PantallasTests.Campo(panel, "txtTotal").Text)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
            Ejecutar("DELETE FROM cat_tipoproductos WHERE tpp_ID = 9003")
        End Try
    End Sub
End Class
