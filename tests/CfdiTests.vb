Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Xml.Linq
Imports Org.BouncyCastle.Asn1.X509
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Operators
Imports Org.BouncyCastle.Math
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.X509
Imports Xunit

' A company's CSD made by the test: an RSA pair, its certificate (.cer, DER, serial made of the
' ASCII digits of its number as the SAT's are) and the password-protected key (.key, PKCS#8).
Public Class CsdPrueba
    ''' <summary>
    ''' The tests expect this RFC back from the certificate's subject and as the rfc of Emisor in
    ''' the sealed XML.
    ''' </summary>
    Public Const Rfc As String = "AAA010101AAA"
    Public Const Clave As String = "12345678a"
    ''' <summary>
    ''' The tests expect these digits back as noCertificado and as the Numero read from the .cer, so
    ''' whatever reads the certificate must turn the serial back into this text.
    ''' </summary>
    Public Const Numero As String = "30001000000300023708"
    ''' <summary>
    ''' Every instance writes into this same temp folder, so a second CsdPrueba made with the same
    ''' nombre overwrites the first one's files.
    ''' </summary>
    Public ReadOnly Carpeta As String
    Public ReadOnly RutaCer As String
    Public ReadOnly RutaKey As String

    ''' <summary>
    ''' Each call generates a new 2048-bit RSA pair, so two instances never share a key; clave is
    ''' the only password that opens the .key written here.
    ''' </summary>
    Public Sub New(ByVal nombre As String, Optional ByVal clave As String = CsdPrueba.Clave)
        Carpeta = Path.Combine(Path.GetTempPath(), "metrobill-pruebas")
        Directory.CreateDirectory(Carpeta)
        RutaCer = Path.Combine(Carpeta, nombre & ".cer")
        RutaKey = Path.Combine(Carpeta, nombre & ".key")
        Dim gen As New RsaKeyPairGenerator()
        gen.Init(New KeyGenerationParameters(New SecureRandom(), 2048))
        Dim par As AsymmetricCipherKeyPair = gen.GenerateKeyPair()
        Dim c As New X509V3CertificateGenerator()
        ' Sign 1 reads the ASCII bytes as a positive big-endian number, so the serial's bytes are
        ' exactly the bytes of the digits in Numero.
        c.SetSerialNumber(New BigInteger(1, Encoding.ASCII.GetBytes(Numero)))
        c.SetIssuerDN(New X509Name("CN=AC DE PRUEBAS"))
        c.SetSubjectDN(New X509Name("CN=EMPRESA DE PRUEBA, 2.5.4.45=" & Rfc & " / HEGT7610034S2, OU=Unidad, O=EMPRESA DE PRUEBA"))
        ' Starting a day back makes the certificate valid at once; the four-year end keeps VHasta
        ' later than now, as the wizard test checks.
        c.SetNotBefore(Date.UtcNow.AddDays(-1))
        c.SetNotAfter(Date.UtcNow.AddYears(4))
        c.SetPublicKey(par.Public)
        File.WriteAllBytes(RutaCer, c.Generate(New Asn1SignatureFactory("SHA256WITHRSA", par.Private)).GetEncoded())
        ' VB arrays take the upper bound, so this is an 8-byte salt.
        Dim sal(7) As Byte
        Dim azar As New SecureRandom()
        azar.NextBytes(sal)
        ' The key is stored as encrypted PKCS#8 with 2048 iterations; the wrong password then
        ' makes validation and sealing fail with a password message.
        File.WriteAllBytes(RutaKey, EncryptedPrivateKeyInfoFactory.CreateEncryptedPrivateKeyInfo("PBEwithSHA-1and3-keyDESEDE-CBC", clave.ToCharArray(), sal, 2048, PrivateKeyInfoFactory.CreatePrivateKeyInfo(par.Private)).GetEncoded())
    End Sub

    ''' <summary>
    ''' The file is read again on each get, so the value follows whatever is on disk at that moment.
    ''' </summary>
    Public ReadOnly Property CerBase64 As String
        Get
            Return Convert.ToBase64String(File.ReadAllBytes(RutaCer))
        End Get
    End Property

    Public ReadOnly Property KeyBase64 As String
        Get
            Return Convert.ToBase64String(File.ReadAllBytes(RutaKey))
        End Get
    End Property

    ''' <summary>
    ''' Created lazily by Principal and then kept for the whole run.
    ''' </summary>
    Private Shared _principal As CsdPrueba
    ''' <summary>One CSD for the whole run (RSA key generation is slow under Mono).</summary>
    Public Shared ReadOnly Property Principal As CsdPrueba
        Get
            ' Locking on the type keeps tests that run in parallel from each generating their own
            ' CSD.
            SyncLock GetType(CsdPrueba)
                If _principal Is Nothing Then _principal = New CsdPrueba("csd")
                Return _principal
            End SyncLock
        End Get
    End Property

    ''' <summary>An invoice of 100 + 16 IVA built and sealed the way the invoice panels do it.</summary>
    Public Function Factura(Optional ByVal clave As String = CsdPrueba.Clave) As RVCFDI.GeneraCFDI
        Dim g As New RVCFDI.GeneraCFDI
        ' With two decimals the total is written as "116.00", the text LeerXML is expected to
        ' return.
        g.Decimales = 2
        g.agregarCertificadoBase64(CerBase64)
        ' The amounts 100 and 116 must match the concept of 100 and the 16 of IVA added below, or
        ' the total would not add up.
        g.agregarComprobante("3.2", "A", "15", "2020-03-05T14:30:00", "Pago en una sola exhibición", "Contado", 100, 0, "", "1", "MXN", 116, "ingreso", "01", "Monterrey, Nuevo León", "", Nothing, Nothing, Nothing, 0)
        g.agregarEmisor(Rfc, "EMPRESA DE PRUEBA")
        g.agregarDomicilioFiscal("Principal", "10", "", "Centro", "", "", "Monterrey", "Nuevo León", "México", "64000")
        g.agregarRegimenFiscal("601")
        g.agregarReceptor("XAXX010101000", "PUBLICO EN GENERAL")
        g.agregarConcepto(1, "PIEZA", "P1", "Producto de prueba", 100, 100, "")
        g.agregarImpuestos(0, 16)
        g.agregarTraslado("IVA", 16, 16)
        ' Seals with the .key and its password; on failure MensajeError says why and the XML
        ' carries no sello.
        g.generaXMLBase64(KeyBase64, clave)
        Return g
    End Function

    ''' <summary>
    ''' Checks the seal of a CFDI with the certificate it carries: the cadena original rebuilt from
    ''' the document (every non-empty attribute value in document order, without sello, certificado,
    ''' namespaces, schemaLocation, Addenda and stamp) must verify as SHA-256 RSA.
    ''' </summary>
    Public Shared Function SelloValido(ByVal xml As String) As Boolean
        Dim doc As XDocument = XDocument.Parse(xml)
        Dim raiz As XElement = doc.Root
        Dim valores As New List(Of String)
        ' DescendantsAndSelf walks in document order, which keeps the values in the order they
        ' were sealed.
        For Each e As XElement In raiz.DescendantsAndSelf()
            ' Testing every ancestor also drops the children of Addenda and TimbreFiscalDigital,
            ' not just those elements.
            If e.AncestorsAndSelf().Any(Function(a) a.Name.LocalName = "Addenda" Or a.Name.LocalName = "TimbreFiscalDigital") Then Continue For
            For Each a As XAttribute In e.Attributes()
                If a.IsNamespaceDeclaration OrElse a.Name.LocalName = "schemaLocation" Then Continue For
                ' Only the root's sello and certificado are left out; attributes with these names
                ' on other elements stay in the chain.
                If e Is raiz AndAlso (a.Name.LocalName = "sello" OrElse a.Name.LocalName = "certificado") Then Continue For
                ' Runs of spaces collapse to one and the ends are trimmed: "  a   b " becomes "a
                ' b". Only the space character counts; tabs and line breaks are kept.
                Dim v As String = String.Join(" ", a.Value.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
                ' Values left empty are dropped, so the chain never holds an empty field between
                ' two pipes.
                If v <> "" Then valores.Add(v)
            Next
        Next
        ' For the values "3.2" and "A" the chain is "||3.2|A||".
        Dim cadena As String = "||" & String.Join("|", valores) & "||"
        ' Verification uses the certificate the document carries, not the one held by Principal.
        Dim cer As New X509Certificate2(Convert.FromBase64String(raiz.Attribute("certificado").Value))
        Dim rsa As RSACryptoServiceProvider = CType(cer.PublicKey.Key, RSACryptoServiceProvider)
        ' The chain is hashed as UTF-8, so accented values such as "exhibición" must match the
        ' signer's bytes.
        Return rsa.VerifyData(Encoding.UTF8.GetBytes(cadena), "SHA256", Convert.FromBase64String(raiz.Attribute("sello").Value))
    End Function
End Class

Public Class CfdiTests
    ''' <summary>
    ''' Only the root and its direct CFDI children are looked up in this namespace; nómina nodes are
    ''' found by local name instead.
    ''' </summary>
    Private Shared ReadOnly cfdi As XNamespace = "http://www.sat.gob.mx/cfd/3"

    ''' <summary>
    ''' Invariant culture keeps "116.00" at 116 even when a test has set the thread culture to
    ''' es-MX.
    ''' </summary>
    Friend Shared Function Num(ByVal texto As String) As Double
        Return Double.Parse(texto, Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub Factura_se_construye_sella_y_se_lee_en_el_dataset_del_pdf()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        Dim g As RVCFDI.GeneraCFDI = csd.Factura()
        ' An empty MensajeError is how GeneraCFDI reports a successful seal.
        Assert.Equal("", g.MensajeError)

        Dim raiz As XElement = XDocument.Parse(g.Xml).Root
        Assert.Equal(cfdi + "Comprobante", raiz.Name)
        ' Shows that the serial built from the digits comes back as the same text.
        Assert.Equal(CsdPrueba.Numero, raiz.@noCertificado)
        Assert.Equal(CsdPrueba.Rfc, raiz.Element(cfdi + "Emisor").@rfc)
        Assert.Equal("XAXX010101000", raiz.Element(cfdi + "Receptor").@rfc)
        Assert.Single(raiz.Element(cfdi + "Conceptos").Elements(cfdi + "Concepto"))
        Assert.Equal(116D, Num(raiz.@total))
        Assert.Equal(16D, Num(raiz.Element(cfdi + "Impuestos").@totalImpuestosTrasladados))
        Assert.True(CsdPrueba.SelloValido(g.Xml))

        ' Written as the panels write it, then read back for the printed form.
        g.escribirXML(g.Xml, csd.Carpeta, "factura.xml")
        Using pdf As New GeneraPDF.GeneraPDF
            pdf.Leer_XML(Path.Combine(csd.Carpeta, "factura.xml"))
            Assert.Equal("", pdf._MensajeError)
            Dim ds As DataSet = pdf._Archivo_dataset
            Assert.Equal(116D, CDbl(ds.Tables("Comprobante").Rows(0)("total")))
            Assert.Equal(CsdPrueba.Rfc, ds.Tables("Emisor").Rows(0)("rfc"))
            Assert.Equal("Monterrey", ds.Tables("Emisor").Rows(0)("municipio"))
            Assert.Equal(1, ds.Tables("Conceptos").Rows.Count)
            ' The printed form is expected to carry the IVA amount of 16 in its TimbreFiscal
            ' table.
            Assert.Equal(16D, CDbl(ds.Tables("TimbreFiscal").Rows(0)("importeIVATrasladado")))
        End Using
    End Sub

    <Fact>
    Public Sub Recibo_de_nomina_se_construye_y_sella()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        Dim n As New RVCFDI.GeneraCFDI
        n.agregarCertificadoBase64(csd.CerBase64)
        ' Subtotal 10500 less 2000 of deductions gives the total of 8500; 10500 is the 10000 of
        ' perceptions plus the 500 of other payments.
        n.agregarComprobante("3.2", "N", "7", "2026-12-15T10:00:00", "Pago en una sola exhibición", "", 10500, 2000, "", "1", "MXN", 8500, "egreso", "NA", "64000", "", Nothing, Nothing, Nothing, 0)
        n.agregarEmisor(CsdPrueba.Rfc, "EMPRESA DE PRUEBA")
        n.agregarRegimenFiscal("601")
        n.agregarReceptor("XEXX010101000", "EMPLEADO DE PRUEBA")
        n.agregarConcepto(1, "ACT", "", "Pago de nómina", 10500, 10500, "")
        n.agregarImpuestos(0, 0)
        n._agregadoNomina12 = True
        n.agregarNomina12("1.2", "O", "2026-12-15", "2026-12-01", "2026-12-15", "15", "10000", "2000", "500")
        n.agregarNominaEmisor12("", "B5510768108", CsdPrueba.Rfc)
        n.agregarNominaReceptor12("XEXX010101HNEXXXA4", "12345678901", "2020-01-01", "P100W", "01", "No", "01", "02", "001", "Ventas", "Vendedor", "1", "04", "", "", "500", "520", "NLE")
        n.agregarNominaPercepciones12("10000", "", "", "8000", "2000")
        n.agregarNominaPercepcionesPercepcion12("001", "001", "Sueldo", "8000", "2000")
        ' 800 plus 1200 equals the two deductions added below and the 2000 of the comprobante.
        n.agregarNominaDeducciones12("800", "1200")
        n.agregarNominaDeduccionesDeduccion12("002", "002", "ISR", "1200")
        n.agregarNominaDeduccionesDeduccion12("001", "001", "IMSS", "800")
        n.agregarNominaOtrosPagosOtroPago12("002", "002", "Subsidio", "500")
        n.agregarNominaOtrosPagosOtroPagoSubsidioAlEmpleo12("500")
        n.generaXMLBase64(csd.KeyBase64, CsdPrueba.Clave)
        Assert.Equal("", n.MensajeError)

        Dim raiz As XElement = XDocument.Parse(n.Xml).Root
        ' Matching by local name ignores the nómina namespace; Single throws if there is no Nomina
        ' node or more than one.
        Dim nomina As XElement = raiz.Descendants().Single(Function(e) e.Name.LocalName = "Nomina")
        Assert.Equal("1.2", nomina.@Version)
        Assert.Equal(10000D, Num(nomina.@TotalPercepciones))
        Assert.Equal(2000D, Num(nomina.@TotalDeducciones))
        Assert.Equal(2, nomina.Descendants().Count(Function(e) e.Name.LocalName = "Deduccion"))
        Assert.Equal(8500D, Num(raiz.@total))
        Assert.True(CsdPrueba.SelloValido(n.Xml))
    End Sub

    ' What the company wizard checks (clsEvlaFen.validar_certificado_y_llave and LeerCertificado):
    ' number, validity and RFC of the .cer; a wrong password and a key of another certificate fail.
    <Fact>
    Public Sub Certificado_y_llave_se_leen_y_se_validan_juntos()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        Dim evla As New clsEvlaFen
        ' The row's columns are the fields the company wizard shows from the .cer.
        Dim fila As DataRow = evla.LeerCertificado(csd.RutaCer)
        Assert.Equal(CsdPrueba.Numero, fila("Numero"))
        Assert.Equal(CsdPrueba.Rfc, fila("RFC"))
        Assert.Equal(csd.CerBase64, fila("Certificado"))
        Assert.True(CDate(fila("VHasta")) > Date.Now)

        ' MensajeDeError is passed as the assertion message, so a failure shows the reason.
        Assert.True(evla.validar_certificado_y_llave(csd.RutaCer, csd.RutaKey, CsdPrueba.Clave), evla.MensajeDeError)

        Assert.False(evla.validar_certificado_y_llave(csd.RutaCer, csd.RutaKey, "otra clave"))
        Assert.Contains("contraseña", evla.MensajeDeError)

        ' This key opens with "otra", so the check can only fail because it does not match the
        ' certificate.
        Dim otro As New CsdPrueba("otro", "otra")
        Assert.False(evla.validar_certificado_y_llave(csd.RutaCer, otro.RutaKey, "otra"))
        Assert.Contains("no corresponde", evla.MensajeDeError)
    End Sub

    ' Nothing is sealed while the comprobante lacks what the schema asks, or the key does not open.
    <Fact>
    Public Sub No_se_sella_un_comprobante_incompleto_ni_con_clave_erronea()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        Dim m As New RVCFDI.GeneraCFDI
        m.agregarCertificadoBase64(csd.CerBase64)
        ' metodoDePago and the receptor's rfc are empty here; the test expects both to be reported
        ' before any sealing.
        m.agregarComprobante("3.2", "A", "1", "2020-01-01T00:00:00", "Pago", "", 10, 0, "", "1", "MXN", 10, "ingreso", "", "", "", Nothing, Nothing, Nothing, 0)
        m.agregarEmisor(CsdPrueba.Rfc, "X")
        m.agregarReceptor("", "Y")
        m.agregarConcepto(1, "x", "", "d", 10, 10, "")
        m.generaXMLBase64(csd.KeyBase64, CsdPrueba.Clave)
        Assert.Contains("metodoDePago", m.MensajeError)
        Assert.Contains(m.Esquema.Errores.Mensajes, Function(t) t.Contains("rfc"))
        ' Concatenating "" turns a Nothing Xml into "", so Contains does not throw.
        Assert.False((m.Xml & "").Contains("sello="))

        ' A wrong password for a complete invoice, so the only error can come from opening the
        ' key.
        Dim w As RVCFDI.GeneraCFDI = csd.Factura("malaclave")
        Assert.Contains("contraseña", w.MensajeError)
        Assert.False((w.Xml & "").Contains("sello="))
    End Sub

    ' clsLeerXML.LeerXML (the XML import and the upgrade's re-reading of stored CFDIs).
    <Fact>
    Public Sub LeerXML_lee_un_cfdi_en_su_dataset()
        Dim g As RVCFDI.GeneraCFDI = CsdPrueba.Principal.Factura()
        Using lector As New clsLeerXML
            Dim ds As DataSet = lector.LeerXML(g.Xml)
            Assert.Equal("", lector.MensajeDeError)
            ' The dataset holds the value as text, which is why it is compared with "116.00" and
            ' not with a number.
            Assert.Equal("116.00", ds.Tables("Comprobante").Rows(0)("total"))
            Assert.Equal(CsdPrueba.Rfc, ds.Tables("Emisor").Rows(0)("rfc"))
            Assert.Equal("Producto de prueba", ds.Tables("Concepto").Rows(0)("descripcion"))
            ' A column of the schema that this XML lacks is there all the same.
            Assert.True(ds.Tables("Comprobante").Columns.Contains("NumCtaPago"))
        End Using
        Using lector As New clsLeerXML
            ' A path that does not exist gives a message in MensajeDeError instead of an
            ' exception.
            lector.LeerXML("/no/existe.xml")
            Assert.Equal("No existe la ruta del XML proporcionado.", lector.MensajeDeError)
        End Using
        ' Given a path, the complements are looked for in the file's contents.
        Dim ruta As String = Path.GetTempFileName()
        Try
            ' The document has no TrasladosLocales element, only the ImpuestosLocales complement,
            ' yet the table is expected.
            File.WriteAllText(ruta, "<cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" xmlns:implocal=""http://www.sat.gob.mx/implocal"" total=""1""><cfdi:Complemento><implocal:ImpuestosLocales version=""1.0"" TotaldeRetenciones=""0"" TotaldeTraslados=""0""/></cfdi:Complemento></cfdi:Comprobante>")
            Using lector As New clsLeerXML
                Assert.True(lector.LeerXML(ruta).Tables.Contains("TrasladosLocales"))
            End Using
        Finally
            File.Delete(ruta)
        End Try
    End Sub
End Class
