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
End Class
