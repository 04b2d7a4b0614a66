Imports System.IO
Imports System.Reflection
Imports Xunit

' frmPrincipal's invoices tab (FACTURAS) and incoming-invoices tab (ENTRADAS), driven as a user
' does: the tab's own search lists the test's rows, a row is selected and a button of the tab is
' pressed.
Public Class FacturasTabTests
    ''' <summary>
    ''' Minimal stored XML for every invoice and incoming invoice these tests insert; its total
    ''' matches the 116 written to the total columns, and the XML-export test checks the written
    ''' file against this exact text.
    ''' </summary>
    Private Const Xml As String = "<Comprobante><Total>116.00</Total></Comprobante>"

    ''' <summary>A click on the button a toolbar item shows (nothing happens while it is hidden).</summary>
    Private Shared Sub Clic(ByVal ventana As MetroBill.frmPrincipal, ByVal item As String)
        ' Miembro reaches the toolbar item by name and then its "View" member, the Button actually
        ' on screen; clicking that button runs the same handler a user's click would.
        CType(Miembro(Miembro(ventana, item), "View"), Button).PerformClick()
        ' Lets the messages queued by the click run before the caller looks at the grid or the
        ' dialogs.
        Application.DoEvents()
    End Sub

    ''' <summary>A client with the RFC; its invoices take the RFC as their series.</summary>
    Private Shared Function Cliente(ByVal rfc As String, ByVal nombre As String) As String
        ' The RFC fills both cli_rfc and cli_codigo, since @p0 is used twice.
        Ejecutar("INSERT INTO cat_clientes (cli_rfc, cli_razonsocial, cli_codigo) VALUES (@p0, @p1, @p0)", rfc, nombre)
        ' Several clients can share one RFC (the merge test inserts two), so MAX(cli_ID) returns
        ' the one just inserted; a second call with the same RFC returns the second client's ID,
        ' not the first's.
        Return Conector().ejecutar_escalar("SELECT MAX(cli_ID) FROM cat_clientes WHERE cli_rfc = '" & rfc & "'")
    End Function

    ''' <summary>
    ''' Inserts one issued invoice dated 2026-12-15 at 10:00 with a total of 116. The series is the
    ''' client's RFC, so Borrar can find every invoice a test made. Each row gets a fresh upper-case
    ''' GUID as its UUID.
    ''' </summary>
    Private Shared Sub Factura(ByVal empresa As Object, ByVal cliente As String, ByVal serie As String, ByVal folio As String)
        Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_archivoxml, cfdi_fecha, cfdi_total, cfdi_uuid, cfdi_clienteID, cfdi_estatus, cfdi_clasificacionID, cfdi_metodopagoID, cfdi_tipocomprobanteID, cfdi_version) " &
                 "VALUES (@p0, @p1, @p2, @p3, '2026-12-15T10:00:00', 116, @p4, @p5, 1, 1, 1, 1, 3.3)", serie, folio, empresa, Xml, Guid.NewGuid().ToString().ToUpper(), cliente)
    End Sub

    Private Shared Sub Borrar(ByVal rfc As String)
        ' Invoices are removed first, by series, before the clients they point at are removed.
        Ejecutar("DELETE FROM top_cfd WHERE cfdi_serie = @p0", rfc)
        BaseDatosTests.BorrarCliente(rfc)
    End Sub

    ''' <summary>The tab's search by RFC (the text, then its box) and the grid it fills.</summary>
    Private Shared Function Buscar(ByVal ventana As MetroBill.frmPrincipal, ByVal rfc As String, ByVal filas As Integer, ByVal d As Dialogos) As DataGridView
        ' The text is set before the box is ticked, so the search the tick starts already filters
        ' by this RFC.
        CType(Miembro(ventana, "txtRFC"), Control).Text = rfc
        CType(Miembro(ventana, "chbRFC"), CheckBox).Checked = True
        Dim grid As DataGridView = CType(Miembro(ventana, "dgvComprobantes"), DataGridView)
        Assert.True(filas = grid.Rows.Count, d.Todo)
        Return grid
    End Function

    <Fact>
    Public Sub Facturas_de_la_lista_se_exportan_a_Excel()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("XLS")
        ' The export writes to the path handed to Dialogos below; the RFC in the name keeps
        ' parallel runs apart.
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "facturas-" & rfc & ".xls")
        Try
            Using d As New Dialogos(archivo)
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    Dim cliente As String = FacturasTabTests.Cliente(rfc, "CLIENTE DE EXCEL")
                    ' The invoices go to the company selected in the tab's combo, so the tab's
                    ' search lists them.
                    Dim empresa As Object = CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue
                    Factura(empresa, cliente, rfc, "1")
                    Factura(empresa, cliente, rfc, "2")
                    Buscar(ventana, rfc, 2, d)
                    ' With both rows listed, the "AcuseButton" item is what starts the Excel
                    ' export here.
                    Clic(ventana, "AcuseButton")
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            ' The file is read only after the window is disposed, once the export has finished
            ' writing it.
            Using flujo As New FileStream(archivo, FileMode.Open, FileAccess.Read)
                Using libro As New ClosedXML.Excel.XLWorkbook(flujo)
                    Dim hoja As ClosedXML.Excel.IXLWorksheet = libro.Worksheet(1)
                    ' The header row holds field names: "serie" in column 4 and "rfc" in column 7.
                    Assert.Equal("serie", hoja.Cell(1, 4).GetString())
                    Assert.Equal("rfc", hoja.Cell(1, 7).GetString())
                    Assert.Equal(rfc, hoja.Cell(2, 7).GetString())
                    ' Folios 1 and 2 land in rows 2 and 3 of column 5. The empty cell at row 4
                    ' shows that nothing but the two listed invoices was written.
                    Assert.Equal("1", hoja.Cell(2, 5).GetString())
                    Assert.Equal("2", hoja.Cell(3, 5).GetString())
                    Assert.True(hoja.Cell(4, 1).IsEmpty())
                End Using
            End Using
        Finally
            Borrar(rfc)
            ' File.Delete does not throw when the file was never created, so a failed export still
            ' reaches this cleanup.
            File.Delete(archivo)
        End Try
    End Sub

    ' The date range takes its whole "Hasta" day; a change of "Desde" searches again.
    <Fact>
    Public Sub Rango_de_un_dia_lista_las_facturas_del_dia()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("DIA")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    Factura(CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue, Cliente(rfc, "CLIENTE DEL DIA"), rfc, "1")
                    ' Ticking the range box makes the tab filter by the two date pickers.
                    CType(Miembro(ventana, "chbRango"), CheckBox).Checked = True
                    ' "Hasta" is midnight of the 15th, and the invoice is at 10:00 that day. A
                    ' range that ended at that exact instant would miss it, so the single row
                    ' expected later shows the whole day is taken.
                    CType(Miembro(ventana, "dtpFechaFin"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(2026, 12, 15)
                    ' "Desde" on the 16th is after the invoice, so the search below must list
                    ' nothing.
                    CType(Miembro(ventana, "dtpFechaInicio"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(2026, 12, 16)
                    Dim grid As DataGridView = Buscar(ventana, rfc, 0, d)
                    ' No button is pressed: changing "Desde" back to the 15th must run the search
                    ' by itself, and the grid then holds the one invoice.
                    CType(Miembro(ventana, "dtpFechaInicio"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(2026, 12, 15)
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Borrar(rfc)
        End Try
    End Sub

    ' "Editar factura" looks the selected invoice's XML up by its series and folio, checks it, and
    ' opens the invoice panel. The company it checks (the first one) gets what cumple_condiciones
    ' asks for: a CSD (the tests' own) and folders, address, the stored certificate and a regime.
    <Fact>
    Public Sub Factura_de_la_lista_se_abre_en_su_panel()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("EDI")
        Dim csd As CsdPrueba = CsdPrueba.Principal
        ' The first company, by lowest ID, is the one "Editar factura" checks.
        Dim empresa As String = Conector().ejecutar_escalar("SELECT MIN(emp_ID) FROM cat_empresas")
        Dim campos As String() = {"emp_archivocertificado", "emp_archivollave", "emp_carpetaxml", "emp_carpetapdf", "emp_calle", "emp_municipio", "emp_estado", "emp_pais", "emp_codigopostal"}
        ' Values line up with campos index by index: the certificate and key paths, the same
        ' folder for both XML and PDF, and then the address.
        Dim valores As Object() = {csd.RutaCer, csd.RutaKey, csd.Carpeta, csd.Carpeta, "Principal", "Monterrey", "Nuevo León", "México", "64000"}
        ' The current values are read in the same column order, so the Finally block can restore
        ' antes(i) into campos(i).
        Dim antes As DataRow = Conector().obtener_renglon("SELECT " & String.Join(", ", campos) & " FROM cat_empresas WHERE emp_ID = " & empresa)
        ' The stored certificate and the regime link are inserted for the checks the edit runs;
        ' Finally removes exactly these rows.
        Ejecutar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada) VALUES (@p0, @p1, @p2)", empresa, csd.CerBase64, csd.KeyBase64)
        Ejecutar("INSERT INTO rel_empresa_regimen (rel_empresaID, rel_regimenID) VALUES (@p0, 1)", empresa)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The window runs under es-MX, as the invoice panel tests do; the previous culture is put
        ' back in Finally.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            For i As Integer = 0 To campos.Length - 1
                ' Column names come only from the fixed campos array; the values go in as
                ' parameters.
                Ejecutar("UPDATE cat_empresas SET " & campos(i) & " = @p0 WHERE emp_ID = @p1", valores(i), empresa)
            Next
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    ' This invoice belongs to the prepared company (empresa), not whatever the
                    ' combo shows, so the edit's checks apply to that company.
                    Factura(empresa, Cliente(rfc, "CLIENTE A EDITAR"), rfc, "5")
                    Buscar(ventana, rfc, 1, d).Rows(0).Selected = True
                    Clic(ventana, "editInvoiceButton")
                    ' The panel field is filled and visible only if the edit got through its
                    ' checks and opened the invoice.
                    Dim panel As Control = CType(Miembro(ventana, "_InvoiceControl"), Control)
                    Assert.True(panel IsNot Nothing AndAlso panel.Visible, d.Todo)
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            For i As Integer = 0 To campos.Length - 1
                ' Restores the original values, nulls included, column by column.
                Ejecutar("UPDATE cat_empresas SET " & campos(i) & " = @p0 WHERE emp_ID = @p1", antes(i), empresa)
            Next
            ' Only the certificate row holding the tests' own certificate is removed; any other
            ' certificates of the company stay.
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0 AND cer_base64certificado = @p1", empresa, csd.CerBase64)
            ' LIMIT 1 removes a single link, so a regime-1 link the company already had survives
            ' the cleanup.
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0 AND rel_regimenID = 1 LIMIT 1", empresa)
            Borrar(rfc)
        End Try
    End Sub

    ''' <summary>A double-click on the grid where its current cell is.</summary>
    Private Shared Sub DobleClic(ByVal grid As DataGridView)
        ' OnMouseDoubleClick is protected, so it is called through reflection: a left-button
        ' double-click (2 clicks) at (5, 5) reaches the grid's handlers as a user's would.
        GetType(DataGridView).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
    End Sub

    ' A double-click on an empty list does nothing; the preview and the search with no row
    ' selected (e.g. the one selected ctrl-clicked off) leave the window ready for the next one.
    <Fact>
    Public Sub Listas_sin_seleccion_no_fallan()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("SIN")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    ' The client does not exist yet, so the first search lists no rows.
                    Dim grid As DataGridView = Buscar(ventana, rfc, 0, d)
                    ' A double-click on an empty grid must raise no error dialog.
                    DobleClic(grid)
                    Factura(CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue, Cliente(rfc, "CLIENTE SIN PAGO"), rfc, "1")
                    Pulsar(Miembro(ventana, "bbFacturaBusqueda"))
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    grid.ClearSelection()
                    ' The preview is pressed with no row selected.
                    Pulsar(Miembro(ventana, "bbFacturaVisualizar"))
                    ' _estaLlenando must be False after the preview, or the window would stay in
                    ' its filling state for the next search.
                    Assert.False(CBool(Miembro(ventana, "_estaLlenando")))
                    Pulsar(Miembro(ventana, "bbFacturaBusqueda"))
                    CType(Miembro(ventana, "tabEntradas"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    ' Typing the RFC searches the incoming tab, which lists nothing for it, and
                    ' the double-click goes to that empty grid.
                    CType(Miembro(ventana, "txtRFCEnt"), Control).Text = rfc
                    DobleClic(CType(Miembro(ventana, "dgvComprobantesEnt"), DataGridView))
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Borrar(rfc)
        End Try
    End Sub

    ' "Encinas" merges the clients that share an RFC into the first of them: their invoices stay
    ' in the list, under the client kept.
    <Fact>
    Public Sub Clientes_de_un_RFC_se_unen_con_sus_facturas()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("UNE")
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    Dim empresa As Object = CType(Miembro(ventana, "cbxEmpresa"), ComboBox).SelectedValue
                    Factura(empresa, Cliente(rfc, "CLIENTE PRIMERO"), rfc, "1")
                    ' A second client with the same RFC, so each client owns one invoice before
                    ' the merge.
                    Factura(empresa, Cliente(rfc, "CLIENTE SEGUNDO"), rfc, "2")
                    CType(Miembro(ventana, "btnEncinas"), Button).PerformClick()
                    ' The merge reports its deletions in a dialog that Dialogos records.
                    Assert.Contains("Se eliminaron", d.Todo)
                    For Each fila As DataGridViewRow In Buscar(ventana, rfc, 2, d).Rows
                        ' After the merge, both invoices show the first client's name, so the
                        ' second invoice was moved to the client kept.
                        Assert.Equal("CLIENTE PRIMERO", fila.Cells("nombree").Value.ToString())
                    Next
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
            ' Checked after the window closes: only one client row with the RFC is left in the
            ' database.
            Assert.Equal(1, Conector().consultar_tabla("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & rfc & "'").Rows.Count)
        Finally
            Borrar(rfc)
        End Try
    End Sub

    ' The incoming-invoices tab (shown from the Nómina edition on) writes the selected invoice's
    ' stored XML into the folder chosen, named after the issuer's RFC, its series and folio, and
    ' counts it.
    <Fact>
    Public Sub Factura_de_entrada_se_exporta_a_XML_desde_su_pestana()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("EXE")
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "entradas-" & rfc)
        ' The folder must exist before the export writes into it; Finally deletes it with its
        ' contents.
        Directory.CreateDirectory(carpeta)
        Ejecutar("INSERT INTO cat_proveedores (prv_codigo, prv_rfc, prv_nombre, prv_correo, prv_bloqueado) VALUES (@p0, @p0, 'PROVEEDOR DE ENTRADA', '', 0)", rfc)
        Dim archivo As String
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabEntradas"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    ' INSERT … SELECT takes prv_ID from the supplier with this RFC. The series is
                    ' also the RFC, so cleanup can delete by series. The company comes from the
                    ' incoming tab's own combo.
                    Ejecutar("INSERT INTO top_entradas (ent_empresaID, ent_serie, ent_folio, ent_fecha, ent_proveedorID, ent_metodopagoID, ent_archivoxml, ent_uuid, ent_total, ent_estatus) " &
                             "SELECT @p0, @p1, '7', '2026-12-15T10:00:00', prv_ID, 1, @p2, @p3, 116, 1 FROM cat_proveedores WHERE prv_rfc = @p1",
                             CType(Miembro(ventana, "cbxEmpresaEnt"), ComboBox).SelectedValue, rfc, Xml, Guid.NewGuid().ToString().ToUpper())
                    ' Typing the RFC refreshes the incoming list by itself; no search button is
                    ' pressed before the count is checked.
                    CType(Miembro(ventana, "txtRFCEnt"), Control).Text = rfc
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvComprobantesEnt"), DataGridView)
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    grid.Rows(0).Selected = True
                    ' The export writes into the path preset on the form's folder dialog.
                    CType(Miembro(ventana, "FolderBrowserDialog1"), FolderBrowserDialog).SelectedPath = carpeta
                    Pulsar(Miembro(ventana, "bbEntradasGenerarXML"))
                    ' The expected name is the settings' RFCEmisor, then the series (the RFC),
                    ' then folio 7, joined by underscores, for example "<RFCEmisor>_<rfc>_7.xml".
                    archivo = Path.Combine(carpeta, Ajustes("RFCEmisor").ToString() & "_" & rfc & "_7.xml")
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
                ' Checked after the window is disposed: Dialogos keeps every message shown,
                ' including the count of files created.
                Assert.True(d.Vistos.Any(Function(v) v.Contains("Se crearon 1 archivo(s) XML")), d.Todo)
            End Using
            Assert.Equal(Xml, File.ReadAllText(archivo))
        Finally
            Ejecutar("DELETE FROM top_entradas WHERE ent_serie = @p0", rfc)
            Ejecutar("DELETE FROM cat_proveedores WHERE prv_rfc = @p0", rfc)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' The incoming-invoices tab's date range takes its whole "Hasta" day, and not the next one.
    <Fact>
    Public Sub Rango_de_un_dia_lista_las_facturas_de_entrada_del_dia()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("END")
        Ejecutar("INSERT INTO cat_proveedores (prv_codigo, prv_rfc, prv_nombre, prv_correo, prv_bloqueado) VALUES (@p0, @p0, 'PROVEEDOR DEL DIA', '', 0)", rfc)
        Try
            Using d As New Dialogos
                Using ventana As New MetroBill.frmPrincipal
                    Abrir(ventana, d)
                    CType(Miembro(ventana, "tabEntradas"), DevComponents.DotNetBar.Metro.MetroTabItem).Select()
                    Application.DoEvents()
                    ' Two incoming invoices at 10:00 on the 15th and on the 16th, each with its
                    ' day as the folio.
                    For Each dia As String In {"15", "16"}
                        Ejecutar("INSERT INTO top_entradas (ent_empresaID, ent_serie, ent_folio, ent_fecha, ent_proveedorID, ent_metodopagoID, ent_uuid, ent_total, ent_estatus) " &
                                 "SELECT @p0, @p1, @p2, @p3, prv_ID, 1, @p4, 116, 1 FROM cat_proveedores WHERE prv_rfc = @p1",
                                 CType(Miembro(ventana, "cbxEmpresaEnt"), ComboBox).SelectedValue, rfc, dia, "2026-12-" & dia & "T10:00:00", Guid.NewGuid().ToString().ToUpper())
                    Next
                    CType(Miembro(ventana, "chbRangoEnt"), CheckBox).Checked = True
                    CType(Miembro(ventana, "dtpFechaFinEnt"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(2026, 12, 15)
                    ' A one-day range, from the 15th to the 15th.
                    CType(Miembro(ventana, "dtpFechaInicioEnt"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(2026, 12, 15)
                    CType(Miembro(ventana, "txtRFCEnt"), Control).Text = rfc
                    Dim grid As DataGridView = CType(Miembro(ventana, "dgvComprobantesEnt"), DataGridView)
                    Assert.True(1 = grid.Rows.Count, d.Todo)
                    ' Only folio "15" is listed: 10:00 on the "Hasta" day is inside the range, and
                    ' the 16th is not.
                    Assert.Equal("15", grid.Rows(0).Cells("folioEnt").Value.ToString())
                    Assert.True(d.Errores.Count = 0, d.Todo)
                End Using
            End Using
        Finally
            Ejecutar("DELETE FROM top_entradas WHERE ent_serie = @p0", rfc)
            Ejecutar("DELETE FROM cat_proveedores WHERE prv_rfc = @p0", rfc)
        End Try
    End Sub
End Class
