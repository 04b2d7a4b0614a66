Imports System.Globalization
Imports System.Text
Imports System.Xml

Namespace Contabilidad

    ''' <summary>
    ''' Answer of every Contabilidad call: _mensajeInterno is empty on success; _xml carries the
    ''' document when one is generated.
    ''' </summary>
    Public Class RespuestaInterna
        Public _mensajeInterno As String = ""
        Public _xml As String = ""
    End Class

    ''' <summary>
    ''' SAT electronic accounting (Contabilidad Electrónica 1.3): chart of accounts
    ''' (CatalogoCuentas), trial balance (BalanzaComprobacion) and journal entries
    ''' (PolizasPeriodo). Agregar_* build the document part by part, the Sella*/Sellar* methods
    ''' seal it with the company's CSD (SHA-256 RSA of the cadena original, Base64) and the
    ''' Generar*/Genear* methods return its XML.
    ''' </summary>
    Public Class Contabilidad

        ''' <summary>
        ''' Namespace root for every document: Documento appends the schema name, so the balance
        ''' namespace is this value followed by BalanzaComprobacion.
        ''' </summary>
        Private Const Base As String = "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/"
        Private Const XSI As String = "http://www.w3.org/2001/XMLSchema-instance"

        ''' <summary>
        ''' Set by CargarClave, where Nothing is stored as an empty string.
        ''' </summary>
        Private _clave As String = ""
        ''' <summary>
        ''' The three documents are independent; each Agregar_* header call replaces its own
        ''' document with a fresh one.
        ''' </summary>
        Private _catalogo As XmlDocument
        Private _balanza As XmlDocument
        Private _polizas As XmlDocument
        ''' <summary>
        ''' _poliza and _transaccion are cursors into _polizas. Agregar_Transaccion appends under
        ''' the last Poliza, and Detalle appends under the last Transaccion.
        ''' </summary>
        Private _poliza As XmlElement
        Private _transaccion As XmlElement

        ''' <summary>
        ''' Takes the key the program opens the library with; False when none is given.
        ''' </summary>
        Public Function CargarClave(ByVal clave As String) As Boolean
            _clave = If(clave, "")
            ' Whitespace-only keys count as given, because only the exact empty string returns
            ' False.
            Return _clave <> ""
        End Function

#Region "Catálogo de cuentas"
        Public Function Agregar_Catalogo(ByVal rfc As String, ByVal mes As String, ByVal anio As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            ' Periodo validates RFC, month and year. On failure the previous catalog document, if
            ' any, is kept unchanged.
            res._mensajeInterno = Periodo(rfc, mes, anio)
            If res._mensajeInterno = "" Then _catalogo = Documento("catalogocuentas", "CatalogoCuentas", "Catalogo", rfc, mes, anio)
            Return res
        End Function

        ''' <summary>
        ''' One account: natur 1 deudora (D), 2 acreedora (A).
        ''' </summary>
        Public Function Agregar_CtasCatalogo(ByVal numCta As String, ByVal desc As String, ByVal codAgrup As String, ByVal subCtaDe As String, ByVal nivel As Integer, ByVal natur As Integer) As RespuestaInterna
            Dim res As New RespuestaInterna
            If _catalogo Is Nothing Then
                res._mensajeInterno = "No se ha agregado la cabecera del catálogo."
            ElseIf codAgrup.Trim = "" Or numCta.Trim = "" Or desc.Trim = "" Then
                res._mensajeInterno = "La cuenta requiere código agrupador, número y descripción."
            ElseIf nivel < 1 Then
                res._mensajeInterno = "El nivel de la cuenta " & numCta & " debe ser 1 o mayor."
            Else
                ' Any natur other than 2 (0, 1, 3...) is written as "D". An empty subCtaDe is left
                ' out by Atributos, which makes it optional.
                Hijo(_catalogo.DocumentElement, "Ctas", "CodAgrup", codAgrup, "NumCta", numCta, "Desc", desc, "SubCtaDe", subCtaDe, "Nivel", nivel.ToString, "Natur", If(natur = 2, "A", "D"))
            End If
            Return res
        End Function

        Public Function SellaXmlCatalogos(ByVal certificadoBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String) As RespuestaInterna
            Return Sellar(_catalogo, certificadoBase64, llaveBase64, claveLlave)
        End Function

        Public Function GenerarXmlCatalogos() As RespuestaInterna
            ' Generar refuses a catalog whose header has no Ctas child yet.
            Return Generar(_catalogo, "Ctas")
        End Function
