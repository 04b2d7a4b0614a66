' Stand-in for the PDF operations of the stamping web service (src/Timbrado/Service1.vb: GeneraPdfCfdi,
' GenerarPdfCfdi -> StructPDF {Archivo, Descripcion, Estado}). Builds a plain one-page text PDF from the
' CFDI it is sent (issuer, receiver, serie/folio, date, concepts, totals, stamp); a renderer gets a plain
' stand-in.
Imports System.IO

Namespace Servidores

    Public Module Pdf

        Public Function StructPDF(ByVal xmlBase64 As String, ByVal observacion As String) As XElement
            Dim comp As XElement
            Try
                comp = XDocument.Parse(DeB64(xmlBase64)).Root
            Catch ex As Exception
                Return Estructura(NsTempuri, "r", "Descripcion", "XML mal formado: " & ex.Message, "Estado", 1)
            End Try
            If comp.Name.LocalName <> "Comprobante" Then Return Estructura(NsTempuri, "r", "Descripcion", "El XML no es un comprobante.", "Estado", 1)
            Return Estructura(NsTempuri, "r", "Archivo", DeCfdi(comp, observacion), "Descripcion", "PDF generado.", "Estado", 0)
        End Function

        ''' <summary>The lines of the printed CFDI.</summary>
        Public Function DeCfdi(ByVal comp As XElement, ByVal observacion As String) As Byte()
            Dim a As Func(Of XElement, String, String) = AddressOf ServicioTimbrado.Atr
            Dim hijo As Func(Of XElement, String, XElement) = Function(e, n) If(e Is Nothing, Nothing, e.Elements().FirstOrDefault(Function(x) x.Name.LocalName = n))
            Dim emisor As XElement = hijo(comp, "Emisor"), receptor As XElement = hijo(comp, "Receptor")
            Dim lineas As New List(Of String) From {
                "COMPROBANTE FISCAL DIGITAL " & a(comp, "tipoDeComprobante").ToUpper,
                "Serie " & a(comp, "serie") & "  Folio " & a(comp, "folio") & "  Fecha " & a(comp, "fecha"),
                "",
                "Emisor: " & a(emisor, "nombre") & "  RFC " & a(emisor, "rfc"),
                "Receptor: " & a(receptor, "nombre") & "  RFC " & a(receptor, "rfc"),
                "",
                "Cantidad  Unidad  Descripcion  Valor unitario  Importe"}
            Dim conceptos As XElement = hijo(comp, "Conceptos")
            If conceptos IsNot Nothing Then
                For Each c As XElement In conceptos.Elements()
                    lineas.Add(a(c, "cantidad") & "  " & a(c, "unidad") & "  " & a(c, "descripcion") & "  " & a(c, "valorUnitario") & "  " & a(c, "importe"))
                Next
            End If
            lineas.Add("")
            lineas.Add("Subtotal " & a(comp, "subTotal") & "   Total " & a(comp, "total") & " " & a(comp, "Moneda"))
            lineas.Add("Forma de pago: " & a(comp, "formaDePago") & "   Metodo de pago: " & a(comp, "metodoDePago"))
            Dim tfd As XElement = comp.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = "TimbreFiscalDigital")
            If tfd IsNot Nothing Then
                lineas.Add("")
                lineas.Add("Folio fiscal (UUID): " & a(tfd, "UUID"))
                lineas.Add("Fecha de certificacion: " & a(tfd, "FechaTimbrado") & "   Certificado SAT: " & a(tfd, "noCertificadoSAT"))
            Else
                lineas.Add("")
                lineas.Add("Comprobante sin timbrar")
            End If
            If Not String.IsNullOrEmpty(observacion) Then
                lineas.Add("")
                lineas.Add("Observaciones: " & observacion)
            End If
            Return Documento(lineas)
        End Function

        ''' <summary>A one-page PDF (Letter, Helvetica 9, WinAnsi) with one text line per entry; long lines are cut in pieces.</summary>
        Public Function Documento(ByVal lineas As IEnumerable(Of String)) As Byte()
            Dim texto As New Text.StringBuilder("BT /F1 9 Tf 40 750 Td 12 TL" & vbLf)
            For Each l As String In lineas
                Dim resto As String = If(l, "")
                Do
                    Dim pedazo As String = If(resto.Length > 110, resto.Substring(0, 110), resto)
                    resto = resto.Substring(pedazo.Length)
                    texto.Append("(" & pedazo.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Loop While resto.Length > 0
            Next
            texto.Append("ET")
            Dim latin As Text.Encoding = Text.Encoding.GetEncoding(1252)
            Dim contenido As Byte() = latin.GetBytes(texto.ToString)
            Dim objetos As String() = {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Using ms As New MemoryStream
                Dim escribir As Action(Of String) = Sub(s) ms.Write(latin.GetBytes(s), 0, latin.GetByteCount(s))
                Dim posiciones As New List(Of Long)
                escribir("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objetos.Length - 1
                    posiciones.Add(ms.Position)
                    escribir((i + 1).ToString & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
                Next
                posiciones.Add(ms.Position)
                escribir("5 0 obj" & vbLf & "<< /Length " & contenido.Length.ToString & " >>" & vbLf & "stream" & vbLf)
                ms.Write(contenido, 0, contenido.Length)
                escribir(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                Dim xref As Long = ms.Position
                escribir("xref" & vbLf & "0 6" & vbLf & "0000000000 65535 f " & vbLf)
                For Each p As Long In posiciones
                    escribir(p.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                escribir("trailer" & vbLf & "<< /Size 6 /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref.ToString & vbLf & "%%EOF" & vbLf)
                Return ms.ToArray()
            End Using
        End Function
    End Module

End Namespace
