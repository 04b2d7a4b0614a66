Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Xml.Linq
Imports Xunit

''' <summary>
''' The stand-in servers of stubs/Servidores (README-start.txt), started once for the whole run on
''' free loopback ports with a data folder of their own, as ./run starts them for the program; the
''' program's service settings get the addresses of MetroBill.exe.config.plantilla, as ./run writes
''' them. The process is ended when the test run ends.
''' </summary>
Public Class Servidores
    Private Shared _proceso As Process
    Public Shared Puerto As Integer
    Public Shared Datos As String

    Private Shared Function PuertoLibre() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Public Shared Sub Iniciar()
        If _proceso IsNot Nothing Then Return
        ' tests/bin/Debug/net48 -> the repository
        Dim raiz As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Servidores).Assembly.Location), "..", "..", "..", ".."))
        Dim exe As String = Path.Combine(raiz, "stubs", "Servidores", "bin", "Debug", "net48", "Servidores.exe")
        Puerto = PuertoLibre()
        Dim smtp As Integer = PuertoLibre()
        Datos = Path.Combine(Path.GetTempPath(), "metrobill-servidores-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim inicio As New ProcessStartInfo("mono", """" & exe & """ --datos """ & Datos & """ --puerto " & Puerto & " --smtp " & smtp & " --puerto-descarga 0") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        _proceso = Process.Start(inicio)
        AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf Terminar
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Terminar
        For i As Integer = 1 To 80
            Try
                Using c As New TcpClient("127.0.0.1", Puerto)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(250)
            End Try
        Next
        Dim plantilla As XDocument = XDocument.Load(Path.Combine(raiz, "stubs", "Servidores", "MetroBill.exe.config.plantilla"))
        For Each ajuste As XElement In plantilla.Descendants("setting")
            If Ajustes.Properties(ajuste.@name) IsNot Nothing Then
                Ajustes(ajuste.@name) = Convert.ChangeType(ajuste.Element("value").Value.Replace("@PUERTO@", Puerto.ToString).Replace("@SMTP@", smtp.ToString), Ajustes.Properties(ajuste.@name).PropertyType)
            End If
        Next
    End Sub

    Private Shared Sub Terminar(ByVal sender As Object, ByVal e As EventArgs)
        If _proceso Is Nothing Then Return
        If Not _proceso.HasExited Then _proceso.Kill()
        _proceso.Dispose()
        _proceso = Nothing
        If Directory.Exists(Datos) Then Directory.Delete(Datos, True)
    End Sub
End Class

' Stamping a CFDI built by the program's own code (RVCFDI.GeneraCFDI) through its own proxies
' (Timbrado.Service1, VerificaSAT.ConsultaCFDIService via clsEvlaFen) against the stand-in.
Public Class TimbradoTests

    Private Shared Function Base64(ByVal texto As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(texto))
    End Function

    <Fact>
    Public Sub Cfdi_se_timbra_se_consulta_y_se_cancela()
        Preparar()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        Dim factura As RVCFDI.GeneraCFDI = csd.Factura()
        Dim ws As New Timbrado.Service1

        ' A seal that does not match the CFDI is refused.
        Dim alterado As String = factura.Xml.Replace("total=""116.00""", "total=""1160.00""")
        Assert.NotEqual(0, ws.TimbradoRV("usuario", "clave", CsdPrueba.Rfc, Base64(alterado), "").state)

        Dim r As Timbrado.StructCfd = ws.TimbradoRV("usuario", "clave", CsdPrueba.Rfc, Base64(factura.Xml), "")
        Assert.True(r.state = 0, r.Descripcion)
        Dim timbrado As XElement = XDocument.Parse(r.Cfdi).Root
        Dim tfd As XElement = timbrado.Descendants().Single(Function(e) e.Name.LocalName = "TimbreFiscalDigital")
        Dim uuid As String = tfd.@UUID
        Assert.True(Guid.TryParse(uuid, Nothing))
        Assert.Equal(timbrado.@sello, tfd.@selloCFD)
        Assert.True(CsdPrueba.SelloValido(r.Cfdi))

        ' The stamped CFDI reads back into the printed form's DataSet with its UUID.
        Dim ruta As String = Path.Combine(csd.Carpeta, uuid & ".xml")
        File.WriteAllText(ruta, r.Cfdi)
        Using pdf As New GeneraPDF.GeneraPDF
            pdf.Leer_XML(ruta)
            Assert.Equal(uuid, pdf._UUID)
        End Using

        Dim evla As New clsEvlaFen
        Assert.Equal("Vigente", evla.verificaVigenciaXML(r.Cfdi).vigencia)

        ' The signed cancellation request the program makes (RVCancelacion), sent through the proxy.
        Dim cancelacion As New RVCancelacion.Cancelacion
        Dim solicitud As String = Path.Combine(csd.Carpeta, "cancelacion-" & uuid & ".xml")
        cancelacion.crearXMLCancelacionArchivo(csd.RutaCer, csd.RutaKey, CsdPrueba.Clave, uuid, solicitud)
        Assert.Equal("", cancelacion.MensajeDeError)
        Dim c As Timbrado.StructCancel = ws.CancelaRV("usuario", "clave", CsdPrueba.Rfc, Convert.ToBase64String(File.ReadAllBytes(solicitud)))
        Assert.True(c.state = 0, c.Descripcion)
        Assert.Equal("Cancelado", evla.verificaVigenciaXML(r.Cfdi).vigencia)
    End Sub

    ' Behind the licence gate the program itself does not stamp: timbrar_comprobante stops at the
    ' licence check (its offer to buy one online is declined) before anything is sent.
    <Fact>
    Public Sub Sin_licencia_el_programa_no_timbra()
        Preparar()
        Dim evla As New clsEvlaFen
        Using d As New Dialogos
            evla.timbrar_comprobante(CsdPrueba.Principal.Factura(), 1, CsdPrueba.Rfc, True, False)
            Assert.Contains("licencia", d.Todo)
        End Using
        Assert.Equal("Error al cargar la licencia", evla.MensajeDeError)
    End Sub
End Class
