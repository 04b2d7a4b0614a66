Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Xml
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security

Namespace RVCancelacion

    ''' <summary>
    ''' The request to cancel a stamped CFDI, as the SAT's cancellation service takes it: a Cancelacion
    ''' element (RfcEmisor, Fecha, Folios/UUID) with an enveloped XML signature (RSA-SHA1) made with the
    ''' company's CSD, whose certificate goes in the KeyInfo. Errors go to MensajeDeError.
    ''' </summary>
    Public Class Cancelacion

        ''' <summary>
        ''' Namespace shared by Cancelacion, Folios and UUID. Each element is created with this
        ''' namespace and no prefix, so the root declares it as the default namespace and the
        ''' children inherit it without redeclaring it.
        ''' </summary>
        Private Const NS_CANCELACION As String = "http://cancelacfd.sat.gob.mx"
        ''' <summary>
        ''' Holds only the last failure. Every call to crearXMLCancelacionArchivo resets it, so an
        ''' empty value after the call means the file was written.
        ''' </summary>
        Private _mensajeDeError As String = ""

        Public ReadOnly Property MensajeDeError As String
            Get
                Return _mensajeDeError
            End Get
        End Property

        ''' <summary>
        ''' Writes to rutaArchivo the signed request that cancels uuid, signed with the certificate and
        ''' key files of the company (the key opened with clave). The issuer RFC is the certificate's.
        ''' </summary>
        Public Sub crearXMLCancelacionArchivo(ByVal archivoCertificado As String, ByVal archivoLlave As String, ByVal clave As String, ByVal uuid As String, ByVal rutaArchivo As String)
            ' Cleared first so a failure from an earlier call cannot be mistaken for one from this
            ' call.
            _mensajeDeError = ""
            Try
                ' The checks run in a fixed order: certificate, then key, then the match between
                ' them. Each step stops at the first error and copies that class's own message, so
                ' the file is never written with a key that does not sign for the embedded
                ' certificate.
                Dim cer As New RVCertificados.Certificado
                cer.cargarCertificado(archivoCertificado)
                If cer.MensajeDeError <> "" Then
                    _mensajeDeError = cer.MensajeDeError
                    Exit Sub
                End If
                Dim llave As New RVCertificados.LlavePrivada(archivoLlave, clave)
                If llave.MensajeDeError <> "" Then
                    _mensajeDeError = llave.MensajeDeError
                    Exit Sub
                End If
                ' This match check also guarantees the cast below: corresponde returns False
                ' unless the key is an RsaPrivateCrtKeyParameters.
                cer.cargarLlavePrivada(llave)
                If cer.MensajeDeError <> "" Then
                    _mensajeDeError = cer.MensajeDeError
                    Exit Sub
                End If
                ' The UUID is checked only after both files load, so a bad file is reported before
                ' a missing UUID. A UUID made only of spaces counts as missing.
                If uuid Is Nothing OrElse uuid.Trim() = "" Then
                    _mensajeDeError = "No se indicó el UUID del comprobante a cancelar."
                    Exit Sub
                End If

                Dim doc As New XmlDocument()
                ' With PreserveWhitespace off, Save would indent the output. Those added
                ' whitespace nodes would change the canonical form and break the digest when the
                ' file is read back.
                doc.PreserveWhitespace = True
                doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
                Dim raiz As XmlElement = doc.CreateElement("Cancelacion", NS_CANCELACION)
                ' These declarations sit on the root, so they are part of the canonical form and
                ' are covered by the signature.
                raiz.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
                raiz.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
                ' Local clock, with no fraction of a second and no time zone.
                raiz.SetAttribute("Fecha", Now.ToString("yyyy-MM-ddTHH:mm:ss"))
                ' If the subject has no uniqueIdentifier, this is "". Nothing here stops it from
                ' being written empty.
                raiz.SetAttribute("RfcEmisor", cer.RFC)
                doc.AppendChild(raiz)
                Dim folios As XmlElement = doc.CreateElement("Folios", NS_CANCELACION)
                Dim nodoUUID As XmlElement = doc.CreateElement("UUID", NS_CANCELACION)
                ' Trimmed and upper-cased, so " ab12-cd " becomes "AB12-CD". Each request carries
                ' exactly one UUID.
                nodoUUID.InnerText = uuid.Trim().ToUpper()
                folios.AppendChild(nodoUUID)
                raiz.AppendChild(folios)

                Dim rsa As RSA = RSA.Create()
                rsa.ImportParameters(DotNetUtilities.ToRSAParameters(CType(llave.Llave, RsaPrivateCrtKeyParameters)))
                Dim firmado As New SignedXml(doc)
                firmado.SigningKey = rsa
                firmado.SignedInfo.CanonicalizationMethod = SignedXml.XmlDsigC14NTransformUrl
                firmado.SignedInfo.SignatureMethod = SignedXml.XmlDsigRSASHA1Url
                ' An empty URI references the whole document. The enveloped transform leaves the
                ' Signature element out of the digest, which is why it can be appended after
                ' signing.
                Dim referencia As New Reference("")
                referencia.AddTransform(New XmlDsigEnvelopedSignatureTransform())
                referencia.DigestMethod = SignedXml.XmlDsigSHA1Url
                firmado.AddReference(referencia)
                Dim x509 As New X509Certificate2(cer.Bytes)
                Dim datosX509 As New KeyInfoX509Data(x509)
                ' The issuer name and serial go into the KeyInfo alongside the certificate itself.
                datosX509.AddIssuerSerial(x509.Issuer, x509.SerialNumber)
                Dim info As New KeyInfo()
                info.AddClause(datosX509)
                firmado.KeyInfo = info
                ' The signature is computed before the Signature element exists in doc; appending
                ' it afterwards does not change the digest.
                firmado.ComputeSignature()
                ' GetXml builds the element outside doc, so it must be imported. It ends up as the
                ' last child of Cancelacion, after Folios.
                raiz.AppendChild(doc.ImportNode(firmado.GetXml(), True))

                ' Writes UTF-8 without a BOM, matching the declaration, and overwrites any
                ' existing file.
                Using escritor As New StreamWriter(rutaArchivo, False, New UTF8Encoding(False))
                    doc.Save(escritor)
                End Using
            Catch ex As Exception
                ' Any exception, such as from the path or the crypto calls, becomes the message
                ' instead of propagating.
                _mensajeDeError = "Error al crear la solicitud de cancelación. " & ex.Message
            End Try
        End Sub

    End Class

End Namespace
