' Stand-in for the stamping web service (PAC) behind src/Timbrado/Service1.vb (binding Service1Soap,
' namespace http://tempuri.org/, setting DORRILIA_Escritorio_Timbrado_Service1) and the one
' TimbradoRV.Timbrar reaches (URLServicioDeTimbrado). Operations the program calls: TimbradoRV,
' TimbradoDORRILIA, CancelaRV, CancelaDORRILIA, Obtenerdatos, GeneraPdfCfdi; also ConsultarFolios and
' GenerarPdfCfdi. Stamping checks the CFDI (well formed, sealed by the certificate it carries, over the
' cadena original computed as RVCFDI.GeneraCFDI does) and adds a TimbreFiscalDigital signed with the
' stand-in's own key; cancelling checks the signed request and answers by the UUIDs stamped here.
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml

Namespace Servidores

    ''' <summary>
    ''' Dispatches each Peticion by its Operacion name: both stamping names share Timbrar, both
    ''' cancelling names share Cancelar, and folio counts, account data and PDF requests are
    ''' answered inline, while any other name yields Nothing. All state lives in the Almacen passed
    ''' to the constructor. Timbrar calls VerificarSello, which relies on NumeroCertificado and
    ''' CadenaOriginal, before it touches the Almacen. It then reads Disponibles and the stored
    ''' stamps and CFDIs to refuse a repeat of the same emisor, serie, folio and sello, and saves
    ''' the new Timbre with the stamped XML. Cancelar looks stamps up there by UUID and saves one
    ''' acuse for each newly cancelled UUID, so it recognises only UUIDs stamped through the same
    ''' Almacen.
    ''' </summary>
    Public Class ServicioTimbrado
        Public Shared ReadOnly NsCfdi As XNamespace = "http://www.sat.gob.mx/cfd/3"
        Public Shared ReadOnly NsTfd As XNamespace = "http://www.sat.gob.mx/TimbreFiscalDigital"
        Public Shared ReadOnly NsXsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
        Public Const NsCancelacion As String = "http://cancelacfd.sat.gob.mx"

        Private ReadOnly _alm As Almacen

        Public Sub New(ByVal alm As Almacen)
            _alm = alm
        End Sub

        Public Function Atender(ByVal p As Peticion) As String
            Select Case p.Operacion
                Case "TimbradoRV", "TimbradoDORRILIA"
                    Return Respuesta(p.Operacion, Timbrar(p.Texto("usuario"), p.Texto("clave"), p.Texto("RFC"), p.Texto("Base64")))
                Case "CancelaRV", "CancelaDORRILIA"
                    Return Respuesta(p.Operacion, Cancelar(p.Texto("usuario"), p.Texto("clave"), p.Texto("RFC"), p.Texto("Base64")))
                Case "ConsultarFolios"
                    Dim rfc As String = p.Texto("RFC")
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Descripcion", "Timbres disponibles: " & _alm.Disponibles(rfc).ToString, "state", 0))
                Case "Obtenerdatos"
                    Return Respuesta(p.Operacion, Cuentas.Obtenerdatos(_alm, p.Texto("rfc")))
                Case "GeneraPdfCfdi", "GenerarPdfCfdi"
                    Return Respuesta(p.Operacion, Pdf.StructPDF(p.Texto("XmlBase64"), p.Texto("Observacion")))
            End Select
            Return Nothing
        End Function

#Region "CFDI"
        ''' <summary>An attribute by name whatever its case (CFDI 3.2 writes total, 3.3 Total).</summary>
        Public Shared Function Atr(ByVal e As XElement, ByVal nombre As String) As String
            If e Is Nothing Then Return ""
            Dim a As XAttribute = e.Attributes().FirstOrDefault(Function(x) x.Name.Namespace = XNamespace.None AndAlso String.Equals(x.Name.LocalName, nombre, StringComparison.OrdinalIgnoreCase))
            Return If(a Is Nothing, "", a.Value)
        End Function

        ''' <summary>
        ''' The cadena original as RVCFDI.GeneraCFDI seals it: "||", the non-empty values (spaces
        ''' collapsed) of every attribute of every node in document order, leaving out namespace
        ''' declarations, xsi:schemaLocation, the Comprobante's sello and certificado, the Addenda and
        ''' the stamp, joined by "|", then "||".
        ''' </summary>
        Public Shared Function CadenaOriginal(ByVal comprobante As XElement) As String
            Dim valores As New List(Of String)
            For Each e As XElement In comprobante.DescendantsAndSelf()
                If e.AncestorsAndSelf().Any(Function(a) a.Name = NsCfdi + "Addenda" Or a.Name.LocalName = "TimbreFiscalDigital") Then Continue For
                For Each a As XAttribute In e.Attributes()
                    If a.IsNamespaceDeclaration Or a.Name = NsXsi + "schemaLocation" Then Continue For
                    If e Is comprobante AndAlso (String.Equals(a.Name.LocalName, "sello", StringComparison.OrdinalIgnoreCase) Or String.Equals(a.Name.LocalName, "certificado", StringComparison.OrdinalIgnoreCase)) Then Continue For
                    Dim valor As String = String.Join(" ", a.Value.Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
                    If valor <> "" Then valores.Add(valor)
                Next
            Next
            Return "||" & String.Join("|", valores) & "||"
        End Function

        ''' <summary>The SAT certificate number: the serial's bytes read as ASCII digits, else the serial in decimal.</summary>
        Public Shared Function NumeroCertificado(ByVal cer As X509Certificate2) As String
            Dim serie As Byte() = cer.GetSerialNumber()
            Array.Reverse(serie)
            Dim i As Integer = 0
            While i < serie.Length - 1 AndAlso serie(i) = 0
                i += 1
            End While
            serie = serie.Skip(i).ToArray()
            If serie.All(Function(b) b >= 48 And b <= 57) Then Return System.Text.Encoding.ASCII.GetString(serie)
            Dim n As New System.Numerics.BigInteger(serie.Reverse().Concat({CByte(0)}).ToArray())
            Return n.ToString
        End Function

        ''' <summary>Checks the sello of the comprobante against the public key of the certificate it carries.</summary>
        Public Shared Function VerificarSello(ByVal comprobante As XElement, ByRef mensaje As String) As Boolean
            Dim certificado As String = Atr(comprobante, "certificado")
            Dim sello As String = Atr(comprobante, "sello")
            If certificado = "" Then mensaje = "El comprobante no trae el certificado del emisor." : Return False
            If sello = "" Then mensaje = "El comprobante no está sellado." : Return False
            Dim cer As X509Certificate2
            Try
                cer = New X509Certificate2(Convert.FromBase64String(certificado))
            Catch ex As Exception
                mensaje = "El certificado del comprobante no es válido: " & ex.Message : Return False
            End Try
            If Atr(comprobante, "noCertificado") <> NumeroCertificado(cer) Then
                mensaje = "El noCertificado no corresponde al certificado del comprobante." : Return False
            End If
            Dim firma As Byte()
            Try
                firma = Convert.FromBase64String(sello)
            Catch ex As Exception
                mensaje = "El sello del comprobante no es base64." : Return False
            End Try
            Dim datos As Byte() = System.Text.Encoding.UTF8.GetBytes(CadenaOriginal(comprobante))
            Dim rsa As RSA = cer.GetRSAPublicKey()
            If rsa.VerifyData(datos, firma, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1) OrElse rsa.VerifyData(datos, firma, HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1) Then Return True
            mensaje = "Sello del emisor inválido: no corresponde a la cadena original del comprobante."
            Return False
        End Function
#End Region

#Region "Timbrado"
        Private Shared Function Cfd(ByVal state As Integer, ByVal descripcion As String) As XElement
            Return Estructura(NsTempuri, "r", "Descripcion", descripcion, "state", state)
        End Function

        Private Function Timbrar(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal base64 As String) As XElement
            If String.IsNullOrEmpty(usuario) OrElse String.IsNullOrEmpty(clave) Then Return Cfd(1, "Usuario o contraseña vacíos.")
            Dim texto As String
            Dim doc As XDocument
            Try
                texto = DeB64(base64)
                doc = XDocument.Parse(texto, LoadOptions.PreserveWhitespace)
            Catch ex As Exception
                Return Cfd(301, "XML mal formado: " & ex.Message)
            End Try
            Dim comp As XElement = doc.Root
            If comp.Name <> NsCfdi + "Comprobante" Then Return Cfd(301, "El XML no es un Comprobante CFDI (" & NsCfdi.NamespaceName & ").")
            If comp.Descendants().Any(Function(x) x.Name.LocalName = "TimbreFiscalDigital") Then Return Cfd(307, "El comprobante ya contiene un timbre fiscal digital.")
            Dim mensaje As String = ""
            If Not VerificarSello(comp, mensaje) Then Return Cfd(302, mensaje)

            Dim emisor As XElement = comp.Element(NsCfdi + "Emisor")
            Dim receptor As XElement = comp.Element(NsCfdi + "Receptor")
            Dim rfcEmisor As String = Atr(emisor, "rfc")
            If rfcEmisor = "" Then Return Cfd(301, "El comprobante no trae el RFC del emisor.")
            Dim sello As String = Atr(comp, "sello")
            Dim previo As Timbre = _alm.Timbres().FirstOrDefault(Function(x) x.RfcEmisor = rfcEmisor AndAlso x.Serie = Atr(comp, "serie") AndAlso x.Folio = Atr(comp, "folio") AndAlso If(_alm.Cfdi(x.UUID), "").Contains(sello))
            If previo IsNot Nothing Then Return Cfd(307, "CFDI previamente timbrado con UUID " & previo.UUID)
            If _alm.Disponibles(rfcEmisor) <= 0 Then Return Cfd(2, "El RFC " & rfcEmisor & " no tiene timbres disponibles.")

            ' The stamp: TimbreFiscalDigital 1.0, its cadena original signed (RSA-SHA1) with the stand-in's key.
            Dim uuid As String = Guid.NewGuid().ToString().ToUpper()
            Dim fechaTimbrado As String = Now.ToString("yyyy-MM-ddTHH:mm:ss")
            Dim cadenaTfd As String = "||1.0|" & uuid & "|" & fechaTimbrado & "|" & sello & "|" & _alm.NoCertificado & "||"
            Dim selloSAT As String = Convert.ToBase64String(_alm.Llave.SignData(System.Text.Encoding.UTF8.GetBytes(cadenaTfd), CryptoConfig.MapNameToOID("SHA1")))
            Dim tfd As New XElement(NsTfd + "TimbreFiscalDigital",
                                    New XAttribute(XNamespace.Xmlns + "tfd", NsTfd.NamespaceName),
                                    New XAttribute(XNamespace.Xmlns + "xsi", NsXsi.NamespaceName),
                                    New XAttribute(NsXsi + "schemaLocation", "http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/sitio_internet/TimbreFiscalDigital/TimbreFiscalDigital.xsd"),
                                    New XAttribute("version", "1.0"), New XAttribute("UUID", uuid), New XAttribute("FechaTimbrado", fechaTimbrado),
                                    New XAttribute("selloCFD", sello), New XAttribute("noCertificadoSAT", _alm.NoCertificado), New XAttribute("selloSAT", selloSAT))
            Dim complemento As XElement = comp.Element(NsCfdi + "Complemento")
            If complemento Is Nothing Then
                complemento = New XElement(NsCfdi + "Complemento")
                Dim addenda As XElement = comp.Element(NsCfdi + "Addenda")
                If addenda IsNot Nothing Then addenda.AddBeforeSelf(complemento) Else comp.Add(complemento)
            End If
            complemento.Add(tfd)
            Dim timbrado As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & comp.ToString(SaveOptions.DisableFormatting)

            Dim t As New Timbre With {.UUID = uuid, .RfcEmisor = rfcEmisor, .RfcReceptor = Atr(receptor, "rfc"), .Serie = Atr(comp, "serie"), .Folio = Atr(comp, "folio"),
                                      .Fecha = Atr(comp, "fecha"), .Total = Atr(comp, "total"), .FechaTimbrado = fechaTimbrado}
            _alm.GuardarTimbre(t, timbrado)
            Dim impuestos As XElement = comp.Element(NsCfdi + "Impuestos")
            Return Estructura(NsTempuri, "r",
                              "RfcEmisor", rfcEmisor, "RfcReceptor", t.RfcReceptor, "Version", Atr(comp, "version"),
                              "Serie", t.Serie, "Folio", t.Folio, "FechaExpedicion", t.Fecha, "MontoOperacion", t.Total,
                              "MontoImpuesto", Atr(impuestos, "totalImpuestosTrasladados"), "TipoComprobante", Atr(comp, "tipoDeComprobante"),
                              "Cadena", cadenaTfd, "Firma", selloSAT, "SerieCertificado", _alm.NoCertificado,
                              "Cfdi", timbrado, "Timbre", tfd.ToString(SaveOptions.DisableFormatting),
                              "Descripcion", "Comprobante timbrado satisfactoriamente. UUID " & uuid, "state", 0)
        End Function
#End Region

#Region "Cancelación"
        ''' <summary>
        ''' Takes the signed Cancelacion request (RVCancelacion.Cancelacion): checks its XML signature and
        ''' cancels each UUID stamped here for its RfcEmisor (201), answers 202 for one already
        ''' cancelled and 205 for one not stamped here. state is 0 when every UUID ended cancelled.
        ''' The acuse (Acuse, Folios/UUID/EstatusUUID, signed by the stand-in) is kept per UUID.
        ''' </summary>
        Private Function Cancelar(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal base64 As String) As XElement
            Dim fecha As String = Now.ToString("yyyy-MM-ddTHH:mm:ss")
            Dim resp As Func(Of Integer, String, String, String, XElement) =
                Function(state, desc, rfcSol, uuids) Estructura(NsTempuri, "r", "RfcSolicitante", rfcSol, "Fecha", fecha, "UUIDs", uuids,
                                                                "NoSerieFirmante", _alm.NoCertificado, "Descripcion", desc, "state", state)
            If String.IsNullOrEmpty(usuario) OrElse String.IsNullOrEmpty(clave) Then Return resp(1, "Usuario o contraseña vacíos.", rfc, "")
            Dim doc As New XmlDocument
            doc.PreserveWhitespace = True
            Try
                doc.LoadXml(DeB64(base64))
            Catch ex As Exception
                Return resp(301, "XML de cancelación mal formado: " & ex.Message, rfc, "")
            End Try
            If doc.DocumentElement.LocalName <> "Cancelacion" OrElse doc.DocumentElement.NamespaceURI <> NsCancelacion Then Return resp(301, "El XML no es una solicitud de cancelación.", rfc, "")
            Dim nodos As XmlNodeList = doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)
            If nodos.Count = 0 Then Return resp(302, "La solicitud de cancelación no está firmada.", rfc, "")
            Dim firmado As New SignedXml(doc)
            firmado.LoadXml(CType(nodos(0), XmlElement))
            Dim valida As Boolean
            Try
                valida = firmado.CheckSignature()
            Catch ex As Exception
                valida = False
            End Try
            If Not valida Then Return resp(302, "La firma de la solicitud de cancelación no es válida.", rfc, "")
            Dim rfcEmisor As String = doc.DocumentElement.GetAttribute("RfcEmisor")

            Dim estados As New List(Of KeyValuePair(Of String, String))
            For Each n As XmlElement In doc.GetElementsByTagName("UUID", NsCancelacion)
                Dim uuid As String = n.InnerText.Trim.ToUpper
                Dim t As Timbre = _alm.BuscarTimbre(uuid)
                If t Is Nothing OrElse Not String.Equals(t.RfcEmisor, rfcEmisor, StringComparison.OrdinalIgnoreCase) Then
                    estados.Add(New KeyValuePair(Of String, String)(uuid, "205"))
                ElseIf _alm.Cancelado(uuid) Then
                    estados.Add(New KeyValuePair(Of String, String)(uuid, "202"))
                Else
                    estados.Add(New KeyValuePair(Of String, String)(uuid, "201"))
                    _alm.GuardarCancelacion(uuid, Acuse(rfcEmisor, fecha, uuid, "201"))
                End If
            Next
            If estados.Count = 0 Then Return resp(301, "La solicitud no trae UUID a cancelar.", rfcEmisor, "")
            Dim lista As String = String.Join("|", estados.Select(Function(x) x.Key & ":" & x.Value))
            Dim fallido = estados.FirstOrDefault(Function(x) x.Value = "205")
            If fallido.Key IsNot Nothing Then Return resp(205, "UUID no encontrado: " & fallido.Key, rfcEmisor, lista)
            Return resp(0, If(estados.All(Function(x) x.Value = "202"), "UUID previamente cancelado.", "UUID cancelado exitosamente."), rfcEmisor, lista)
        End Function

        ''' <summary>The cancellation acuse, signed (enveloped XML signature, RSA-SHA1) with the stand-in's key.</summary>
        Private Function Acuse(ByVal rfcEmisor As String, ByVal fecha As String, ByVal uuid As String, ByVal estatus As String) As String
            Dim doc As New XmlDocument
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
            Dim raiz As XmlElement = doc.CreateElement("Acuse", NsCancelacion)
            raiz.SetAttribute("Fecha", fecha)
            raiz.SetAttribute("RfcEmisor", rfcEmisor)
            doc.AppendChild(raiz)
            Dim folios As XmlElement = doc.CreateElement("Folios", NsCancelacion)
            folios.AppendChild(doc.CreateElement("UUID", NsCancelacion)).InnerText = uuid
            folios.AppendChild(doc.CreateElement("EstatusUUID", NsCancelacion)).InnerText = estatus
            raiz.AppendChild(folios)
            Dim firmado As New SignedXml(doc)
            firmado.SigningKey = _alm.Llave
            firmado.SignedInfo.SignatureMethod = SignedXml.XmlDsigRSASHA1Url
            Dim referencia As New Reference("")
            referencia.AddTransform(New XmlDsigEnvelopedSignatureTransform())
            referencia.DigestMethod = SignedXml.XmlDsigSHA1Url
            firmado.AddReference(referencia)
            Dim info As New KeyInfo()
            info.AddClause(New RSAKeyValue(_alm.Llave))
            firmado.KeyInfo = info
            firmado.ComputeSignature()
            raiz.AppendChild(doc.ImportNode(firmado.GetXml(), True))
            Return doc.OuterXml
        End Function
#End Region

    End Class

End Namespace
