Imports System.Globalization
Imports System.IO
Imports System.Xml

Namespace GeneraPDF

    ''' <summary>
    ''' Printed form of a CFDI. Leer_XML reads the CFDI (3.2 or 3.3, stamped or not) into
    ''' _Archivo_dataset, one table per part (Comprobante, Emisor, Regimen, Expedido, Receptor,
    ''' Conceptos, Impuestos, TimbreFiscal, local taxes and complements). The agregar_* methods add
    ''' what the XML does not carry (observations, contacts, carta porte, constructor, expenses);
    ''' those tables survive a later Leer_XML. configurar_dataset_maestro completes the dataset
    ''' (logo, QR, flags) for the Crystal report, which genera_PDF exports and
    ''' Imprimiendo_genera_PDF prints.
    ''' </summary>
    Public Class GeneraPDF
        Implements IDisposable

        ''' <summary>
        ''' Dataset named CFDI that the report binds to. The constructor builds every table once, so
        ''' all table names used in this class exist for the object's life. Callers may edit its
        ''' tables directly between reading and configuring. Dispose sets it to Nothing, so the
        ''' instance is unusable afterwards.
        ''' </summary>
        Public _Archivo_dataset As DataSet
        ''' <summary>
        ''' Error channel: public methods catch exceptions and store the message here instead of
        ''' throwing. Leer_XML, genera_PDF, Imprimiendo_genera_PDF and Imprimir_Ticket clear it
        ''' first. guardar_archivo_xml, AgregarXML and configurar_dataset_maestro do not clear it,
        ''' so an older message stays until one of those clears it.
        ''' </summary>
        Private _strMensajeError As String = ""
        ''' <summary>
        ''' Path of an image file. It is read only inside configurar_dataset_maestro, and only while
        ''' imagenLogo is still empty, so set it before the first configuration.
        ''' </summary>
        Private _strLogo As String = ""
        ''' <summary>
        ''' Set by the property or, when still empty, by agregar_informacionAdicional. It is copied
        ''' to Comprobante.paginaWeb on every configuration.
        ''' </summary>
        Private _strPaginaWeb As String = ""
        ''' <summary>
        ''' Copied to numeroDecimales for the report. The ticket formats amounts as "N" plus this
        ''' value: with 2 the format is "N2".
        ''' </summary>
        Private _intDecimales As Integer = 2
        Private _blnGratuito As Boolean = False
        ''' <summary>
        ''' Path of the last file read without error. Leer_XML sets it only after LeerDocumento
        ''' finishes. configuraDatasetMaestro compares against it to decide whether to read again.
        ''' </summary>
        Private _strRutaXML As String = ""
        ''' <summary>
        ''' UUID of the stamp. It is emptied at the start of each read, so it stays empty for an
        ''' unstamped CFDI. TextoQR puts it into the QR text.
        ''' </summary>
        Private _strUUID As String = ""

        ' Tables that come from the XML; Leer_XML empties them before reading.
        Private Shared ReadOnly TablasXML As String() = {"Comprobante", "Emisor", "Regimen", "Expedido", "Receptor", "Conceptos", "Impuestos", "TimbreFiscal", "TrasladosLocales", "RetencionesLocales", "Aerolineas", "TuristaPasajeroExtranjero", "CFDIRegistro", "Divisas", "ConsumoDeCombustibles", "LeyendasFiscales"}
        ''' <summary>
        ''' Address attribute names in their 3.2 spelling. They are added to Emisor, Expedido and
        ''' Receptor, so the 3.2 DomicilioFiscal, ExpedidoEn and Domicilio attributes land in
        ''' typed-as-text columns.
        ''' </summary>
        Private Shared ReadOnly Domicilio As String() = {"calle", "noExterior", "noInterior", "colonia", "localidad", "referencia", "municipio", "estado", "pais", "codigoPostal"}

        Public Sub New()
            ' The schema below is built once. Column names follow the 3.2 spelling.
            ' DataColumnCollection lookups fall back to a case-insensitive match, so a 3.3
            ' attribute such as SubTotal still fills subTotal.
            _Archivo_dataset = New DataSet("CFDI")
            ' Suffixes pick the column type (see AgregarColumnas): subTotal:D becomes a Double
            ' column, imagenLogo:B a byte array. The last six columns are not CFDI attributes;
            ' configurar_dataset_maestro fills them.
            Tabla("Comprobante", "version", "serie", "folio", "fecha", "sello", "formaDePago", "noCertificado", "certificado", "condicionesDePago", "subTotal:D", "descuento:D", "motivoDescuento", "TipoCambio", "Moneda", "total:D", "tipoDeComprobante", "metodoDePago", "LugarExpedicion", "NumCtaPago", "Confirmacion", "totalImpuestosTrasladados:D", "totalImpuestosRetenidos:D", "imagenLogo:B", "imagenQrCode:B", "numeroDecimales:I", "gratuito:L", "cancelado:L", "paginaWeb")
            Tabla("Emisor", "rfc", "nombre")
            AgregarColumnas(_Archivo_dataset.Tables("Emisor"), Domicilio)
            ' Single-column table. LeerDocumento fills it from either the 3.3 Emisor attribute or
            ' the 3.2 RegimenFiscal elements, one row per regime.
            Tabla("Regimen", "Regimen")
            Tabla("Expedido")
            AgregarColumnas(_Archivo_dataset.Tables("Expedido"), Domicilio)
            Tabla("Receptor", "rfc", "nombre", "UsoCFDI", "ResidenciaFiscal", "NumRegIdTrib")
            AgregarColumnas(_Archivo_dataset.Tables("Receptor"), Domicilio)
            ' importeConcepto receives the concept's Importe through Alias_. cantidad stays text,
            ' so the printed quantity is the XML text unchanged.
            Tabla("Conceptos", "ClaveProdServ", "noIdentificacion", "cantidad", "ClaveUnidad", "unidad", "descripcion", "valorUnitario:D", "importeConcepto:D", "descuento:D", "CuentaPredial")
            ' tipo is 1 for traslado and 2 for retención, set by LeerDocumento. tasa receives 3.3
            ' TasaOCuota through Alias_. A 3.3 Base attribute gets its own text column, added by
            ' Copiar on first use.
            Tabla("Impuestos", "impuesto", "tipo:I", "TipoFactor", "tasa", "importeImpuesto:D")
            ' cadenaoriginal is built by CadenaTimbre, and importeIVATrasladado is the IVA sum
            ' computed after the scan. Neither comes straight from an attribute.
            Tabla("TimbreFiscal", "version", "UUID", "FechaTimbrado", "RfcProvCertif", "selloCFD", "noCertificadoSAT", "selloSAT", "cadenaoriginal", "importeIVATrasladado:D")
            Tabla("TrasladosLocales", "ImpLocTrasladado", "TasadeTraslado", "Importe:D")
            Tabla("RetencionesLocales", "ImpLocRetenido", "TasadeRetencion", "Importe:D")
            ' Complement tables start without columns. Copiar adds one text column per attribute
            ' name as it meets them. Rows.Clear in later reads keeps those columns.
            For Each nombre As String In {"Aerolineas", "TuristaPasajeroExtranjero", "CFDIRegistro", "Divisas", "ConsumoDeCombustibles", "LeyendasFiscales"}
                Tabla(nombre)
            Next
            ' Extra data for the report that the XML lacks. It is not in TablasXML, so reading
            ' another XML leaves it as it is.
            Tabla("Observaciones", "Observacion", "nombreComercial", "curp", "eslogan", "telefonoEmisor", "correoEmisor", "telefonoReceptor", "correoReceptor", "banco", "Leyenda", "paginaWeb", "tipoDocumento", "leyendaPagare", "propina:D", "opcion:L")
            ' The single row is created here because agregar_informacionAdicional and
            ' Imprimir_Ticket always use Rows(0). Its fields stay DBNull until filled.
            _Archivo_dataset.Tables("Observaciones").Rows.Add()
            ' CartaPorte, CartaPorteDetalle, Constructor, Gastos and ArchivoXML are not in
            ' TablasXML either. They survive Leer_XML and are filled only by the agregar_* methods
            ' and AgregarXML.
            Tabla("CartaPorte", "rfc", "nombre", "domicilio", "telefono", "servicio", "fraccion", "clase", "cuota", "valorDeclarado", "operador", "sicofi", "destino", "observacion")
            Tabla("CartaPorteDetalle", "numero", "embalaje", "contenido", "peso", "metrosCubicos", "pesoEstimado")
            Tabla("Constructor", "numeroContrato", "numeroObra", "ubicacionObra", "nombreObra", "inicioContrato:F", "terminoContrato:F", "inicioEstimacion:F", "terminoEstimacion:F", "fechaContrato:F", "amortizacion:D", "nombre1", "puesto1", "nombre2", "puesto2", "nombre3", "puesto3", "nombre4", "puesto4", "totalObra:D", "anticipo:D")
            Tabla("Gastos", "descripcion", "monto:D")
            Tabla("ArchivoXML", "ruta", "contenido")
        End Sub

