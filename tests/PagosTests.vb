Imports Xunit

' The payment dialog (frmCFDPago) as the invoice panel opens it, and the Carta Porte panel's new
' recipient and payment button, and the cut report (Corte) over a range.
Public Class PagosTests

    ''' <summary>The payment dialog's currency: the seed's Peso, when the database lacks it (True then).</summary>
    Private Shared Function AgregarPesoSiFalta() As Boolean
        Dim sinPeso As Boolean = Conector().consultar_tabla("SELECT mon_ID FROM cat_monedas WHERE mon_ID = 1").Rows.Count = 0
        If sinPeso Then Ejecutar("INSERT INTO cat_monedas (mon_ID, mon_descripcion, mon_estatus, mon_tipocambio) VALUES (1, 'Peso', 1, 1)")
        Return sinPeso
    End Function

    Private Shared Function Combo(ByVal f As Control, ByVal nombre As String) As ComboBox
        Return CType(PantallasTests.Campo(f, nombre), ComboBox)
    End Function

    ''' <summary>
    ''' A partial payment of an invoice of top_cfd: its series and folio chosen in the dialog fill
    ''' the original date and amount, the dialog shows its whole group, and the panel's line and
    ''' CFDI (what preview and generation build) carry them.
    ''' </summary>
    <Fact>
    Public Sub Parcialidad_de_una_factura_de_la_lista_llena_fecha_y_monto()
        Preparar()
        Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_fecha, cfdi_total) VALUES ('PAGT', '77', 1, @p0, 1500.5)", "2026-12-01T10:11:12")
        Ejecutar("INSERT INTO top_cfd (cfdi_serie, cfdi_folio, cfdi_empresaID, cfdi_fecha, cfdi_total) VALUES (NULL, '9078', 1, @p0, 880)", "2026-11-02T10:11:12")
        Dim sinPeso As Boolean = AgregarPesoSiFalta()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim fecha As String = "", monto As String = "", entero As Boolean = False, folios As Integer = 0, sinSerie As String = ""
        Dim respuesta As Func(Of Form, Boolean) =
            Function(f)
                If TypeOf f Is frmCFDPago Then
                    Combo(f, "cbxFormaDePago").SelectedIndex = 2
                    ' The series the list selects first shows its folios.
                    folios = Combo(f, "cbxFolioOriginal").Items.Count
                    Combo(f, "cbxSerieOriginal").SelectedIndex = Combo(f, "cbxSerieOriginal").FindStringExact("PAGT")
                    ' Then an invoice without series (stored NULL) shows its own amount.
                    Dim series As ComboBox = Combo(f, "cbxSerieOriginal")
                    series.SelectedIndex = Enumerable.Range(0, series.Items.Count).First(Function(i) series.GetItemText(series.Items(i)) = "")
                    Combo(f, "cbxFolioOriginal").SelectedIndex = Combo(f, "cbxFolioOriginal").FindStringExact("9078")
                    sinSerie = PantallasTests.Campo(f, "txtMontoOriginal").Text
                    series.SelectedIndex = series.FindStringExact("PAGT")
                    fecha = PantallasTests.Campo(f, "txtFechaOriginal").Text
                    monto = PantallasTests.Campo(f, "txtMontoOriginal").Text
                    entero = f.ClientSize.Width >= PantallasTests.Campo(f, "GroupBox1").Right
                    ' Without the amount the dialog refuses to close: it closes as a single payment then.
                    If monto = "" Then Combo(f, "cbxFormaDePago").SelectedIndex = 0
                    PantallasTests.Campo(f, "txtPago").Text = "1"
                    PantallasTests.Campo(f, "txtPagos").Text = "3"
                    CType(PantallasTests.Campo(f, "btnAceptar"), Button).PerformClick()
                    Return True
                End If
                ' "La factura será modificada para pagos en parcialidades. ¿Desea continuar?": Yes.
                If f.Text <> "Pago en parcialidades encontrado" Then Return False
                f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()
                Return True
            End Function
        Try
            Using d As New Dialogos With {.Respuesta = respuesta}
                Dim panel As New MetroBill.FacturaControl
                Using PantallasTests.Mostrar(panel)
                    CType(PantallasTests.Campo(panel, "btnPago"), Button).PerformClick()
                    Assert.True(folios > 0 AndAlso fecha = "2026-12-01" AndAlso monto = "$1,500.50", folios & " " & fecha & " " & monto & " " & d.Todo)
                    Assert.True(entero, "El grupo de parcialidades queda fuera del diálogo")
                    Assert.True(sinSerie = "$880.00", sinSerie & " " & d.Todo)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvProductos"), DataGridView)
                    Dim linea As String = CStr(grid.Rows(0).Cells("ColDescripcion").Value)
                    Assert.True(linea = "Pago parcial No. 1 de 3 por la factura con serie ""PAGT"" y folio ""77"" con fecha de  2026-12-01, monto de la factura $1,500.50", linea & " " & d.Todo)
                    Dim xml As New RVCFDI.GeneraCFDI
                    panel.Configurar_CFDI(xml, New clsEvlaFen)
                    Assert.Contains("FechaFolioFiscalOrig=""2026-12-01T00:00:00""", xml.Xml)
                    Assert.Contains("MontoFolioFiscalOrig=""1500.50""", xml.Xml)
                End Using
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM top_cfd WHERE cfdi_serie = 'PAGT' OR cfdi_folio = '9078'")
            If sinPeso Then Ejecutar("DELETE FROM cat_monedas WHERE mon_ID = 1")
        End Try
    End Sub

    ''' <summary>
    ''' Carta Porte: a recipient typed on the panel after the search's "Nuevo" is stored when the
    ''' panel checks its data (here for the preview) and the next search lists it; the payment
    ''' button opens the payment dialog once.
    ''' </summary>
    <Fact>
    Public Sub Destinatario_nuevo_de_carta_porte_se_guarda_y_se_vuelve_a_encontrar()
        Preparar()
        Dim rfc As String = BaseDatosTests.RfcNuevo("REM")
        Dim destino As String = BaseDatosTests.RfcNuevo("DES")
        Dim sinPeso As Boolean = AgregarPesoSiFalta()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim pagos As Integer = 0
        Dim respuesta As Func(Of Form, Boolean) =
            Function(f)
                If Not TypeOf f Is frmCFDPago Then Return False
                pagos += 1
                f.Close()
                Return True
            End Function
        Try
            Dim cliente As New clsCliente With {.EmpresaID = "1"}
            cliente.insertar_cliente("", 2, "REMITENTE DE PRUEBA", rfc, "", "", "", "", "", "", "", 1, 1, 1, "Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000", "", False)
            Using d As New Dialogos With {.Respuesta = respuesta}
                Dim panel As New CartaPorteControl
                Using PantallasTests.Mostrar(panel)
                    CType(PantallasTests.Campo(panel, "btnPago"), Button).PerformClick()
                    Assert.Equal(1, pagos)
                    ' A sender's RFC not in the catalogue offers to register it (answered No) when the
                    ' field is left; a known one is found by its RFC.
                    Dim remitente As Control = PantallasTests.Campo(panel, "txtRFCRemitente")
                    Dim salir As Reflection.MethodInfo = GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    remitente.Text = BaseDatosTests.RfcNuevo("NUE")
                    salir.Invoke(remitente, {EventArgs.Empty})
                    Assert.True(d.Vistos.Any(Function(v) v.StartsWith("RFC no registrado")), d.Todo)
                    remitente.Text = rfc
                    salir.Invoke(remitente, {EventArgs.Empty})
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvConceptos"), DataGridView)
                    grid.Rows.Add()
                    grid.Rows(0).Cells("ColConcepto").Value = "FLETE"
                    grid.Rows(0).Cells("ColImporte").Value = "1000"
                    PantallasTests.Campo(panel, "txtNombreDestinatario").Text = "DESTINATARIO NUEVO"
                    PantallasTests.Campo(panel, "txtTelefonoDestinatario").Text = "8181818181"
                    PantallasTests.Campo(panel, "txtDireccion").Text = "Calle Uno 5, Monterrey"
                    ' A recipient RFC of the wrong shape (marked when left) stops the check and is not stored.
                    Dim destinatario As Control = PantallasTests.Campo(panel, "txtRFCDestinatario")
                    Dim validado As Reflection.MethodInfo = GetType(Control).GetMethod("OnValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    For Each texto As String In {destino & "9", destino}
                        destinatario.Text = texto
                        validado.Invoke(destinatario, {EventArgs.Empty})
                        CType(PantallasTests.Campo(panel, "btnVistaPreeliminar"), Button).PerformClick()
                    Next
                    Assert.True(d.Vistos.Any(Function(v) v.StartsWith("RFC destinatario incorrecto")), d.Todo)
                End Using
                Dim busqueda As New frmDestinatarioBusqueda
                busqueda.BuscarDestinatario()
                Dim lista As DataTable = CType(CType(PantallasTests.Campo(busqueda, "dgvBusqueda"), DataGridView).DataSource, DataTable)
                Dim hallado As DataRow() = lista.Select("RFC = '" & destino & "'")
                Assert.True(hallado.Length = 1 AndAlso lista.Select("RFC = '" & destino & "9'").Length = 0, d.Todo)
                Assert.True(d.Errores.Count = 0, d.Todo)
                Assert.Equal("DESTINATARIO NUEVO", hallado(0)("NOMBRE"))
                Assert.Equal("Calle Uno 5, Monterrey", hallado(0)("DIRECCION"))
                Assert.Equal("8181818181", hallado(0)("TELEFONO"))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_destinatarios WHERE dest_rfc IN (@p0, @p1)", destino, destino & "9")
            BaseDatosTests.BorrarCliente(rfc)
            If sinPeso Then Ejecutar("DELETE FROM cat_monedas WHERE mon_ID = 1")
        End Try
    End Sub

    ''' <summary>
    ''' Carta Porte's concepts in the free edition: a negative amount is refused, the grid capped at
    ''' two rows (its new row gone) counts its last concept, also when one is left, and an emptied
    ''' amount neither breaks the totals nor passes the check.
    ''' </summary>
    <Fact>
    Public Sub Conceptos_de_carta_porte_en_la_rejilla_limitada()
        Preparar()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New CartaPorteControl
                Using PantallasTests.Mostrar(panel)
                    Dim grid As DataGridView = CType(PantallasTests.Campo(panel, "dgvConceptos"), DataGridView)
                    Dim subtotal As Control = PantallasTests.Campo(panel, "txtSubtotal")
                    For Each importe As String In {"100", "50"}
                        Dim fila As DataGridViewRow = grid.Rows(grid.Rows.Add())
                        fila.Cells("ColConcepto").Value = "FLETE"
                        fila.Cells("ColImporte").Value = importe
                    Next
                    grid.CurrentCell = grid.Rows(0).Cells("ColImporte")
                    grid.BeginEdit(True)
                    grid.EditingControl.Text = "-5"
                    grid.CurrentCell = grid.Rows(1).Cells("ColImporte")
                    Assert.Equal(0, grid.CurrentCell.RowIndex)
                    grid.CancelEdit()
                    Assert.False(grid.AllowUserToAddRows)
                    grid.Rows(1).Cells("ColImporte").Value = "60"
                    Assert.Equal("$160.00", subtotal.Text)
                    grid.Rows(1).Cells("ColImporte").Value = ""
                    Assert.Equal("$100.00", subtotal.Text)
                    CType(PantallasTests.Campo(panel, "btnVistaPreeliminar"), Button).PerformClick()
                    Assert.True(d.Vistos.Any(Function(v) v.Contains("no tiene importe")), d.Todo)
                    ' Its one concept left still counts as one.
                    grid.Rows.RemoveAt(1)
                    CType(PantallasTests.Campo(panel, "btnVistaPreeliminar"), Button).PerformClick()
                    Assert.False(d.Vistos.Any(Function(v) v.StartsWith("Sin articulos")), d.Todo)
                End Using
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
End Class
