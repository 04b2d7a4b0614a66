Imports System.IO
Imports Xunit

' The jobs the program hands to outside libraries: the backup zip (Ionic.Zip), the QR code of
' the printed CFDI (Gma.QrCodeNet) and the export of a grid to Excel.
Public Class LibreriasTests

    ' Respaldar puts the files every company row points at into a .rsp zip; Cargar_respaldo puts
    ' them back into the program's folder (Application.StartupPath, which it also requires to be
    ' the current folder), keeping the file it replaces as .ori.
    <Fact>
    Public Sub Respaldo_se_crea_y_se_vuelve_a_cargar()
        Preparar()
        Dim nombre As String = "respaldo-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), nombre)
        Directory.CreateDirectory(carpeta)
        Dim cer As String = Path.Combine(carpeta, nombre & ".cer")
        Dim logo As String = Path.Combine(carpeta, nombre & ".png")
        File.WriteAllText(cer, "certificado")
        File.WriteAllBytes(logo, {137, 80, 78, 71, 1, 2, 3})
        Ejecutar("INSERT INTO cat_empresas (emp_ID, emp_nombre, emp_rfc, emp_archivocertificado, emp_archivollave, emp_archivologo) VALUES (9101, @p0, 'AAA010101AAA', @p1, @p2, @p3)", nombre, cer, Path.Combine(carpeta, "no-existe.key"), logo)
        Dim programa As String = Application.StartupPath
        Dim anterior As String = Directory.GetCurrentDirectory()
        Try
            Dim respaldo As New clsActualizacionBase
            Using d As New Dialogos
                Assert.True(respaldo.Respaldar(carpeta, nombre & ".rsp"), d.Todo)
            End Using
            Dim rsp As String = Path.Combine(carpeta, nombre & ".rsp")
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(rsp)
                Assert.Contains(nombre & ".cer", zip.EntryFileNames)
                Assert.Contains(nombre & ".png", zip.EntryFileNames)
            End Using

            ' A file of the same name already in the program's folder is replaced and kept as .ori.
            File.WriteAllText(Path.Combine(programa, nombre & ".cer"), "viejo")
            Directory.SetCurrentDirectory(programa)
            Using d As New Dialogos
                Assert.True(respaldo.Cargar_respaldo(rsp), d.Todo)
            End Using
            Assert.Equal("certificado", File.ReadAllText(Path.Combine(programa, nombre & ".cer")))
            Assert.Equal("viejo", File.ReadAllText(Path.Combine(programa, nombre & ".cer.ori")))
            Assert.Equal(File.ReadAllBytes(logo), File.ReadAllBytes(Path.Combine(programa, nombre & ".png")))
        Finally
            Directory.SetCurrentDirectory(anterior)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = 9101")
            For Each f As String In Directory.GetFiles(programa, nombre & ".*")
                File.Delete(f)
            Next
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' The image clsEvlaFen draws for the printed CFDI is the QR code of its text: read back module
    ' by module, it is the matrix QRCoder makes of the same text at level H.
    <Fact>
    Public Sub Codigo_QR_del_cfdi_es_el_de_su_texto()
        Dim texto As String = "?re=AAA010101AAA&rr=XAXX010101000&tt=0000000116.000000&id=6F1C2B3A-0000-4000-8000-0123456789AB"
        Dim evla As New clsEvlaFen
        Dim png As Byte() = evla.ConvertirQrCode(texto, 200)
        Assert.True(png IsNot Nothing, evla.MensajeDeError)

        Dim esperado As List(Of BitArray)
        Using gen As New QRCoder.QRCodeGenerator()
            esperado = gen.CreateQrCode(texto, QRCoder.QRCodeGenerator.ECCLevel.H).ModuleMatrix
        End Using
        Dim n As Integer = esperado.Count - 8   ' QRCoder's matrix carries a quiet zone of 4
        Using imagen As New Bitmap(New MemoryStream(png))
            Assert.Equal(200, imagen.Width)
            ' Dark modules' bounding box: the code itself, drawn without a quiet zone.
            Dim minX As Integer = imagen.Width, maxX As Integer = -1, minY As Integer = imagen.Height
            For y As Integer = 0 To imagen.Height - 1
                For x As Integer = 0 To imagen.Width - 1
                    If imagen.GetPixel(x, y).GetBrightness() < 0.5 Then
                        minX = Math.Min(minX, x) : maxX = Math.Max(maxX, x) : minY = Math.Min(minY, y)
                    End If
                Next
            Next
            Dim modulo As Double = (maxX - minX + 1) / n
            Assert.True(modulo >= 1)
            For fila As Integer = 0 To n - 1
                For col As Integer = 0 To n - 1
                    Dim oscuro As Boolean = imagen.GetPixel(CInt(minX + (col + 0.5) * modulo), CInt(minY + (fila + 0.5) * modulo)).GetBrightness() < 0.5
                    Assert.True(esperado(fila + 4)(col + 4) = oscuro, "módulo " & fila & "," & col)
                Next
            Next
        End Using
    End Sub

    ' frmPrincipal's export of the documents grid: clsExcel.ExportExcel asks where to save and
    ' writes the grid's columns as the header row and its rows below.
    <Fact>
    Public Sub Exportacion_a_Excel_escribe_las_filas_de_la_tabla()
        Dim tabla As New DataTable
        tabla.Columns.Add("Serie", GetType(String))
        tabla.Columns.Add("Folio", GetType(Integer))
        tabla.Columns.Add("Total", GetType(Double))
        tabla.Rows.Add("A", 15, 116.5)
        tabla.Rows.Add("B", 16, 232)
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "exportacion-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xls")
        Try
            Dim excel As New clsExcel
            Using d As New Dialogos(archivo)
                excel.ExportExcel(tabla)
            End Using
            Assert.Equal("", excel.strError)
            Using flujo As New FileStream(archivo, FileMode.Open, FileAccess.Read)
                Using libro As New ClosedXML.Excel.XLWorkbook(flujo)
                    Dim hoja As ClosedXML.Excel.IXLWorksheet = libro.Worksheet(1)
                    Assert.Equal("Serie", hoja.Cell(1, 1).GetString())
                    Assert.Equal("Total", hoja.Cell(1, 3).GetString())
                    Assert.Equal("A", hoja.Cell(2, 1).GetString())
                    Assert.Equal(16D, hoja.Cell(3, 2).GetDouble())
                    Assert.Equal(116.5D, hoja.Cell(2, 3).GetDouble())
                    Assert.True(hoja.Cell(4, 1).IsEmpty())
                End Using
            End Using
        Finally
            File.Delete(archivo)
        End Try
    End Sub
End Class