#Region "Propiedades"
        ''' <summary>
        ''' Callers must read this after each call, because the public methods do not throw.
        ''' </summary>
        Public ReadOnly Property _MensajeError As String
            Get
                Return _strMensajeError
            End Get
        End Property

        Public ReadOnly Property _UUID As String
            Get
                Return _strUUID
            End Get
        End Property

        ''' <summary>
        ''' Read only while configuring, and only while Comprobante.imagenLogo is still DBNull.
        ''' Changing it after the logo was loaded has no effect on that row.
        ''' </summary>
        Public Property _Logo_PDF As String
            Get
                Return _strLogo
            End Get
            Set(value As String)
                _strLogo = value
            End Set
        End Property

        Public Property _Pagina_web_PDF As String
            Get
                Return _strPaginaWeb
            End Get
            Set(value As String)
                _strPaginaWeb = value
            End Set
        End Property

        ''' <summary>
        ''' Applied again on every configuration call, so a change takes effect on the next
        ''' configurar_dataset_maestro.
        ''' </summary>
        Public Property _Numero_Decimales As Integer
            Get
                Return _intDecimales
            End Get
            Set(value As Integer)
                _intDecimales = value
            End Set
        End Property

        Public Property _Gratuito As Boolean
            Get
                Return _blnGratuito
            End Get
            Set(value As Boolean)
                _blnGratuito = value
            End Set
        End Property
#End Region

#Region "Lectura del XML"
        ''' <summary>
        ''' Writes the XML text to a file (UTF-8 without BOM). Errors end in _MensajeError.
        ''' </summary>
        Public Sub guardar_archivo_xml(ByVal strXML As String, ByVal rutaArchivo As String)
            Try
                ' UTF8Encoding(False) writes no byte-order mark. WriteAllText replaces any
                ' existing file at that path.
                File.WriteAllText(rutaArchivo, strXML, New System.Text.UTF8Encoding(False))
            Catch ex As Exception
                _strMensajeError = "Error al guardar el XML: " & ex.Message
            End Try
        End Sub

        ''' <summary>
        ''' Reads a CFDI file into the XML tables of _Archivo_dataset.
        ''' </summary>
        Public Sub Leer_XML(ByVal rutaXML As String)
            ' Cleared first, so after the call an empty message means this read succeeded.
            _strMensajeError = ""
            Try
                Dim doc As New XmlDocument
                ' A missing file or malformed XML throws here, before any table is touched.
                doc.Load(rutaXML)
                ' LeerDocumento clears the XML tables before checking the root. A file that loads
                ' as XML but is not a CFDI therefore leaves those tables empty, with the old path
                ' still in _strRutaXML.
                LeerDocumento(doc)
                ' Reached only when parsing finished, so configuraDatasetMaestro will re-read a
                ' file whose earlier read failed.
                _strRutaXML = rutaXML
            Catch ex As Exception
                _strMensajeError = "Error al leer el XML: " & ex.Message
            End Try
        End Sub

        Private Sub LeerDocumento(ByVal doc As XmlDocument)
            ' Only rows are removed: columns Copiar added for earlier files remain, empty for this
            ' one.
            For Each nombre As String In TablasXML
                _Archivo_dataset.Tables(nombre).Rows.Clear()
            Next
            _strUUID = ""
            Dim comp As XmlElement = doc.DocumentElement
            ' Compared by LocalName, so any prefix or namespace on Comprobante (such as cfdi:) is
            ' accepted.
            If comp Is Nothing OrElse comp.LocalName <> "Comprobante" Then Throw New Exception("El archivo no es un CFDI.")
            ' The row is kept in filaComp so the comprobante-level tax totals can be written into
            ' it later in the scan.
            Dim filaComp As DataRow = Fila("Comprobante", comp)

            ' GetElementsByTagName("*") yields every descendant element in document order, so the
            ' scan is flat. The parent checks below decide which occurrences belong to the
            ' comprobante. For example, a 3.3 Concepto's own Impuestos has Concepto as parent and
            ' is skipped.
            For Each el As XmlElement In comp.GetElementsByTagName("*")
                Select Case el.LocalName
                    Case "Emisor"
                        ' Only the direct child. An element named Emisor deeper inside a
                        ' complement does not create a second row.
                        If el.ParentNode Is comp Then
                            Dim fEmisor As DataRow = Fila("Emisor", el)
                            ' 3.3 keeps the regime as an Emisor attribute. 3.2 uses RegimenFiscal
                            ' child elements, handled below.
                            If el.HasAttribute("RegimenFiscal") Then _Archivo_dataset.Tables("Regimen").Rows.Add(el.GetAttribute("RegimenFiscal"))
                        End If
                    Case "DomicilioFiscal"
                        ' The 3.2 address is merged into the existing Emisor row. Emisor precedes
                        ' its child in document order, so the row already exists.
                        If _Archivo_dataset.Tables("Emisor").Rows.Count > 0 Then Copiar(_Archivo_dataset.Tables("Emisor").Rows(0), el)
                    Case "RegimenFiscal"
                        ' Each 3.2 RegimenFiscal element adds one row from its Regimen attribute.
                        _Archivo_dataset.Tables("Regimen").Rows.Add(el.GetAttribute("Regimen"))
                    Case "ExpedidoEn"
                        Fila("Expedido", el)
                    Case "Receptor"
                        If el.ParentNode Is comp Then Fila("Receptor", el)
                    Case "Domicilio"
                        ' Only a Domicilio under Receptor is merged into the Receptor row. Any
                        ' other Domicilio element is ignored.
                        If el.ParentNode.LocalName = "Receptor" AndAlso _Archivo_dataset.Tables("Receptor").Rows.Count > 0 Then Copiar(_Archivo_dataset.Tables("Receptor").Rows(0), el)
                    Case "Concepto"
                        ' Path Comprobante/Conceptos/Concepto. Elements named Concepto at other
                        ' depths are skipped.
                        If el.ParentNode.ParentNode Is comp Then Fila("Conceptos", el)
                    Case "Impuestos"
                        If el.ParentNode Is comp Then
                            ' Atributo finds the real spelling: totalImpuestosTrasladados in 3.2,
                            ' TotalImpuestosTrasladados in 3.3. A missing attribute gives "",
                            ' which Numero turns into DBNull.
                            filaComp("totalImpuestosTrasladados") = Numero(el.GetAttribute(Atributo(el, "totalImpuestosTrasladados")))
                            filaComp("totalImpuestosRetenidos") = Numero(el.GetAttribute(Atributo(el, "totalImpuestosRetenidos")))
                        End If
                    Case "Traslado", "Retencion"
                        ' Only the comprobante's own taxes, not the per-concept ones of CFDI 3.3.
                        If el.ParentNode.ParentNode.ParentNode Is comp Then
                            Dim f As DataRow = Fila("Impuestos", el)
                            ' The IVA sum below filters on this value.
                            f("tipo") = If(el.LocalName = "Traslado", 1, 2)
                        End If
                    Case "TrasladosLocales"
                        ' Each local-tax element becomes one row wherever it sits in the tree.
                        Fila("TrasladosLocales", el)
                    Case "RetencionesLocales"
                        Fila("RetencionesLocales", el)
                    Case "TimbreFiscalDigital"
                        Dim t As DataRow = Fila("TimbreFiscal", el)
                        ' Read from the row after Copiar, so it holds the UUID attribute text.
                        _strUUID = t("UUID").ToString
                        t("cadenaoriginal") = CadenaTimbre(el)
                    Case "Aerolineas"
                        Fila("Aerolineas", el)
                    Case "TuristaPasajeroExtranjero"
                        Fila("TuristaPasajeroExtranjero", el)
                    Case "CFDIRegistroFiscal"
                        Fila("CFDIRegistro", el)
                    Case "Divisas"
                        Fila("Divisas", el)
                    Case "ConsumoDeCombustibles"
                        Fila("ConsumoDeCombustibles", el)
                    Case "Leyenda"
                        ' Only Leyenda elements inside LeyendasFiscales. The stamp's Leyenda
                        ' attribute is unrelated and goes through Alias_ instead.
                        If el.ParentNode.LocalName = "LeyendasFiscales" Then Fila("LeyendasFiscales", el)
                End Select
            Next

            ' IVA trasladado for the printed totals (IVA in 3.2, 002 in 3.3).
            Dim iva As Double = 0
            ' Only traslados (tipo 1). Example: 3.3 traslados 002 with 160.00 and 003 with 40.00
            ' give iva = 160.00.
            For Each f As DataRow In _Archivo_dataset.Tables("Impuestos").Select("tipo = 1")
                If f("impuesto").ToString.ToUpper = "IVA" Or f("impuesto").ToString = "002" Then
                    ' Skips a tax whose Importe was missing or not numeric.
                    If Not IsDBNull(f("importeImpuesto")) Then iva += CDbl(f("importeImpuesto"))
                End If
            Next
            ' An unstamped CFDI gets an empty stamp row, so the IVA total, the report and the
            ' ticket can always use Rows(0).
            If _Archivo_dataset.Tables("TimbreFiscal").Rows.Count = 0 Then _Archivo_dataset.Tables("TimbreFiscal").Rows.Add()
            _Archivo_dataset.Tables("TimbreFiscal").Rows(0)("importeIVATrasladado") = iva
            ' Placeholder rows keep TextoQR and Imprimir_Ticket, which read Receptor Rows(0) and
            ' Regimen Rows(0)(0), from failing on documents without them.
            If _Archivo_dataset.Tables("Receptor").Rows.Count = 0 Then _Archivo_dataset.Tables("Receptor").Rows.Add()
            If _Archivo_dataset.Tables("Regimen").Rows.Count = 0 Then _Archivo_dataset.Tables("Regimen").Rows.Add("")
        End Sub

        ''' <summary>
        ''' Cadena original del complemento de certificación digital del SAT.
        ''' </summary>
        Private Function CadenaTimbre(ByVal el As XmlElement) As String
            Dim campos As String()
            ' A 1.1 stamp spells its attribute Version, so this lowercase lookup is empty there
            ' and the else branch applies to every version other than 1.0.
            If el.GetAttribute("version") = "1.0" Then
                campos = {"version", "UUID", "FechaTimbrado", "selloCFD", "noCertificadoSAT"}
            Else
                campos = {"Version", "UUID", "FechaTimbrado", "RfcProvCertif", "Leyenda", "SelloCFD", "NoCertificadoSAT"}
            End If
            ' Starts with one bar, and each present field adds a bar before itself, so the result
            ' reads "||1.0|UUID|...||". Attributes that are absent are skipped without leaving an
            ' empty field.
            Dim cadena As String = "|"
            For Each c As String In campos
                If el.HasAttribute(c) Then cadena &= "|" & el.GetAttribute(c)
            Next
            Return cadena & "||"
        End Function

        ' Attribute name as written (3.2 lower-case or 3.3 capitalised).
        Private Function Atributo(ByVal el As XmlElement, ByVal nombre As String) As String
            ' Case-insensitive comparison on the local name. It returns the qualified name as
            ' written, so GetAttribute finds it.
            For Each a As XmlAttribute In el.Attributes
                If String.Compare(a.LocalName, nombre, True) = 0 Then Return a.Name
            Next
            ' Fallback when no match is found. GetAttribute then returns "".
            Return nombre
        End Function

        Private Function Fila(ByVal tabla As String, ByVal el As XmlElement) As DataRow
            Dim f As DataRow = _Archivo_dataset.Tables(tabla).NewRow
            ' Copiar fills the detached row, and it is then added. The row is returned so callers
            ' can set derived columns such as tipo or cadenaoriginal.
            Copiar(f, el)
            _Archivo_dataset.Tables(tabla).Rows.Add(f)
            Return f
        End Function

        ''' <summary>
        ''' Copies the attributes of an element into a row. Known names go to their column whatever
        ''' the case or CFDI version; other attributes get a text column of their own.
        ''' </summary>
        Private Sub Copiar(ByVal f As DataRow, ByVal el As XmlElement)
            Dim t As DataTable = f.Table
            For Each a As XmlAttribute In el.Attributes
                ' Namespace declarations and xsi attributes such as schemaLocation are skipped, so
                ' they never become columns.
                If a.Prefix = "xmlns" Or a.Name = "xmlns" Or a.Prefix = "xsi" Then Continue For
                ' The prefix is dropped and known 3.3 names are mapped to 3.2 columns.
                Dim col As String = Alias_(t.TableName, a.LocalName)
                ' Unknown names become text columns. The lookup is case-insensitive, so Total
                ' finds total instead of adding a column.
                If Not t.Columns.Contains(col) Then t.Columns.Add(col, GetType(String))
                If t.Columns(col).DataType Is GetType(String) Then
                    f(col) = a.Value
                ElseIf a.Value <> "" Then
                    ' Typed columns get the parsed number. An empty value leaves the column as it
                    ' was, which is DBNull on a new row.
                    f(col) = Numero(a.Value)
                End If
            Next
        End Sub

        Private Shared Function Alias_(ByVal tabla As String, ByVal atributo As String) As String
            ' The key is case-sensitive table.attribute. Example: Comprobante.FormaPago maps to
            ' formaDePago, so 3.2 and 3.3 both fill one column.
            Select Case tabla & "." & atributo
                Case "Comprobante.FormaPago" : Return "formaDePago"
                Case "Comprobante.MetodoPago" : Return "metodoDePago"
                Case "Conceptos.Importe", "Conceptos.importe" : Return "importeConcepto"
                Case "Impuestos.Importe", "Impuestos.importe" : Return "importeImpuesto"
                Case "Impuestos.TasaOCuota" : Return "tasa"
                Case "Impuestos.Base" : Return "base"
                Case "TimbreFiscal.Leyenda" : Return "leyendaTimbre"
            End Select
            ' Any other pair keeps the attribute's local name.
            Return atributo
        End Function

        Private Shared Function Numero(ByVal valor As String) As Object
            Dim d As Double
            ' Invariant culture, so "1160.00" parses with a dot on any machine culture. Text such
            ' as "" or "abc" gives DBNull rather than zero.
            If Double.TryParse(valor, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            Return DBNull.Value
        End Function

        ''' <summary>
        ''' Keeps the text of an XML file beside the data, for the report and the mail.
        ''' </summary>
        Public Sub AgregarXML(ByVal rutaXML As String)
            Try
                ' One row only: each call replaces the previous file's path and text.
                _Archivo_dataset.Tables("ArchivoXML").Rows.Clear()
                _Archivo_dataset.Tables("ArchivoXML").Rows.Add(rutaXML, File.ReadAllText(rutaXML))
            Catch ex As Exception
                _strMensajeError = "Error al agregar el XML: " & ex.Message
            End Try
        End Sub
#End Region

#Region "Información adicional"
        Public Sub agregar_informacionAdicional(ByVal observacion As String, ByVal telefonoEmisor As String, ByVal correoEmisor As String, ByVal telefonoReceptor As String, ByVal correoReceptor As String, ByVal banco As String, ByVal leyenda As String, ByVal paginaWeb As String, ByVal tipoDocumento As String, ByVal leyendaPagare As String, ByVal opcion As Boolean)
            ' Short form: nombreComercial, curp and eslogan become "" and propina becomes 0.
            agregar_informacionAdicional(observacion, "", "", "", telefonoEmisor, correoEmisor, telefonoReceptor, correoReceptor, banco, leyenda, paginaWeb, tipoDocumento, leyendaPagare, 0, opcion)
        End Sub

        ''' <summary>
        ''' Fills the single Observaciones row the report prints beside the CFDI data. propina is
        ''' the third field of the "[a|b|x]" block that may open the observation.
        ''' </summary>
        Public Sub agregar_informacionAdicional(ByVal observacion As String, ByVal nombreComercial As String, ByVal curp As String, ByVal eslogan As String, ByVal telefonoEmisor As String, ByVal correoEmisor As String, ByVal telefonoReceptor As String, ByVal correoReceptor As String, ByVal banco As String, ByVal leyenda As String, ByVal paginaWeb As String, ByVal tipoDocumento As String, ByVal leyendaPagare As String, ByVal propina As Double, ByVal opcion As Boolean)
            ' Always the constructor's single row, so repeated calls overwrite rather than add.
            With _Archivo_dataset.Tables("Observaciones").Rows(0)
                .Item("Observacion") = observacion
                .Item("nombreComercial") = nombreComercial
                .Item("curp") = curp
                .Item("eslogan") = eslogan
                .Item("telefonoEmisor") = telefonoEmisor
                .Item("correoEmisor") = correoEmisor
                .Item("telefonoReceptor") = telefonoReceptor
                .Item("correoReceptor") = correoReceptor
                .Item("banco") = banco
                .Item("Leyenda") = leyenda
                .Item("paginaWeb") = paginaWeb
                .Item("tipoDocumento") = tipoDocumento
                .Item("leyendaPagare") = leyendaPagare
                .Item("propina") = propina
                .Item("opcion") = opcion
            End With
            ' The property value takes precedence. This only fills the web page when it is still
            ' empty, and later calls never replace it.
            If _strPaginaWeb = "" Then _strPaginaWeb = paginaWeb
        End Sub

        Public Sub agregar_CartaPorte_Enc(ByVal rfc As String, ByVal nombre As String, ByVal domicilio As String, ByVal telefono As String, ByVal servicio As String, ByVal fraccion As String, ByVal clase As String, ByVal cuota As String, ByVal valorDeclarado As String, ByVal operador As String, ByVal sicofi As String, ByVal destino As String, ByVal observacion As String)
            ' Appends a row each call, and Leer_XML does not clear it, so a second document on the
            ' same instance still carries the earlier rows. Values follow the constructor's column
            ' order.
            _Archivo_dataset.Tables("CartaPorte").Rows.Add(rfc, nombre, domicilio, telefono, servicio, fraccion, clase, cuota, valorDeclarado, operador, sicofi, destino, observacion)
        End Sub

        Public Sub agregar_CartaPorte_Det(ByVal numero As String, ByVal embalaje As String, ByVal contenido As String, ByVal peso As String, ByVal metrosCubicos As String, ByVal pesoEstimado As String)
            ' Appends one detail line per call, also kept across reads.
            _Archivo_dataset.Tables("CartaPorteDetalle").Rows.Add(numero, embalaje, contenido, peso, metrosCubicos, pesoEstimado)
        End Sub

        Public Sub agrega_constructor(ByVal numeroContrato As String, ByVal numeroObra As String, ByVal ubicacionObra As String, ByVal nombreObra As String, ByVal inicioContrato As Date, ByVal terminoContrato As Date, ByVal inicioEstimacion As Date, ByVal terminoEstimacion As Date, ByVal fechaContrato As Date, ByVal amortizacion As Double, ByVal nombre1 As String, ByVal puesto1 As String, ByVal nombre2 As String, ByVal puesto2 As String, ByVal nombre3 As String, ByVal puesto3 As String, ByVal nombre4 As String, ByVal puesto4 As String, ByVal totalObra As Double, ByVal anticipo As Double)
            ' Cleared first, so only the last call's contract data reaches the report.
            _Archivo_dataset.Tables("Constructor").Rows.Clear()
            _Archivo_dataset.Tables("Constructor").Rows.Add(numeroContrato, numeroObra, ubicacionObra, nombreObra, inicioContrato, terminoContrato, inicioEstimacion, terminoEstimacion, fechaContrato, amortizacion, nombre1, puesto1, nombre2, puesto2, nombre3, puesto3, nombre4, puesto4, totalObra, anticipo)
        End Sub

        Public Sub agregar_cfdi_gastos(ByVal descripcion As String, ByVal monto As Double)
            ' Appends one line per call, kept across reads.
            _Archivo_dataset.Tables("Gastos").Rows.Add(descripcion, monto)
        End Sub
#End Region

#Region "Dataset del reporte"
        ''' <summary>
        ''' Completes the dataset for the report: logo, QR of the SAT verification query, decimals,
        ''' free-edition flag and web page. Values a caller already set are kept.
        ''' </summary>
        Public Function configurar_dataset_maestro() As DataSet
            Try
                ' With no Comprobante row, for example after a failed read, the dataset is
                ' returned as it is and no message is set.
                If _Archivo_dataset.Tables("Comprobante").Rows.Count = 0 Then Return _Archivo_dataset
                With _Archivo_dataset.Tables("Comprobante").Rows(0)
                    ' A logo already present is kept. A blank or missing file path leaves the logo
                    ' DBNull.
                    If IsDBNull(.Item("imagenLogo")) AndAlso _strLogo <> "" AndAlso File.Exists(_strLogo) Then .Item("imagenLogo") = File.ReadAllBytes(_strLogo)
                    ' Generated only once per read. A QR already in the row is kept on later
                    ' calls.
                    If IsDBNull(.Item("imagenQrCode")) Then .Item("imagenQrCode") = CodigoQR(TextoQR())
                    ' Decimals, gratuito and paginaWeb are overwritten on every call. cancelado
                    ' defaults to False only when unset.
                    .Item("numeroDecimales") = _intDecimales
                    .Item("gratuito") = _blnGratuito
                    If IsDBNull(.Item("cancelado")) Then .Item("cancelado") = False
                    .Item("paginaWeb") = _strPaginaWeb
                End With
            Catch ex As Exception
                _strMensajeError = "Error al configurar el reporte: " & ex.Message
            End Try
            Return _Archivo_dataset
        End Function

        ''' <summary>
        ''' Same as configurar_dataset_maestro, reading rutaXML first unless it is the file already
        ''' read (so changes made to the tables since then are kept).
        ''' </summary>
        Public Function configuraDatasetMaestro(ByVal rutaXML As String) As DataSet
            ' Re-reads when the path differs as a case-sensitive string or when no Comprobante row
            ' exists. The same path keeps the tables, and any edits a caller made to them.
            If rutaXML <> _strRutaXML OrElse _Archivo_dataset.Tables("Comprobante").Rows.Count = 0 Then Leer_XML(rutaXML)
            Return configurar_dataset_maestro()
        End Function

        ' SAT verification query: the CFDI 3.3 URL form when the version is 3.3, else the 3.2 one.
        Private Function TextoQR() As String
            Dim c As DataRow = _Archivo_dataset.Tables("Comprobante").Rows(0)
            Dim emisor As String = If(_Archivo_dataset.Tables("Emisor").Rows.Count > 0, _Archivo_dataset.Tables("Emisor").Rows(0)("rfc").ToString, "")
            ' Rows(0) exists because LeerDocumento adds a placeholder Receptor row.
            Dim receptor As String = _Archivo_dataset.Tables("Receptor").Rows(0)("rfc").ToString
            Dim total As Double = If(IsDBNull(c("total")), 0, CDbl(c("total")))
            If c("version").ToString = "3.3" Then
                Dim sello As String = c("sello").ToString
                ' Total with six decimals: 1160 gives "1160.000000". fe is the last 8 characters
                ' of the seal, or the whole seal when it is shorter.
                Return "https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id=" & _strUUID & "&re=" & emisor & "&rr=" & receptor & "&tt=" & total.ToString("0.000000", CultureInfo.InvariantCulture) & "&fe=" & If(sello.Length >= 8, sello.Substring(sello.Length - 8), sello)
            End If
            ' Total padded to ten integer digits: 1160 gives "0000001160.000000".
            Return "?re=" & emisor & "&rr=" & receptor & "&tt=" & total.ToString("0000000000.000000", CultureInfo.InvariantCulture) & "&id=" & _strUUID
        End Function

        Private Function CodigoQR(ByVal texto As String) As Byte()
            ' The QR image bytes come from clsEvlaFen.ConvertirQrCode. The helper is disposed when
            ' the call returns.
            Using evlaFen As New Global.clsEvlaFen
                Return evlaFen.ConvertirQrCode(texto, 200)
            End Using
        End Function

        Private Function CargarReporte(ByVal rutaXML As String, ByVal rutaReporte As String, ByVal cancelado As Boolean) As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim ds As DataSet = configuraDatasetMaestro(rutaXML)
            ' A read or configuration error leaves a message. Nothing is returned and callers
            ' stop.
            If _strMensajeError <> "" Then Return Nothing
            ' Set after configuration, so this flag replaces the default False for this output.
            ds.Tables("Comprobante").Rows(0)("cancelado") = cancelado
            ' Default report: reportes\rptVisor.rpt beside the executable.
            If rutaReporte = "" Then rutaReporte = Path.Combine(Application.StartupPath, "reportes", "rptVisor.rpt")
            Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporte.Load(rutaReporte)
            ' The whole dataset is bound. The report finds its tables by name.
            reporte.SetDataSource(ds)
            Return reporte
        End Function

        ''' <summary>
        ''' Exports the printed form of rutaXML with the report rutaReporte (rptVisor.rpt when
        ''' empty) to carpeta\archivo. cancelado marks the form as cancelled.
        ''' </summary>
        Public Sub genera_PDF(ByVal rutaXML As String, ByVal carpeta As String, ByVal archivo As String, ByVal rutaReporte As String, ByVal cancelado As Boolean)
            _strMensajeError = ""
            Try
                Dim reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = CargarReporte(rutaXML, rutaReporte, cancelado)
                If reporte Is Nothing Then Exit Sub
                Dim destino As New CrystalDecisions.Shared.DiskFileDestinationOptions
                ' The output file name is taken as given. Whatever extension archivo has, the
                ' content is PDF.
                destino.DiskFileName = Path.Combine(carpeta, archivo)
                Dim opciones As New CrystalDecisions.Shared.ExportOptions
                opciones.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                ' Export format is PDF, and the destination is the file set above.
                opciones.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                opciones.ExportDestinationOptions = destino
                reporte.Export(opciones)
                reporte.Close()
                reporte.Dispose()
            Catch ex As Exception
                _strMensajeError = ex.Message
            End Try
        End Sub

        ''' <summary>
        ''' Prints the printed form of rutaXML on the printer and page of the given settings.
        ''' </summary>
        Public Sub Imprimiendo_genera_PDF(ByVal impresora As System.Drawing.Printing.PrinterSettings, ByVal pagina As System.Drawing.Printing.PageSettings, ByVal rutaXML As String, ByVal rutaReporte As String, ByVal cancelado As Boolean)
            _strMensajeError = ""
            Try
                Dim reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = CargarReporte(rutaXML, rutaReporte, cancelado)
                If reporte Is Nothing Then Exit Sub
                ' Sent to the given printer and page settings, with no file produced.
                reporte.PrintToPrinter(impresora, pagina, False)
                reporte.Close()
                reporte.Dispose()
            Catch ex As Exception
                _strMensajeError = ex.Message
            End Try
        End Sub

        ''' <summary>
        ''' Prints the CFDI of rutaXML as a thermal-printer ticket.
        ''' </summary>
        Public Sub Imprimir_Ticket(ByVal rutaXML As String, ByVal impresora As String)
            _strMensajeError = ""
            Try
                Dim ds As DataSet = configuraDatasetMaestro(rutaXML)
                ' The ticket needs the configured dataset. A read error stops before any printing.
                If _strMensajeError <> "" Then Exit Sub
                Using ticket As New Ticket_Termico.clsTicket
                    Dim c As DataRow = ds.Tables("Comprobante").Rows(0)
                    Dim obs As DataRow = ds.Tables("Observaciones").Rows(0)
                    ' The logo is optional. The QR bytes are always set by configuration when no
                    ' error was reported.
                    If Not IsDBNull(c("imagenLogo")) Then ticket.HeaderImage = Image.FromStream(New MemoryStream(CType(c("imagenLogo"), Byte())))
                    ticket.QrCode = Image.FromStream(New MemoryStream(CType(c("imagenQrCode"), Byte())))
                    ' Issuer lines are printed only when the CFDI had an Emisor.
                    If ds.Tables("Emisor").Rows.Count > 0 Then
                        ticket.AgregarLinea(obs("nombreComercial").ToString, 8, FontStyle.Bold)
                        ticket.AgregarLinea(ds.Tables("Emisor").Rows(0)("nombre").ToString, 8, FontStyle.Regular)
                        ticket.AgregarLinea("RFC emisor: " & ds.Tables("Emisor").Rows(0)("rfc").ToString, 8, FontStyle.Bold)
                    End If
                    ' The Regimen placeholder row makes this safe even without any regime.
                    ticket.AgregarLinea("Régimen fiscal: " & ds.Tables("Regimen").Rows(0)(0).ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("Serie y folio: " & c("serie").ToString & "-" & c("folio").ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("Fecha: " & c("fecha").ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("Receptor: " & ds.Tables("Receptor").Rows(0)("nombre").ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("RFC receptor: " & ds.Tables("Receptor").Rows(0)("rfc").ToString, 8, FontStyle.Bold)
                    ticket.AgregarLinea(New String("-"c, 40), 8, FontStyle.Regular)
                    ' Example: decimals 2 give "N2", so 1160 prints as 1,160.00 in the current
                    ' culture.
                    Dim formato As String = "N" & _intDecimales.ToString
                    For Each con As DataRow In ds.Tables("Conceptos").Rows
                        ticket.AgregarLinea(con("cantidad").ToString & " " & con("descripcion").ToString, 8, FontStyle.Regular)
                        ' Amounts are right-aligned within 40 characters, the width of the
                        ' separator lines.
                        ticket.AgregarLinea(Derecha(Importe(con("importeConcepto"), formato), 40), 8, FontStyle.Regular)
                    Next
                    ticket.AgregarLinea(New String("="c, 40), 8, FontStyle.Regular)
                    ' Each label plus its padding width makes 40: "Subtotal:" is 9 characters plus
                    ' 31, "Descuento:" 10 plus 30, "IVA:" 4 plus 36, "Total:" 6 plus 34.
                    ticket.AgregarLinea("Subtotal:" & Derecha(Importe(c("subTotal"), formato), 31), 8, FontStyle.Regular)
                    If Not IsDBNull(c("descuento")) Then ticket.AgregarLinea("Descuento:" & Derecha(Importe(c("descuento"), formato), 30), 8, FontStyle.Regular)
                    ' The IVA line uses the traslado sum LeerDocumento computed, not an XML
                    ' attribute.
                    ticket.AgregarLinea("IVA:" & Derecha(Importe(ds.Tables("TimbreFiscal").Rows(0)("importeIVATrasladado"), formato), 36), 8, FontStyle.Regular)
                    ticket.AgregarLinea("Total:" & Derecha(Importe(c("total"), formato), 34), 8, FontStyle.Bold)
                    ticket.AgregarLinea("Forma de pago: " & c("formaDePago").ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("Método de pago: " & c("metodoDePago").ToString, 8, FontStyle.Regular)
                    ticket.AgregarLinea("Sello digital del CFDI:", 8, FontStyle.Bold)
                    ' Seals and the original chain print at size 5 so the long strings fit the
                    ' paper.
                    ticket.AgregarLinea(c("sello").ToString, 5, FontStyle.Regular)
                    With ds.Tables("TimbreFiscal").Rows(0)
                        ticket.AgregarLinea("Folio fiscal: " & .Item("UUID").ToString, 8, FontStyle.Regular)
                        ticket.AgregarLinea("Fecha de timbrado: " & .Item("FechaTimbrado").ToString, 8, FontStyle.Regular)
                        ticket.AgregarLinea("Sello digital del SAT:", 8, FontStyle.Bold)
                        ticket.AgregarLinea(.Item("selloSAT").ToString, 5, FontStyle.Regular)
                        ticket.AgregarLinea("Cadena original del complemento de certificación:", 8, FontStyle.Bold)
                        ticket.AgregarLinea(.Item("cadenaoriginal").ToString, 5, FontStyle.Regular)
                    End With
                    ticket.AgregarLinea("Este documento es una representación impresa de un CFDI", 8, FontStyle.Bold)
                    ticket.AgregarLinea(obs("Leyenda").ToString, 8, FontStyle.Regular)
                    ticket.ImprimeTicketTermico(impresora)
                End Using
            Catch ex As Exception
                _strMensajeError = ex.Message
            End Try
        End Sub

        Private Shared Function Importe(ByVal valor As Object, ByVal formato As String) As String
            ' A missing amount prints as an empty string, so the line shows only padding.
            If IsDBNull(valor) Then Return ""
            Return "$" & CDbl(valor).ToString(formato)
        End Function

        Private Shared Function Derecha(ByVal texto As String, ByVal ancho As Integer) As String
            ' PadLeft never truncates, so text longer than the width overflows the line.
            Return texto.PadLeft(ancho)
        End Function
#End Region

#Region "Esquema"
        ' Columns are text unless the name ends in :D (Double), :I (Integer), :L (Boolean),
        ' :F (Date) or :B (image bytes).
        Private Sub Tabla(ByVal nombre As String, ByVal ParamArray columnas As String())
            ' DataSet.Tables.Add throws on a duplicate name, so each table name may be created
            ' only once.
            Dim t As DataTable = _Archivo_dataset.Tables.Add(nombre)
            AgregarColumnas(t, columnas)
        End Sub

        Private Shared Sub AgregarColumnas(ByVal t As DataTable, ByVal columnas As String())
            For Each c As String In columnas
                ' Only the part after the first colon counts. An unknown suffix leaves the column
                ' as String.
                Dim partes As String() = c.Split(":"c)
                Dim tipo As Type = GetType(String)
                If partes.Length > 1 Then
                    Select Case partes(1)
                        Case "D" : tipo = GetType(Double)
                        Case "I" : tipo = GetType(Integer)
                        Case "L" : tipo = GetType(Boolean)
                        Case "F" : tipo = GetType(Date)
                        Case "B" : tipo = GetType(Byte())
                    End Select
                End If
                t.Columns.Add(partes(0), tipo)
            Next
        End Sub
#End Region

#Region "IDisposable"
        ''' <summary>
        ''' Guards against a second Dispose doing the work again.
        ''' </summary>
        Private _blnLiberado As Boolean = False

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not _blnLiberado Then
                ' The dataset is disposed only on an explicit Dispose. In both cases it is set to
                ' Nothing, so later calls on the instance fail.
                If disposing AndAlso _Archivo_dataset IsNot Nothing Then _Archivo_dataset.Dispose()
                _Archivo_dataset = Nothing
            End If
            _blnLiberado = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
