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
        Dim empresa As Object = 0
        Try
            Using d As New Dialogos
                Dim panel As New MetroBill.FacturaControl
                Dim xml As New RVCFDI.GeneraCFDI With {.Decimales = 4}
                ' With the retail complement (reached with a valid certificate), the discount
                ' percentage is written as the number the discount dialog holds.
                Dim detallista As New frmDetallista, descuento As New frmDescuento
                GetType(frmDetallista).GetField("strcadenaOriginal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(detallista, "INVOICE||P1|2024-01-31|R1|2024-01-31|7500000000001||7500000000002|N1")
                PantallasTests.Campo(descuento, "txtPorcentaje").Text = "12.3456"
                GetType(MetroBill.FacturaControl).GetField("_frmDescuento", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(panel, descuento)
                panel.Complemento.Add("Detallista", detallista)
                Using PantallasTests.Mostrar(panel)
                    empresa = CType(PantallasTests.Campo(panel, "cbxEmpresa"), ComboBox).SelectedValue
                    Ejecutar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada) VALUES (@p0, @p1, @p1)", empresa, CsdPrueba.Principal.CerBase64)
                    panel.Configurar_CFDI(xml, New clsEvlaFen)
                End Using
                Assert.Contains("Moneda=""MXN""", xml.Xml)
                Assert.Contains("percentage>12.3456<", xml.Xml)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Ejecutar("DELETE FROM cat_certificados WHERE cer_empresaID = @p0 AND cer_base64certificado = @p1", empresa, CsdPrueba.Principal.CerBase64)
        End Try
    End Sub
End Class
