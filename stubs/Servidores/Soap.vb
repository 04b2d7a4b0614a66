' Stand-in support: reading a SOAP 1.1 document/literal request and writing its answer, the way the
' program's proxies (System.Web.Services SoapHttpClientProtocol, ParameterStyle Wrapped) send and read
' them. Replaces nothing by itself; every service of this folder uses it.
Imports System.Xml
Imports System.Xml.Serialization

Namespace Servidores

    ''' <summary>
    ''' A parsed request: the operation element of the body (its children are the parameters, by
    ''' name) and the SOAP header, if any.
    ''' </summary>
    Public Class Peticion
        Public Shared ReadOnly NsSoap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

        Public Operacion As String = ""
        Public Accion As String = ""
        Public Cuerpo As XElement
        Public Encabezado As XElement

        Public Shared Function Leer(ByVal texto As String, ByVal accion As String) As Peticion
            Dim doc As XDocument = XDocument.Parse(texto)
            Dim p As New Peticion
            p.Accion = If(accion, "").Trim(""""c)
            p.Encabezado = doc.Root.Element(NsSoap + "Header")
            Dim body As XElement = doc.Root.Element(NsSoap + "Body")
            If body Is Nothing Then Throw New Exception("La petición no trae soap:Body.")
            p.Cuerpo = body.Elements().FirstOrDefault()
            If p.Cuerpo Is Nothing Then Throw New Exception("El soap:Body está vacío.")
            p.Operacion = p.Cuerpo.Name.LocalName
            Return p
        End Function

        ''' <summary>A string parameter; Nothing when it was not sent.</summary>
        Public Function Texto(ByVal nombre As String) As String
            Dim e As XElement = Cuerpo.Elements().FirstOrDefault(Function(x) x.Name.LocalName = nombre)
            If e Is Nothing Then Return Nothing
            Return e.Value
        End Function

        Public Function Entero(ByVal nombre As String) As Integer
            Dim t As String = Texto(nombre)
            If String.IsNullOrEmpty(t) Then Return 0
            Return XmlConvert.ToInt32(t)
        End Function

        ''' <summary>A value of the SOAP header block named bloque (e.g. AuthSoapHd/strRfc).</summary>
        Public Function DatoEncabezado(ByVal bloque As String, ByVal nombre As String) As String
            If Encabezado Is Nothing Then Return Nothing
            Dim b As XElement = Encabezado.Elements().FirstOrDefault(Function(x) x.Name.LocalName = bloque)
            If b Is Nothing Then Return Nothing
            Dim e As XElement = b.Elements().FirstOrDefault(Function(x) x.Name.LocalName = nombre)
            Return If(e Is Nothing, Nothing, e.Value)
        End Function
    End Class

    ''' <summary>
    ''' Builds the answers: &lt;OpResponse xmlns=ns&gt;&lt;OpResult&gt;fields&lt;/OpResult&gt;&lt;/OpResponse&gt;.
    ''' Fields go as name/value pairs: String (Nothing leaves the element out), Integer, Boolean,
    ''' Byte() (base64), DataTable (schema and diffgram, as XmlSerializer writes it), XElement (as is).
    ''' </summary>
    Public Module Soap
        Public ReadOnly NsTempuri As XNamespace = "http://tempuri.org/"

        Public Function Estructura(ByVal ns As XNamespace, ByVal nombre As String, ByVal ParamArray campos() As Object) As XElement
            Dim e As New XElement(ns + nombre)
            For i As Integer = 0 To campos.Length - 2 Step 2
                Dim c As XElement = Campo(ns, CStr(campos(i)), campos(i + 1))
                If c IsNot Nothing Then e.Add(c)
            Next
            Return e
        End Function

        Public Function Campo(ByVal ns As XNamespace, ByVal nombre As String, ByVal valor As Object) As XElement
            If valor Is Nothing Then Return Nothing
            Dim e As New XElement(ns + nombre)
            If TypeOf valor Is String Then
                e.Value = CStr(valor)
            ElseIf TypeOf valor Is Boolean Then
                e.Value = XmlConvert.ToString(CBool(valor))
            ElseIf TypeOf valor Is Integer Then
                e.Value = XmlConvert.ToString(CInt(valor))
            ElseIf TypeOf valor Is Byte() Then
                e.Value = Convert.ToBase64String(CType(valor, Byte()))
            ElseIf TypeOf valor Is DataTable Then
                ' Written inside a wrapper, as XmlSerializer does, then moved into the field element.
                Dim sb As New System.Text.StringBuilder
                Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
                    w.WriteStartElement("w")
                    CType(valor, IXmlSerializable).WriteXml(w)
                    w.WriteEndElement()
                End Using
                e.Add(XElement.Parse(sb.ToString).Nodes())
            ElseIf TypeOf valor Is XElement Then
                e = CType(valor, XElement)
                e.Name = ns + nombre
            ElseIf TypeOf valor Is IEnumerable(Of XElement) Then
                e.Add(CType(valor, IEnumerable(Of XElement)))
            Else
                e.Value = valor.ToString
            End If
            Return e
        End Function

        ''' <summary>The envelope of a wrapped answer to operacion holding resultado as OperacionResult.</summary>
        Public Function Respuesta(ByVal operacion As String, ByVal resultado As XElement, Optional ByVal ns As XNamespace = Nothing) As String
            If ns Is Nothing Then ns = NsTempuri
            resultado.Name = ns + (operacion & "Result")
            Dim sobre As New XElement(Peticion.NsSoap + "Envelope",
                                      New XAttribute(XNamespace.Xmlns + "soap", Peticion.NsSoap.NamespaceName),
                                      New XAttribute(XNamespace.Xmlns + "xsi", "http://www.w3.org/2001/XMLSchema-instance"),
                                      New XAttribute(XNamespace.Xmlns + "xsd", "http://www.w3.org/2001/XMLSchema"),
                                      New XElement(Peticion.NsSoap + "Body", New XElement(ns + (operacion & "Response"), resultado)))
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & sobre.ToString(SaveOptions.DisableFormatting)
        End Function

        ''' <summary>A SOAP 1.1 fault; the proxy raises it as a SoapException with this text.</summary>
        Public Function Falla(ByVal mensaje As String, Optional ByVal codigo As String = "soap:Server") As String
            Dim sobre As New XElement(Peticion.NsSoap + "Envelope",
                                      New XAttribute(XNamespace.Xmlns + "soap", Peticion.NsSoap.NamespaceName),
                                      New XElement(Peticion.NsSoap + "Body",
                                                   New XElement(Peticion.NsSoap + "Fault",
                                                                New XElement("faultcode", codigo),
                                                                New XElement("faultstring", mensaje))))
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & sobre.ToString(SaveOptions.DisableFormatting)
        End Function

        Public Function B64(ByVal texto As String) As String
            Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(If(texto, "")))
        End Function

        Public Function DeB64(ByVal texto As String) As String
            Dim bytes As Byte() = Convert.FromBase64String(If(texto, ""))
            Dim s As String = System.Text.Encoding.UTF8.GetString(bytes)
            If s.Length > 0 AndAlso s(0) = ChrW(&HFEFF) Then s = s.Substring(1)
            Return s
        End Function
    End Module

End Namespace
