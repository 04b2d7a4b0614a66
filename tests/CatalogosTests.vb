Imports Xunit

' The catalogue rows of esquema.sql that the screens select from, used through the screens as a new
' user meets them: nothing is added to the catalogues here.
Public Class CatalogosTests

    <Fact>
    Public Sub Producto_nuevo_se_guarda_con_unidad_y_tipo_del_catalogo()
        Preparar()
        Dim codigo As String = "CAT" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.ProductoNuevoControl
                Using PantallasTests.Mostrar(panel)
                    ' Its load selects the first unit and the first type.
                    Assert.Equal("H87 - Pieza", PantallasTests.Campo(panel, "cbxUnidad").Text)
                    Assert.Equal("IVA 16%", PantallasTests.Campo(panel, "cbxTipo").Text)
                    PantallasTests.Campo(panel, "txtCodigo").Text = codigo
                    PantallasTests.Campo(panel, "txtDescripcion").Text = "PRODUCTO DEL CATALOGO"
                    PantallasTests.Campo(panel, "txtCosto").Text = "50"
                    PantallasTests.Campo(panel, "txtPrecio").Text = "100"
                    Assert.True(panel.Guardar(False), d.Todo)
                End Using
                Assert.True(d.Errores.Count = 0, d.Todo)
            End Using
            Dim leido As New clsProductos
            leido.obtener_datos(codigo)
            Assert.Equal("", "" & leido.mensajeDeError)
            Assert.Equal(1, leido.unidadDeMedida)
            Assert.Equal(16D, leido.tasaIVA)
        Finally
            Ejecutar("DELETE FROM cat_productos WHERE prod_codigo = @p0", codigo)
        End Try
    End Sub

    <Fact>
    Public Sub Configurar_CFDI_toma_la_moneda_del_dialogo_de_pago()
        Preparar()
        ' The panel takes its currency symbol from the culture's region, as on the users' machines.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl
                Dim xml As New RVCFDI.GeneraCFDI
                Using PantallasTests.Mostrar(panel)
                    panel.Configurar_CFDI(xml, New clsEvlaFen)
                End Using
                Assert.Contains("Moneda=""MXN""", xml.Xml)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
End Class
