' Stand-ins for the servers the program talks to, in one console program for Mono: every SOAP service
' (stamping, queries, SAT status, licences, tickets, manifest, internal services) and the SAT bulk
' download on one loopback HTTP port (System.Net.HttpListener), each under its own path, and an SMTP
' receiver on another loopback port. State lives in the data folder.
'
'   mono Servidores.exe [--datos DIR] [--puerto 18080] [--smtp 2525] [--timbres 100] [--puerto-descarga 80]
'
' --puerto-descarga also serves /DescargaMasivaXML/ on that port (DescargaMasivaXML's own default
' URLServicio is http://127.0.0.1/DescargaMasivaXML, port 80); 0 turns it off, and a port that can't be
' had is reported and skipped.
'
' Paths (the URLs the program's settings point at, see README-start.txt):
'   /timbrado/service1.asmx                 Timbrado.Service1 and TimbradoRV.Timbrar      (Timbrado.vb, Pdf.vb)
'   /consultas/service1.asmx                Consultas.Service1                            (Consultas.vb)
'   /consultasat/ConsultaCFDIService.svc    VerificaSAT.ConsultaCFDIService               (Consultas.vb)
'   /ticket/service1.asmx                   ServiceDORRILIA.Service1                      (Otros.vb)
'   /belrabex/service1.asmx                 BelraBex.Service                              (Otros.vb)
'   /wsinternos/servicios.asmx              wsInternos.Servicios                          (Otros.vb)
'   /generalic/service1.asmx                GeneraLic.Service1                            (Otros.vb)
'   /DescargaMasivaXML/{autenticar,consultar,descargar}   DescargaMasivaXML               (Descarga.vb)
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Servidores

    Public Module Programa
        Private _alm As Almacen
        Private _timbrado As ServicioTimbrado
        Private _consultas As ServicioConsultas
        Private _varios As ServiciosVarios
        Private _descarga As ServicioDescarga

        Public Function Main(ByVal args As String()) As Integer
            Dim datos As String = "datos-servidores", puerto As Integer = 18080, smtp As Integer = 2525, timbres As Integer = 100, puertoDescarga As Integer = 80
            For i As Integer = 0 To args.Length - 2
                Select Case args(i)
                    Case "--datos" : datos = args(i + 1)
                    Case "--puerto" : puerto = CInt(args(i + 1))
                    Case "--smtp" : smtp = CInt(args(i + 1))
                    Case "--timbres" : timbres = CInt(args(i + 1))
                    Case "--puerto-descarga" : puertoDescarga = CInt(args(i + 1))
                End Select
            Next
            _alm = New Almacen(datos) With {.Contratados = timbres, .PuertoSMTP = smtp}
            _timbrado = New ServicioTimbrado(_alm)
            _consultas = New ServicioConsultas(_alm)
            _varios = New ServiciosVarios(_alm)
            _descarga = New ServicioDescarga(_alm)
            Dim n As String = _alm.NoCertificado

            Dim receptor As New ReceptorSMTP(_alm, smtp)
            receptor.Iniciar()
            Dim escucha As New HttpListener
            escucha.Prefixes.Add("http://127.0.0.1:" & puerto.ToString & "/")
            escucha.Start()
            Console.WriteLine("Servidores de prueba en http://127.0.0.1:" & puerto.ToString & "/ y SMTP 127.0.0.1:" & smtp.ToString & "; datos en " & _alm.Carpeta)
            If puertoDescarga > 0 AndAlso puertoDescarga <> puerto Then
                Try
                    Dim descarga As New HttpListener
                    descarga.Prefixes.Add("http://127.0.0.1:" & puertoDescarga.ToString & "/DescargaMasivaXML/")
                    descarga.Start()
                    Dim hilo As New Threading.Thread(Sub() Escuchar(descarga))
                    hilo.IsBackground = True
                    hilo.Start()
                    Console.WriteLine("Descarga masiva también en http://127.0.0.1:" & puertoDescarga.ToString & "/DescargaMasivaXML/")
                Catch ex As Exception
                    Console.WriteLine("Descarga masiva: no se pudo escuchar en el puerto " & puertoDescarga.ToString & ": " & ex.Message)
                End Try
            End If
            Escuchar(escucha)
            Return 0
        End Function

        Private Sub Escuchar(ByVal escucha As HttpListener)
            Do
                Dim ctx As HttpListenerContext = escucha.GetContext()
                Threading.ThreadPool.QueueUserWorkItem(Sub(o) Atender(ctx))
            Loop
        End Sub

        ''' <summary>The fields of a form-encoded (application/x-www-form-urlencoded) body.</summary>
        Private Function Formulario(ByVal cuerpo As String) As Specialized.NameValueCollection
            Dim campos As New Specialized.NameValueCollection
            For Each par As String In cuerpo.Split("&"c)
                If par = "" Then Continue For
                Dim i As Integer = par.IndexOf("="c)
                Dim nombre As String = If(i < 0, par, par.Substring(0, i)), valor As String = If(i < 0, "", par.Substring(i + 1))
                campos.Add(Uri.UnescapeDataString(nombre.Replace("+", " ")), Uri.UnescapeDataString(valor.Replace("+", " ")))
            Next
            Return campos
        End Function

        Private Sub Atender(ByVal ctx As HttpListenerContext)
            Dim estado As Integer = 200
            Dim tipo As String = "text/xml; charset=utf-8"
            Dim respuesta As String
            Dim ruta As String = ctx.Request.Url.AbsolutePath.TrimEnd("/"c)
            Try
                Dim cuerpo As String
                Using lector As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    cuerpo = lector.ReadToEnd()
                End Using
                Dim partes As String() = ruta.ToLower.Trim("/"c).Split("/"c)
                If partes.Length = 2 AndAlso partes(0) = "descargamasivaxml" AndAlso ctx.Request.HttpMethod = "POST" Then
                    tipo = "text/plain; charset=utf-8"
                    respuesta = _descarga.Atender(partes(1), Formulario(cuerpo), estado)
                    If respuesta Is Nothing Then estado = 404 : respuesta = "Operación desconocida."
                ElseIf ctx.Request.HttpMethod <> "POST" OrElse partes.Length <> 2 Then
                    estado = 404 : tipo = "text/plain; charset=utf-8" : respuesta = "No hay servicio en " & ruta
                Else
                    Dim p As Peticion = Peticion.Leer(cuerpo, ctx.Request.Headers("SOAPAction"))
                    Dim esperada As String = If(partes(0) = "consultasat", "http://tempuri.org/IConsultaCFDIService/", "http://tempuri.org/") & p.Operacion
                    If p.Accion <> esperada OrElse p.Cuerpo.Name.NamespaceName <> "http://tempuri.org/" Then
                        estado = 500
                        respuesta = Falla("Server did not recognize the value of HTTP Header SOAPAction: " & p.Accion & " (operación {" & p.Cuerpo.Name.NamespaceName & "}" & p.Operacion & ").", "soap:Client")
                    Else
                        Select Case partes(0)
                            Case "timbrado" : respuesta = _timbrado.Atender(p)
                            Case "consultas" : respuesta = _consultas.Atender(p)
                            Case "consultasat" : respuesta = _consultas.AtenderSAT(p)
                            Case Else : respuesta = _varios.Atender(partes(0), p)
                        End Select
                        If respuesta Is Nothing Then estado = 500 : respuesta = Falla("Operación no disponible en " & ruta & ": " & p.Operacion, "soap:Client")
                    End If
                    Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ruta & " " & p.Operacion & " -> " & estado.ToString)
                End If
            Catch ex As Exception
                estado = 500
                respuesta = Falla(ex.Message)
                Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ruta & " error: " & ex.ToString)
            End Try
            Try
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(respuesta)
                ctx.Response.StatusCode = estado
                ctx.Response.ContentType = tipo
                ctx.Response.ContentLength64 = bytes.Length
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                ctx.Response.Close()
            Catch ex As Exception
                Console.WriteLine("Respuesta no enviada: " & ex.Message)
            End Try
        End Sub
    End Module

End Namespace
