Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml

Namespace DescargaMasivaXML

    ''' <summary>
    ''' Client of the SAT bulk download service: signs in with the taxpayer's RFC and CIEC key,
    ''' lists the CFDI issued or received in a period (or the given UUIDs), downloads each XML,
    ''' checks it and saves it as UUID.xml in the chosen folder. Every step is logged in TablaLog
    ''' (ID = EventoXML value, Fecha, Descripcion); ProcesoTerminado turns True at the end.
    '''
    ''' The service address is URLServicio (127.0.0.1 by default). Plain HTTP, form-encoded POST:
    '''   {URLServicio}/autenticar  rfc, clave                                   -> text: token (HTTP error = refused)
    '''   {URLServicio}/consultar   token, rfc, tipo (recibidos|emitidos),
    '''                             fechaInicial, fechaFinal (yyyy-MM-dd), uuid (may be empty)
    '''                             -> &lt;Resultados&gt;&lt;CFDI UUID=".." Estado="Vigente|Cancelado"/&gt;...&lt;/Resultados&gt;
    '''   {URLServicio}/descargar   token, uuid                                  -> the CFDI XML
    ''' </summary>
    Public Class DescargaMasivaXML

        Private _dtbLog As DataTable
        Private _blnTerminado As Boolean = True
        Private _strURL As String = "http://127.0.0.1/DescargaMasivaXML"
        Private _contexto As SynchronizationContext

        Public Sub New()
            _dtbLog = New DataTable("Log")
            _dtbLog.Columns.Add("ID", GetType(Integer))
            _dtbLog.Columns.Add("Fecha", GetType(Date))
            _dtbLog.Columns.Add("Descripcion", GetType(String))
        End Sub

        Public ReadOnly Property TablaLog As DataTable
            Get
                Return _dtbLog
            End Get
        End Property

        Public ReadOnly Property ProcesoTerminado As Boolean
            Get
                Return _blnTerminado
            End Get
        End Property

        Public Property URLServicio As String
            Get
                Return _strURL
            End Get
            Set(value As String)
                _strURL = value
            End Set
        End Property

        ''' <summary>
        ''' Downloads the CFDI received (recibidos True) or issued by rfc between fechaInicial and
        ''' fechaFinal into rutaDescarga. IDs holds a UUID column; rows with a UUID narrow the
        ''' search to those CFDI, an empty one means all. With enSegundoPlano the work runs on its
        ''' own thread and the call returns at once.
        ''' </summary>
        Public Sub RecuperarXML(ByVal rfc As String, ByVal claveCIEC As String, ByVal recibidos As Boolean, ByVal fechaInicial As Date, ByVal fechaFinal As Date, ByVal IDs As DataTable, ByVal rutaDescarga As String, ByVal enSegundoPlano As Boolean)
            _blnTerminado = False
            _contexto = SynchronizationContext.Current
            Dim uuids As New List(Of String)
            If IDs IsNot Nothing Then
                For Each f As DataRow In IDs.Rows
                    If f("UUID").ToString.Trim <> "" Then uuids.Add(f("UUID").ToString.Trim)
                Next
            End If
            Dim trabajo As ThreadStart = Sub() Proceso(rfc, claveCIEC, recibidos, fechaInicial, fechaFinal, uuids, rutaDescarga)
            If enSegundoPlano Then
                Dim hilo As New Thread(trabajo)
                hilo.IsBackground = True
                hilo.Start()
            Else
                trabajo()
            End If
        End Sub

        Private Sub Proceso(ByVal rfc As String, ByVal clave As String, ByVal recibidos As Boolean, ByVal fechaInicial As Date, ByVal fechaFinal As Date, ByVal uuids As List(Of String), ByVal ruta As String)
            Try
                Registrar(EventoXML.Buscando, "Iniciando sesión con el RFC " & rfc)
                Dim token As String = Enviar("autenticar", New NameValueCollection From {{"rfc", rfc}, {"clave", clave}}).Trim
                If token = "" Then Throw New Exception("El servicio no aceptó el RFC y la clave.")

                Dim encontrados As New List(Of KeyValuePair(Of String, String))
                If uuids.Count = 0 Then uuids.Add("")
                For Each uuid As String In uuids
                    Registrar(EventoXML.Buscando, "Buscando CFDI " & If(recibidos, "recibidos", "emitidos") & " del " & fechaInicial.ToString("dd/MM/yyyy") & " al " & fechaFinal.ToString("dd/MM/yyyy") & If(uuid = "", "", " con folio fiscal " & uuid))
                    Dim respuesta As New XmlDocument
                    respuesta.LoadXml(Enviar("consultar", New NameValueCollection From {{"token", token}, {"rfc", rfc}, {"tipo", If(recibidos, "recibidos", "emitidos")}, {"fechaInicial", fechaInicial.ToString("yyyy-MM-dd")}, {"fechaFinal", fechaFinal.ToString("yyyy-MM-dd")}, {"uuid", uuid}}))
                    For Each el As XmlElement In respuesta.GetElementsByTagName("CFDI")
                        encontrados.Add(New KeyValuePair(Of String, String)(el.GetAttribute("UUID"), el.GetAttribute("Estado")))
                    Next
                Next
                Registrar(EventoXML.Recibido, encontrados.Count.ToString & " CFDI encontrados.")

                Directory.CreateDirectory(ruta)
                For Each cfdi As KeyValuePair(Of String, String) In encontrados
                    If cfdi.Value.ToUpper = "CANCELADO" Then Registrar(EventoXML.Cancelado, "El CFDI " & cfdi.Key & " está cancelado.")
                    Dim xml As String = Enviar("descargar", New NameValueCollection From {{"token", token}, {"uuid", cfdi.Key}})
                    Registrar(EventoXML.Validando, "Validando el CFDI " & cfdi.Key)
                    Dim doc As New XmlDocument
                    doc.LoadXml(xml)
                    Dim timbre As XmlNodeList = doc.GetElementsByTagName("tfd:TimbreFiscalDigital")
                    If doc.DocumentElement.LocalName <> "Comprobante" OrElse timbre.Count = 0 OrElse String.Compare(CType(timbre(0), XmlElement).GetAttribute("UUID"), cfdi.Key, True) <> 0 Then
                        Registrar(EventoXML.Cancelado, "El XML recibido para " & cfdi.Key & " no es el CFDI timbrado esperado.")
                        Continue For
                    End If
                    File.WriteAllText(Path.Combine(ruta, cfdi.Key & ".xml"), xml, New System.Text.UTF8Encoding(False))
                    Registrar(EventoXML.Descargado, "CFDI " & cfdi.Key & " descargado.")
                Next
            Catch ex As Exception
                Registrar(EventoXML.Cancelado, "Error en la descarga: " & ex.Message)
            Finally
                _blnTerminado = True
            End Try
        End Sub

        Private Function Enviar(ByVal operacion As String, ByVal datos As NameValueCollection) As String
            Using cliente As New WebClient
                cliente.Encoding = System.Text.Encoding.UTF8
                Dim respuesta As Byte() = cliente.UploadValues(_strURL.TrimEnd("/"c) & "/" & operacion, "POST", datos)
                Return System.Text.Encoding.UTF8.GetString(respuesta)
            End Using
        End Function

        ' The log is bound to a grid, so rows are added on the thread that started the download.
        Private Sub Registrar(ByVal evento As EventoXML, ByVal descripcion As String)
            Dim agregar As SendOrPostCallback = Sub(o) _dtbLog.Rows.Add(CInt(evento), Now, descripcion)
            If _contexto IsNot Nothing Then
                _contexto.Send(agregar, Nothing)
            Else
                agregar(Nothing)
            End If
        End Sub

    End Class

End Namespace
