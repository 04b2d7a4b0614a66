''' <summary>
''' Holds one CFDI document as a string and reads values out of it on demand. The text gets in
''' through LeerXML, which loads a file, or through AgregarXML, which takes a string as it is. Each
''' property rescans that string with LeerAtributoXML and returns the first matching attribute of
''' the named element, or a default, so nothing is cached. ObtenerProductos turns the Concepto
''' elements into a DataTable, and GuardarArchivoXML writes the held text to disk. LeerXML keeps its
''' errors in mensajeDeError; the other methods report through return values or exceptions.
''' </summary>
Public Class clsXML
    Private strXML As String
    Private strMensajeDeError As String

    Public Sub New()
        strXML = ""
        strMensajeDeError = ""
    End Sub

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return strMensajeDeError
        End Get
    End Property

    Public ReadOnly Property cadenaXML() As String
        Get
            Return strXML
        End Get
    End Property

    ''' <summary>
    ''' Numeric properties convert the returned string implicitly. A missing attribute gives 0 from
    ''' the "0" default, while text that is not a number makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public ReadOnly Property version() As Double
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "version", "0")
        End Get
    End Property

    ''' <summary>
    ''' Element names are compared after stripping the cfdi: and tfd: prefixes, so this reads the
    ''' first Emisor element that carries an rfc attribute.
    ''' </summary>
    Public ReadOnly Property RFCEmisor() As String
        Get
            Return LeerAtributoXML(strXML, "Emisor", "rfc", "")
        End Get
    End Property

    Public ReadOnly Property RFCReceptor() As String
        Get
            Return LeerAtributoXML(strXML, "Receptor", "rfc", "")
        End Get
    End Property

    Public ReadOnly Property serie() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "serie", "")
        End Get
    End Property

    Public ReadOnly Property regimen() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "regimen", "")
        End Get
    End Property
    ''' <summary>
    ''' LeerAtributoXML has already turned carriage returns into spaces, so removing spaces here
    ''' returns a sello that was split over lines as one unbroken string.
    ''' </summary>
    Public ReadOnly Property sello() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "sello", "").Replace(" ", "")
        End Get
    End Property

    Public ReadOnly Property UUID() As String
        Get
            Return LeerAtributoXML(strXML, "TimbreFiscalDigital", "UUID", "")
        End Get
    End Property

    Public ReadOnly Property folio() As Integer
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "folio", "0")
        End Get
    End Property
    Public ReadOnly Property fecha() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "fecha", "")
        End Get
    End Property

    Public ReadOnly Property subTotal() As Double
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "subTotal", "0")
        End Get
    End Property

    Public ReadOnly Property total() As Double
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "total", "0")
        End Get
    End Property

    Public ReadOnly Property descuento() As Double
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "descuento", "0")
        End Get
    End Property

    Public ReadOnly Property motivoDescuento() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "motivoDescuento", "")
        End Get
    End Property

    Public ReadOnly Property metodoDePago() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "metodoDePago", "")
        End Get
    End Property

    ''' <summary>
    ''' Removing spaces also removes the ones LeerAtributoXML made from carriage returns, so the
    ''' certificate comes back as one unbroken string.
    ''' </summary>
    Public ReadOnly Property certificado() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "certificado", "").Replace(vbCrLf, "").Replace(" ", "")
        End Get
    End Property
    Public ReadOnly Property noCertificado() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "noCertificado", "")
        End Get
    End Property
    Public ReadOnly Property condicionesDePago() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "condicionesDePago", "")
        End Get
    End Property
    Public ReadOnly Property noAprobacion() As Integer
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "noAprobacion", "0")
        End Get
    End Property
    Public ReadOnly Property anoAprobacion() As Integer
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "anoAprobacion", "0")
        End Get
    End Property
    Public ReadOnly Property formaDePago() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "formaDePago", "")
        End Get
    End Property

    Public ReadOnly Property TipoDeCambio() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "TipoDeCambio", "")
        End Get
    End Property
    Public ReadOnly Property Moneda() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "Moneda", "")
        End Get
    End Property
    Public ReadOnly Property LugarExpedicion() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "LugarExpedicion", "")
        End Get
    End Property
    Public ReadOnly Property NumCtaPago() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "NumCtaPago", "")
        End Get
    End Property

    ''' <summary>
    ''' Reads the first element named Impuestos that has this attribute, wherever that element
    ''' appears in the document.
    ''' </summary>
    Public ReadOnly Property totalImpuestosTrasladados() As Double
        Get
            Return LeerAtributoXML(strXML, "Impuestos", "totalImpuestosTrasladados", "0")
        End Get
    End Property

    Public ReadOnly Property tipoDeComprobante() As String
        Get
            Return LeerAtributoXML(strXML, "Comprobante", "tipoDeComprobante", "")
        End Get
    End Property

    ''' <summary>
    ''' Returns the selloSAT attribute of the TimbreFiscalDigital element.
    ''' </summary>
    Public ReadOnly Property timbreFiscal() As String
        Get
            Return LeerAtributoXML(strXML, "TimbreFiscalDigital", "selloSAT", "")
        End Get
    End Property

    Public ReadOnly Property fechaTimbreFiscal() As String
        Get
            Return LeerAtributoXML(strXML, "TimbreFiscalDigital", "FechaTimbrado", "")
        End Get
    End Property

    Public ReadOnly Property noCertificadoSAT() As String
        Get
            Return LeerAtributoXML(strXML, "TimbreFiscalDigital", "noCertificadoSAT", "")
        End Get
    End Property


    ''' <summary>
    ''' XmlDocument loads and parses the file, so a missing file or malformed XML lands in the
    ''' Catch. On failure the method returns "" and keeps any XML held before. A success does not
    ''' clear an earlier mensajeDeError.
    ''' </summary>
    Public Function LeerXML(ByVal strArchivo As String) As String
        Dim XmlDoc As New System.Xml.XmlDocument
        Try
            XmlDoc.Load(strArchivo)
            Dim b_strDoc As String = XmlDoc.InnerXml.ToString                 'Contiene el XML + stamp en UNICODE
            Dim ba_strDoc() As Byte = System.Text.Encoding.UTF8.GetBytes(b_strDoc)    'Usamos UTF8 porque es mas simple
            strXML = System.Text.Encoding.UTF8.GetString(ba_strDoc)
            LeerXML = strXML
        Catch ex As Exception
            strMensajeDeError = ex.Message
            LeerXML = ""
        End Try
        XmlDoc = Nothing
        GC.Collect()
    End Function

    ''' <summary>
    ''' Replaces the held text without checking it. Malformed XML shows up only later, as an
    ''' XmlException from a property read or from ObtenerProductos.
    ''' </summary>
    Public Sub AgregarXML(ByVal XML As String)
        strXML = XML
    End Sub

    ''' <summary> 
    ''' LeerAtributoXML 
    ''' Funcion auxiliar para leer el valor de un atributo de un nodo
    ''' </summary> 
    ''' <returns> 
    ''' Si no encuentra el atributo devuelve strValorDefault 
    ''' </returns> 
    Public Function LeerAtributoXML(ByVal strXML As String, ByVal strNodo As String, ByVal strAtributo As String, ByVal strValorDefault As String) As String
        ' Scans elements in document order and walks the attributes of each element whose name
        ' matches. The first matching attribute wins, and an element that lacks the attribute does
        ' not stop the scan. Attribute names must match exactly, including case. Example: the
        ' value "AB|C" followed by CR LF loses the pipe and the LF, the CR becomes a space, and
        ' Trim gives "ABC". The strXML parameter hides the field of the same name.
        Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xtr As New Xml.XmlTextReader(sr)

        While xtr.Read
            If xtr.NodeType = Xml.XmlNodeType.Element Then
                If xtr.Name.Replace("cfdi:", "").Replace("tfd:", "") = strNodo Then
                    If xtr.HasAttributes Then
                        Do
                            If xtr.Name = strAtributo Then
                                Dim strResultado As String = xtr.Value
                                strResultado = Replace(strResultado, "|", "")
                                strResultado = Replace(strResultado, vbLf, "")    'salto de linea
                                strResultado = Replace(strResultado, vbTab, "")   'tabulador
                                strResultado = Replace(strResultado, vbCr, " ")    'regreso a linea
                                strResultado = Replace(strResultado, vbCrLf, "")    'salto de linea
                                strResultado = Trim(strResultado)
                                Return strResultado
                            End If
                        Loop While xtr.MoveToNextAttribute
                    End If
                End If
            End If
        End While
        ' Reached only when nothing matched; a value that is found returns earlier, from inside
        ' the loop.
        LeerAtributoXML = strValorDefault
        ms = Nothing
        sr = Nothing
        xtr = Nothing
        GC.Collect()
    End Function

    Public Function ObtenerProductos() As DataTable
        ' Builds one row per Concepto element that has attributes. Attributes other than the five
        ' handled below are ignored, and any of those five that is missing stays DBNull. The
        ' Double columns convert the attribute text on assignment, so a non-numeric cantidad,
        ' valorUnitario or importe throws there.
        Dim dtProductos As New DataTable
        Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xtr As New Xml.XmlTextReader(sr)
        Dim bStaFlg As Boolean = False
        Dim fncFun As New clsFunciones
        Dim intContador As Integer = 0

        'Columnas de nuestra tabla
        dtProductos.Columns.Add("orden", Type.GetType("System.String"))
        dtProductos.Columns.Add("descripcion", Type.GetType("System.String"))
        dtProductos.Columns.Add("unidad", Type.GetType("System.String"))
        dtProductos.Columns.Add("cantidad", Type.GetType("System.Double"))
        dtProductos.Columns.Add("valorUnitario", Type.GetType("System.Double"))
        dtProductos.Columns.Add("importe", Type.GetType("System.Double"))

        While xtr.Read
            If xtr.NodeType = Xml.XmlNodeType.Element Then
                If xtr.Name.Replace("cfdi:", "").Replace("tfd:", "") = "Conceptos" Then
                    ' Example: for the elements Conceptos, Concepto, Concepto, Conceptos, the scan
                    ' stops at the second Conceptos and returns the two rows gathered so far. A
                    ' Concepto outside any Conceptos element is still read.
                    If bStaFlg Then Return dtProductos 'el XML solo tiene un nodo conceptos donde estan los products
                    bStaFlg = True
                End If

                If xtr.Name.Replace("cfdi:", "").Replace("tfd:", "") = "Concepto" Then 'aqui empiezan los productos conceptos
                    If xtr.HasAttributes Then
                        Dim drwLinea As DataRow = dtProductos.NewRow

                        Do
                            Select Case xtr.Name
                                Case "descripcion"
                                    drwLinea("descripcion") = xtr.Value
                                Case "unidad"
                                    drwLinea("unidad") = xtr.Value
                                Case "cantidad"
                                    drwLinea("cantidad") = xtr.Value
                                Case "valorUnitario"
                                    drwLinea("valorUnitario") = xtr.Value
                                Case "importe"
                                    drwLinea("importe") = xtr.Value
                            End Select
                        Loop While xtr.MoveToNextAttribute
                        ' The counter rises only for rows that are added, so llena_ceros receives
                        ' 1, 2, 3 with width 4, even when a Concepto without attributes sits
                        ' between them.
                        intContador += 1
                        drwLinea("orden") = fncFun.llena_ceros(intContador, 4)
                        dtProductos.Rows.Add(drwLinea)
                    End If
                End If
            End If
        End While
        ObtenerProductos = dtProductos
        dtProductos = Nothing
        ms = Nothing
        sr = Nothing
        xtr = Nothing
        GC.Collect()
    End Function

    Private Function EscApo(ByVal strCampo As String) As String
        Return strCampo.Replace("'", "")
    End Function


    ''' <summary> 
    ''' GuardarArchivoXML 
    ''' Funcion auxiliar para guardar el CFDI 
    ''' </summary> 
    ''' <returns> 
    ''' Devuelve exito en caso de Éxito y el mensaje de la excepcion en caso de error 
    ''' </returns> 
    Public Function GuardarArchivoXML(ByVal NombreDeArchivo As String) As String
        Dim strArchivo As IO.StreamWriter = Nothing
        Try
            ' Appends .xml to the given name, so "factura" writes factura.xml. StreamWriter
            ' overwrites an existing file, and WriteLine adds a line break after the text. The
            ' method returns exactly "exito" on success and an exception message otherwise.
            strArchivo = New IO.StreamWriter(NombreDeArchivo + ".xml")
            strArchivo.WriteLine(strXML)

            strArchivo.Flush()
            GuardarArchivoXML = "exito"
            strArchivo.Close()
            strArchivo.Dispose()
            GC.Collect()
        Catch ex As Exception
            GuardarArchivoXML = ex.Message
            If strArchivo IsNot Nothing Then
                Try
                    strArchivo.Dispose()
                Catch
                End Try
            End If
        End Try
    End Function

End Class