#End Region

#Region "Balanza de comprobación"
        ''' <summary>
        ''' tipoEnvio 1 normal (N), 2 complementaria (C); fechaMod is the last change of the
        ''' accounts (yyyy-MM-dd), required for a complementary balance.
        ''' </summary>
        Public Function Agregar_Balanza(ByVal rfc As String, ByVal mes As String, ByVal anio As String, ByVal tipoEnvio As Integer, ByVal fechaMod As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            res._mensajeInterno = Periodo(rfc, mes, anio)
            ' The date is only demanded for tipoEnvio 2. A normal balance still carries
            ' FechaModBal when one is passed, because Atributos keeps any non-empty value. The
            ' date is written as given (trimmed), not reformatted.
            If res._mensajeInterno = "" And tipoEnvio = 2 And If(fechaMod, "") = "" Then res._mensajeInterno = "La balanza complementaria requiere la fecha de modificación."
            If res._mensajeInterno = "" Then
                _balanza = Documento("BCE", "BalanzaComprobacion", "Balanza", rfc, mes, anio)
                ' Any tipoEnvio other than 2 becomes "N".
                Atributos(_balanza.DocumentElement, "TipoEnvio", If(tipoEnvio = 2, "C", "N"), "FechaModBal", fechaMod)
            End If
            Return res
        End Function

        Public Function Agregar_CtasBalanza(ByVal numCta As String, ByVal debe As Double, ByVal haber As Double, ByVal saldoIni As Double, ByVal saldoFin As Double) As RespuestaInterna
            Dim res As New RespuestaInterna
            If _balanza Is Nothing Then
                res._mensajeInterno = "No se ha agregado la cabecera de la balanza."
            ElseIf numCta.Trim = "" Then
                res._mensajeInterno = "La cuenta de la balanza no tiene número."
            Else
                ' Amounts come in as Doubles, so Importe never returns empty here: a zero Debe is
                ' still written as Debe="0.00".
                Hijo(_balanza.DocumentElement, "Ctas", "NumCta", numCta, "SaldoIni", Importe(saldoIni), "Debe", Importe(debe), "Haber", Importe(haber), "SaldoFin", Importe(saldoFin))
            End If
            Return res
        End Function

        Public Function SellarBalanza(ByVal certificadoBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String) As RespuestaInterna
            Return Sellar(_balanza, certificadoBase64, llaveBase64, claveLlave)
        End Function

        Public Function GenerarXmlBalanza() As RespuestaInterna
            Return Generar(_balanza, "Ctas")
        End Function
#End Region

#Region "Pólizas"
        ''' <summary>
        ''' tipoSolicitud 1 AF, 2 CO, 3 DE, 4 FC. AF and FC need the order number, DE and CO the
        ''' procedure number.
        ''' </summary>
        Public Function Agregar_Polizas(ByVal rfc As String, ByVal mes As String, ByVal anio As String, ByVal tipoSolicitud As Integer, ByVal numOrden As String, ByVal numTramite As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            ' Choose is 1-based. Out-of-range values fall back to 1, so tipoSolicitud 7 is treated
            ' as "AF" and then needs numOrden.
            Dim tipo As String = Choose(If(tipoSolicitud >= 1 And tipoSolicitud <= 4, tipoSolicitud, 1), "AF", "CO", "DE", "FC")
            res._mensajeInterno = Periodo(rfc, mes, anio)
            If res._mensajeInterno = "" Then
                ' tipo holds one value, so at most one of these two checks can set a message.
                If (tipo = "AF" Or tipo = "FC") And If(numOrden, "").Trim = "" Then res._mensajeInterno = "El tipo de solicitud " & tipo & " requiere el número de orden."
                If (tipo = "DE" Or tipo = "CO") And If(numTramite, "").Trim = "" Then res._mensajeInterno = "El tipo de solicitud " & tipo & " requiere el número de trámite."
            End If
            If res._mensajeInterno = "" Then
                _polizas = Documento("PLZ", "PolizasPeriodo", "Polizas", rfc, mes, anio)
                ' Only the number that matches the request type is written. The other receives ""
                ' and is dropped, so passing both never puts both in the XML.
                Atributos(_polizas.DocumentElement, "TipoSolicitud", tipo, "NumOrden", If(tipo = "AF" Or tipo = "FC", numOrden, ""), "NumTramite", If(tipo = "DE" Or tipo = "CO", numTramite, ""))
                ' Clearing the cursors stops later pólizas or details from attaching to nodes of
                ' the replaced document.
                _poliza = Nothing
                _transaccion = Nothing
            End If
            Return res
        End Function

        Public Function Agregar_Poliza(ByVal numUnIdenPol As String, ByVal fecha As String, ByVal concepto As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            If _polizas Is Nothing Then
                res._mensajeInterno = "No se ha agregado la cabecera de las pólizas."
            Else
                ' The returned element becomes the target of the following Agregar_Transaccion
                ' calls. Fecha_ turns the date into yyyy-MM-dd where it can.
                _poliza = Hijo(_polizas.DocumentElement, "Poliza", "NumUnIdenPol", numUnIdenPol, "Fecha", Fecha_(fecha), "Concepto", concepto)
                ' Resetting the cursor keeps vouchers and payments of this póliza from landing in
                ' the previous póliza's last transaction.
                _transaccion = Nothing
            End If
            Return res
        End Function

        Public Function Agregar_Transaccion(ByVal numCta As String, ByVal desCta As String, ByVal concepto As String, ByVal debe As Double, ByVal haber As Double) As RespuestaInterna
            Dim res As New RespuestaInterna
            If _poliza Is Nothing Then
                res._mensajeInterno = "La transacción no tiene una póliza a la cual agregarse."
            Else
                ' Each new transaction becomes the parent that the Agregar_Comp*, Cheque,
                ' Transferencia and OtrMetodoPago calls attach to.
                _transaccion = Hijo(_poliza, "Transaccion", "NumCta", numCta, "DesCta", desCta, "Concepto", concepto, "Debe", Importe(debe), "Haber", Importe(haber))
            End If
            Return res
        End Function

        Public Function Agregar_CompNal(ByVal uuid As String, ByVal rfc As String, ByVal montoTotal As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            ' Monetary strings go through Importe: "1500" becomes "1500.00", and an empty amount
            ' drops the attribute.
            Return Detalle("CompNal", "UUID_CFDI", uuid, "RFC", rfc, "MontoTotal", Importe(montoTotal), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function Agregar_CompNalOtr(ByVal serie As String, ByVal numFol As String, ByVal rfc As String, ByVal montoTotal As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            Return Detalle("CompNalOtr", "CFD_CBB_Serie", serie, "CFD_CBB_NumFol", numFol, "RFC", rfc, "MontoTotal", Importe(montoTotal), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function Agregar_CompExt(ByVal numFactExt As String, ByVal taxID As String, ByVal montoTotal As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            Return Detalle("CompExt", "NumFactExt", numFactExt, "TaxID", taxID, "MontoTotal", Importe(montoTotal), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function Agregar_Cheque(ByVal num As String, ByVal banEmisNal As String, ByVal banEmisExt As String, ByVal ctaOri As String, ByVal fecha As String, ByVal benef As String, ByVal rfc As String, ByVal monto As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            Return Detalle("Cheque", "Num", num, "BanEmisNal", banEmisNal, "BanEmisExt", banEmisExt, "CtaOri", ctaOri, "Fecha", Fecha_(fecha), "Benef", benef, "RFC", rfc, "Monto", Importe(monto), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function Agregar_Transferencia(ByVal ctaOri As String, ByVal bancoOriNal As String, ByVal bancoOriExt As String, ByVal ctaDest As String, ByVal bancoDestNal As String, ByVal bancoDestExt As String, ByVal fecha As String, ByVal benef As String, ByVal rfc As String, ByVal monto As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            Return Detalle("Transferencia", "CtaOri", ctaOri, "BancoOriNal", bancoOriNal, "BancoOriExt", bancoOriExt, "CtaDest", ctaDest, "BancoDestNal", bancoDestNal, "BancoDestExt", bancoDestExt, "Fecha", Fecha_(fecha), "Benef", benef, "RFC", rfc, "Monto", Importe(monto), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function Agregar_OtrMetodoPago(ByVal metPagoPol As String, ByVal fecha As String, ByVal benef As String, ByVal rfc As String, ByVal monto As String, ByVal moneda As String, ByVal tipCamb As String) As RespuestaInterna
            Return Detalle("OtrMetodoPago", "MetPagoPol", metPagoPol, "Fecha", Fecha_(fecha), "Benef", benef, "RFC", rfc, "Monto", Importe(monto), "Moneda", moneda, "TipCamb", tipCamb)
        End Function

        Public Function SellarXmlPolizas(ByVal certificadoBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String) As RespuestaInterna
            Return Sellar(_polizas, certificadoBase64, llaveBase64, claveLlave)
        End Function

        Public Function GenearXmlPolizas() As RespuestaInterna
            ' Refuses a document whose header has no Poliza element yet.
            Return Generar(_polizas, "Poliza")
        End Function

        ' Payment and voucher details hang from the last transaction.
        Private Function Detalle(ByVal nodo As String, ByVal ParamArray pares As String()) As RespuestaInterna
            Dim res As New RespuestaInterna
            If _transaccion Is Nothing Then
                ' nodo serves both as the element name and in the message, so an orphaned Cheque
                ' reports "El nodo Cheque ...".
                res._mensajeInterno = "El nodo " & nodo & " no tiene una transacción a la cual agregarse."
            Else
                Hijo(_transaccion, nodo, pares)
            End If
            Return res
        End Function
#End Region

#Region "Documento"
        Private Shared Function Periodo(ByVal rfc As String, ByVal mes As String, ByVal anio As String) As String
            rfc = If(rfc, "").Trim
            ' The RFC must be 12 or 13 characters after trimming. The message shows the trimmed
            ' value.
            If rfc.Length < 12 Or rfc.Length > 13 Then Return "El RFC '" & rfc & "' no es válido."
            Dim m As Integer
            ' Accepts months 1 through 13. TryParse also rejects null or non-numeric text such as
            ' "ene".
            If Not Integer.TryParse(mes, m) OrElse m < 1 OrElse m > 13 Then Return "El mes '" & mes & "' no es válido."
            Dim a As Integer
            ' Years outside 2015–2099 are refused with the text exactly as received.
            If Not Integer.TryParse(anio, a) OrElse a < 2015 OrElse a > 2099 Then Return "El año '" & anio & "' no es válido."
            Return ""
        End Function

        Private Shared Function Documento(ByVal prefijo As String, ByVal esquema As String, ByVal raiz As String, ByVal rfc As String, ByVal mes As String, ByVal anio As String) As XmlDocument
            Dim doc As New XmlDocument
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
            ' The root takes the prefix and the namespace of its schema, and Hijo copies both to
            ' every descendant.
            Dim el As XmlElement = doc.CreateElement(prefijo, raiz, Base & esquema)
            doc.AppendChild(el)
            el.SetAttribute("xmlns:" & prefijo, Base & esquema)
            el.SetAttribute("xmlns:xsi", XSI)
            ' xsi:schemaLocation pairs the namespace with its XSD. For esquema BalanzaComprobacion
            ' that is the namespace, a space, and the namespace followed by
            ' /BalanzaComprobacion_1_3.xsd.
            el.SetAttribute("schemaLocation", XSI, Base & esquema & " " & Base & esquema & "/" & esquema & "_1_3.xsd")
            ' Periodo has already validated mes, so CInt cannot fail. Formatting with "00" turns
            ' "7" into "07" and leaves "13" as is. The RFC is upper-cased.
            Atributos(el, "Version", "1.3", "RFC", rfc.Trim.ToUpper, "Mes", CInt(mes).ToString("00"), "Anio", anio.Trim)
            Return doc
        End Function

        Private Shared Function Hijo(ByVal padre As XmlElement, ByVal nombre As String, ByVal ParamArray pares As String()) As XmlElement
            ' Creating the child with the parent's prefix and namespace keeps every node in the
            ' document namespace. Generar depends on this when it searches for "prefix:nodo".
            Dim el As XmlElement = padre.OwnerDocument.CreateElement(padre.Prefix, nombre, padre.NamespaceURI)
            Atributos(el, pares)
            padre.AppendChild(el)
            Return el
        End Function

        ' Name/value pairs; empty values are left out (optional attributes).
        Private Shared Sub Atributos(ByVal el As XmlElement, ByVal ParamArray pares As String())
            ' The pairs are read two at a time. With an odd count the trailing name has no value
            ' and is skipped: for five entries i takes only 0 and 2.
            For i As Integer = 0 To pares.Length - 2 Step 2
                Dim valor As String = If(pares(i + 1), "").Trim
                ' Null and whitespace values are trimmed to "" and omitted. An attribute set again
                ' with a non-empty value overwrites the earlier one.
                If valor <> "" Then el.SetAttribute(pares(i), valor)
            Next
        End Sub

        Private Shared Function Importe(ByVal valor As Object) As String
            Dim d As Double
            If TypeOf valor Is String Then
                ' An empty or blank string returns "", which Atributos then omits, so string
                ' amounts are optional.
                If CStr(valor).Trim = "" Then Return ""
                ' The invariant culture is tried first, so "1234.5" parses everywhere. Text it
                ' cannot read goes to CDbl, which applies the current culture's rules.
                If Not Double.TryParse(CStr(valor), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then d = CDbl(valor)
            Else
                d = CDbl(valor)
            End If
            ' Fixed two decimals with a dot: 1234.5 gives "1234.50" and 3 gives "3.00".
            Return d.ToString("0.00", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Fecha_(ByVal fecha As String) As String
            Dim d As Date
            ' A date already in yyyy-MM-dd is returned trimmed, without reformatting.
            If Date.TryParseExact(If(fecha, "").Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return fecha.Trim
            ' Other dates that the current culture can read are rewritten as yyyy-MM-dd. Text that
            ' cannot be read is returned unchanged, and Nothing becomes "".
            If Date.TryParse(fecha, d) Then Return d.ToString("yyyy-MM-dd")
            Return If(fecha, "")
        End Function

        Private Shared Function Generar(ByVal doc As XmlDocument, ByVal nodo As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            If doc Is Nothing Then
                res._mensajeInterno = "No se ha agregado la cabecera del documento."
            ElseIf doc.DocumentElement.GetElementsByTagName(doc.DocumentElement.Prefix & ":" & nodo).Count = 0 Then
                res._mensajeInterno = "El documento no tiene ningún nodo " & nodo & "."
            Else
                Using sw As New System.IO.StringWriter
                    ' Indent gives readable output. The declaration comes from the StringWriter,
                    ' though, whose encoding is UTF-16.
                    Using xw As XmlWriter = XmlWriter.Create(sw, New XmlWriterSettings With {.Indent = True, .Encoding = New UTF8Encoding(False)})
                        doc.Save(xw)
                    End Using
                    ' The declaration is rewritten so the returned text declares UTF-8 instead of
                    ' the StringWriter's UTF-16.
                    res._xml = sw.ToString.Replace("encoding=""utf-16""", "encoding=""UTF-8""")
                End Using
            End If
            Return res
        End Function
#End Region

#Region "Sello"
        ''' <summary>
        ''' Cadena original: every attribute of every node in document order, except the seal and
        ''' certificate ones, whitespace-normalised, joined by "|" and enclosed in "||".
        ''' </summary>
        Private Shared Function CadenaOriginal(ByVal doc As XmlDocument) As String
            Dim cadena As New StringBuilder("|")
            For Each el As XmlElement In doc.SelectNodes("//*")
                For Each a As XmlAttribute In el.Attributes
                    ' Namespace declarations and xsi:schemaLocation are left out of the chain.
                    If a.Prefix = "xmlns" Or a.Name = "xmlns" Or a.NamespaceURI = XSI Then Continue For
                    ' The seal attributes are excluded, so sealing an already sealed document
                    ' produces the same chain again.
                    If a.Name = "Sello" Or a.Name = "noCertificado" Or a.Name = "Certificado" Then Continue For
                    ' Runs of spaces, tabs and line breaks collapse to a single space: "Caja
                    ' general" becomes "Caja general". Attributes appear in the order they were
                    ' set.
                    cadena.Append("|").Append(String.Join(" ", a.Value.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)))
                Next
            Next
            ' Together with the initial "|" and the one before each value, a root with Version
            ' 1.3, Mes 01 and Anio 2020 yields "||1.3|<RFC>|01|2020||".
            Return cadena.Append("||").ToString
        End Function

        Private Shared Function Sellar(ByVal doc As XmlDocument, ByVal certificadoBase64 As String, ByVal llaveBase64 As String, ByVal claveLlave As String) As RespuestaInterna
            Dim res As New RespuestaInterna
            If doc Is Nothing Then
                res._mensajeInterno = "No se ha agregado la cabecera del documento a sellar."
                Return res
            End If
            ' The company's certificate and key are read and used as for a CFDI (RVCertificados).
            Dim certificado As New RVCertificados.Certificado
            Dim llave As New RVCertificados.LlavePrivada
            Try
                ' Convert.FromBase64String raises FormatException on malformed Base64, which is
                ' the only exception caught here.
                certificado.cargarBytes(Convert.FromBase64String(If(certificadoBase64, "")))
                llave.cargarBytes(Convert.FromBase64String(If(llaveBase64, "")), claveLlave)
            Catch ex As FormatException
                res._mensajeInterno = "No se pudo sellar el documento con el certificado y la llave de la empresa: " & ex.Message
                Return res
            End Try
            Dim sello As String = ""
            ' A seal is computed only when neither the certificate nor the key reported an error.
            ' Otherwise sello stays "" and both messages are concatenated below.
            If certificado.MensajeDeError = "" And llave.MensajeDeError = "" Then sello = llave.sellar(CadenaOriginal(doc), "SHA-256withRSA")
            If sello = "" Then
                res._mensajeInterno = "No se pudo sellar el documento con el certificado y la llave de la empresa: " & certificado.MensajeDeError & llave.MensajeDeError
                Return res
            End If
            Dim raiz As XmlElement = doc.DocumentElement
            ' The seal attributes are added after the chain is computed. SetAttribute replaces
            ' them on a second sealing, and any Agregar_* call made afterwards changes the
            ' document without re-sealing it.
            raiz.SetAttribute("Sello", sello)
            raiz.SetAttribute("noCertificado", certificado.NoSerie)
            raiz.SetAttribute("Certificado", certificado.exportarB64())
            Return res
        End Function

#End Region

    End Class

End Namespace
