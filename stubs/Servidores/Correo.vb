' Stand-in for the mail server the program sends through (System.Net.Mail.SmtpClient in clsCorreo, with
' the host/port of cat_smtp or of wsInternos.consultarSmtp): a small SMTP receiver on a loopback port
' that keeps every message it gets as a .eml file under correo\ in the data folder. Sign-in (AUTH
' PLAIN/LOGIN) is a plain stand-in that takes any account.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Servidores

    Public Class ReceptorSMTP
        Private ReadOnly _alm As Almacen
        Private ReadOnly _escucha As TcpListener

        Public Sub New(ByVal alm As Almacen, ByVal puerto As Integer)
            _alm = alm
            _escucha = New TcpListener(IPAddress.Loopback, puerto)
        End Sub

        Public Sub Iniciar()
            _escucha.Start()
            Dim hilo As New Thread(Sub()
                                       Do
                                           Dim cliente As TcpClient = _escucha.AcceptTcpClient()
                                           Dim t As New Thread(Sub() Sesion(cliente))
                                           t.IsBackground = True
                                           t.Start()
                                       Loop
                                   End Sub)
            hilo.IsBackground = True
            hilo.Start()
        End Sub

        Private Sub Sesion(ByVal cliente As TcpClient)
            Try
                Dim flujo As NetworkStream = cliente.GetStream()
                Using lector As New StreamReader(flujo, New UTF8Encoding(False)), escritor As New StreamWriter(flujo, New UTF8Encoding(False))
                    escritor.NewLine = vbCrLf
                    escritor.AutoFlush = True
                    escritor.WriteLine("220 127.0.0.1 SMTP de prueba listo")
                    Dim remitente As String = "", destinatarios As New List(Of String)
                    Do
                        Dim linea As String = lector.ReadLine()
                        If linea Is Nothing Then Exit Do
                        Dim orden As String = If(linea.Length >= 4, linea.Substring(0, 4).ToUpper, linea.ToUpper)
                        Select Case orden
                            Case "EHLO"
                                escritor.WriteLine("250-127.0.0.1")
                                escritor.WriteLine("250-AUTH PLAIN LOGIN")
                                escritor.WriteLine("250-8BITMIME")
                                escritor.WriteLine("250 OK")
                            Case "HELO" : escritor.WriteLine("250 127.0.0.1")
                            ' Any mechanism passes: AUTH CRAM-MD5 has two words and no LOGIN, so
                            ' one line is read and 235 sent, where an SMTP server answers 504 to a
                            ' mechanism it did not advertise.
                            Case "AUTH"
                                If linea.ToUpper.Contains("LOGIN") AndAlso linea.Trim.Split(" "c).Length = 2 Then
                                    escritor.WriteLine("334 VXNlcm5hbWU6")
                                    lector.ReadLine()
                                    escritor.WriteLine("334 UGFzc3dvcmQ6")
                                    lector.ReadLine()
                                ElseIf linea.ToUpper.Contains("LOGIN") Then
                                    escritor.WriteLine("334 UGFzc3dvcmQ6")
                                    lector.ReadLine()
                                ElseIf linea.Trim.Split(" "c).Length = 2 Then
                                    escritor.WriteLine("334 ")
                                    lector.ReadLine()
                                End If
                                escritor.WriteLine("235 Autenticado")
                            Case "MAIL"
                                remitente = linea.Substring(linea.IndexOf(":"c) + 1).Trim
                                destinatarios.Clear()
                                escritor.WriteLine("250 OK")
                            ' RCPT and DATA are taken with no MAIL first, where RFC 5321 has the
                            ' server answer 503 to commands out of sequence.
                            Case "RCPT"
                                destinatarios.Add(linea.Substring(linea.IndexOf(":"c) + 1).Trim)
                                escritor.WriteLine("250 OK")
                            Case "DATA"
                                escritor.WriteLine("354 Termine con <CRLF>.<CRLF>")
                                Dim mensaje As New StringBuilder
                                Do
                                    Dim l As String = lector.ReadLine()
                                    If l Is Nothing OrElse l = "." Then Exit Do
                                    If l.StartsWith("..") Then l = l.Substring(1)
                                    mensaje.Append(l).Append(vbCrLf)
                                Loop
                                Dim nombre As String = Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml"
                                File.WriteAllText(_alm.Ruta("correo", nombre), "X-Remitente-SMTP: " & remitente & vbCrLf & "X-Destinatarios-SMTP: " & String.Join(", ", destinatarios) & vbCrLf & mensaje.ToString, New UTF8Encoding(False))
                                Console.WriteLine("SMTP: mensaje guardado en correo/" & nombre)
                                ' Sender and recipients stay set after the message, though RFC
                                ' 5321 ends the transaction at the final dot, so a second DATA
                                ' saves them again.
                                escritor.WriteLine("250 OK mensaje guardado")
                            Case "RSET" : remitente = "" : destinatarios.Clear() : escritor.WriteLine("250 OK")
                            Case "NOOP" : escritor.WriteLine("250 OK")
                            Case "QUIT"
                                escritor.WriteLine("221 Adios")
                                Exit Do
                            Case Else : escritor.WriteLine("502 Orden no implementada")
                        End Select
                    Loop
                End Using
            Catch ex As Exception
                Console.WriteLine("SMTP: " & ex.Message)
            Finally
                cliente.Close()
            End Try
        End Sub
    End Class

End Namespace
