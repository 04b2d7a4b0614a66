Imports System.IO
Imports System.Reflection
Imports Xunit

' clsConfiguracion: the settings store the program reads at start (Configuracion.txt beside the exe).
Public Class ConfiguracionTests

    Private Shared ReadOnly Property Archivo As String
        Get
            Return CStr(GetType(clsConfiguracion).GetProperty("rutaArchivo", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing))
        End Get
    End Property

    <Fact>
    Public Sub Configuracion_se_guarda_y_se_vuelve_a_leer()
        Try
            clsConfiguracion.valoresPredeterminados()
            clsConfiguracion.GuardarVariable("TASA_IVA", "8")
            clsConfiguracion.GuardarVariable("PLANTILLA_FACTURA", "C:\plantillas\a=b.rpt")
            clsConfiguracion.GuardarVariable("AUTENTICACION", "True")
            clsConfiguracion.GuardarConfiguracionArchivo()
            ' Changed in memory only, so a reload brings back what the file holds.
            clsConfiguracion.GuardarVariable("TASA_IVA", "99")
            clsConfiguracion.cargarConfiguracionArchivo()
            Assert.Equal("8", clsConfiguracion.LeerVariable("TASA_IVA"))
            Assert.Equal("C:\plantillas\a=b.rpt", clsConfiguracion.LeerVariable("PLANTILLA_FACTURA"))
            Assert.Equal("True", clsConfiguracion.LeerVariable("AUTENTICACION"))
        Finally
            clsConfiguracion.valoresPredeterminados()
        End Try
    End Sub

    ' Without a file the defaults are used and written; a variable the file lacks gets its default;
    ' an unknown name reads as "".
    <Fact>
    Public Sub Configuracion_sin_archivo_o_incompleta_usa_los_valores_predeterminados()
        Try
            File.Delete(Archivo)
            clsConfiguracion.cargarConfiguracionArchivo()
            Assert.True(File.Exists(Archivo))
            Assert.Equal("16", clsConfiguracion.LeerVariable("TASA_IVA"))
            Assert.Equal("False", clsConfiguracion.LeerVariable("AUTENTICACION"))
            Assert.Equal("False", clsConfiguracion.LeerVariable("LICENCIA_REGISTRADA"))
            Assert.Equal("2", clsConfiguracion.LeerVariable("DECIMALES_TOTAL"))

            File.WriteAllText(Archivo, "TASA_ISH=2" & Environment.NewLine & "sin signo de igual" & Environment.NewLine)
            clsConfiguracion.cargarConfiguracionArchivo()
            Assert.Equal("2", clsConfiguracion.LeerVariable("TASA_ISH"))
            Assert.Equal("10", clsConfiguracion.LeerVariable("TASA_ISR_RET"))
            Assert.Equal("", clsConfiguracion.LeerVariable("NO_EXISTE"))
        Finally
            clsConfiguracion.valoresPredeterminados()
        End Try
    End Sub

    ' The settings screen's ISH repair stores an invoice's local tax as tax 1, the row it looks up,
    ' so a second run updates that row instead of adding another.
    <Fact>
    Public Sub Reparar_ISH_guarda_el_impuesto_1_una_vez()
        Preparar()
        ' In the statement itself: a parameter's quotes would be stored with backslashes.
        Ejecutar("INSERT INTO top_cfd (cfdi_ID, cfdi_empresaID, cfdi_archivoxml) VALUES (9301, 7, " &
                 "'<cfdi:Comprobante><implocal:TrasladosLocales ImpLocTrasladado=""ISH"" TasadeTraslado=""3.00"" Importe=""30.00""/></cfdi:Comprobante>')")
        Try
            Using d As New Dialogos, pantalla As New frmConfiguracion, cBD As clsConectorBD.clsConectorBD = Conector()
                For vez As Integer = 1 To 2
                    GetType(frmConfiguracion).GetMethod("arreglarISHenBD", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pantalla, Nothing)
                Next
                Assert.True("1" = cBD.ejecutar_escalar("SELECT GROUP_CONCAT(ric_impuestoID) FROM rel_impuesto_cfdi WHERE ric_cfdID = 9301"), d.Todo)
            End Using
        Finally
            Ejecutar("DELETE FROM rel_impuesto_cfdi WHERE ric_cfdID = 9301")
            Ejecutar("DELETE FROM top_cfd WHERE cfdi_ID = 9301")
        End Try
    End Sub
End Class
