Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml.Linq

Namespace RVCFDI

    ''' <summary>
    ''' Builds the XML of a CFDI (version 3.2, as the callers set it): Comprobante, Emisor with its
    ''' fiscal address, issuing place and regimes, Receptor, Conceptos, Impuestos, the complements that
    ''' the panels add (local taxes, nómina 1.2, donatarias, aerolíneas, ...) and the Addenda; seals it
    ''' with the company's certificate and private key (generaXMLBase64) and writes it (escribirXML).
    ''' Each agregar* call puts its node in its place in the schema's order, whatever the order of the
    ''' calls. A value that the schema requires and that is missing goes to Esquema.Errores.Mensajes;
    ''' any other problem goes to MensajeError (the first one is kept). Nothing is sealed while either
    ''' holds an error.
    ''' </summary>
    Public Class GeneraCFDI

#Region "Espacios de nombres y orden de los nodos"
        ''' <summary>
        ''' Each complement gets its own namespace here. complemento and complementoConcepto declare
        ''' it, with the prefix they are given, on the node they create. That way every complement
        ''' carries its own xmlns declaration instead of adding it to the root.
        ''' </summary>
        Private Shared ReadOnly nsCfdi As XNamespace = "http://www.sat.gob.mx/cfd/3"
        Private Shared ReadOnly nsXsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
        Private Shared ReadOnly nsImpLocal As XNamespace = "http://www.sat.gob.mx/implocal"
        Private Shared ReadOnly nsNomina As XNamespace = "http://www.sat.gob.mx/nomina12"
        Private Shared ReadOnly nsDonat As XNamespace = "http://www.sat.gob.mx/donat"
        Private Shared ReadOnly nsAerolineas As XNamespace = "http://www.sat.gob.mx/aerolineas"
        Private Shared ReadOnly nsTurista As XNamespace = "http://www.sat.gob.mx/TuristaPasajeroExtranjero"
        Private Shared ReadOnly nsDivisas As XNamespace = "http://www.sat.gob.mx/divisas"
        Private Shared ReadOnly nsRegistroFiscal As XNamespace = "http://www.sat.gob.mx/registrofiscal"
        Private Shared ReadOnly nsCombustibles As XNamespace = "http://www.sat.gob.mx/consumodecombustibles"
        Private Shared ReadOnly nsVales As XNamespace = "http://www.sat.gob.mx/valesdedespensa"
        Private Shared ReadOnly nsLeyendas As XNamespace = "http://www.sat.gob.mx/leyendasFiscales"
        Private Shared ReadOnly nsDetallista As XNamespace = "http://www.sat.gob.mx/detallista"
        Private Shared ReadOnly nsVehiculo As XNamespace = "http://www.sat.gob.mx/vehiculousado"
        Private Shared ReadOnly nsIedu As XNamespace = "http://www.sat.gob.mx/iedu"

        ''' <summary>
        ''' These are the sibling orders that hijo uses to place a new node among its parent's
        ''' children. A node goes after the last existing child whose name sits at or before its own
        ''' position in the list. So a Receptor added after Impuestos still lands right after
        ''' Emisor, and the output follows the schema order whatever the order of the calls.
        ''' </summary>
        Private Shared ReadOnly ordenComprobante As String() = {"Emisor", "Receptor", "Conceptos", "Impuestos", "Complemento", "Addenda"}
        ''' <summary>
        ''' These are Emisor's children. RegimenFiscal is last and is made with nuevo = True, so
        ''' each new regime goes after the ones already there and the regimes keep the order of the
        ''' calls.
        ''' </summary>
        Private Shared ReadOnly ordenEmisor As String() = {"DomicilioFiscal", "ExpedidoEn", "RegimenFiscal"}
        Private Shared ReadOnly ordenImpuestos As String() = {"Retenciones", "Traslados"}
        Private Shared ReadOnly ordenImpLocales As String() = {"RetencionesLocales", "TrasladosLocales"}
        ''' <summary>
        ''' These are the sections of the nómina 1.2 node. Emisor, Receptor and Percepciones are
        ''' single nodes created on first use. Deducciones, OtrosPagos and Incapacidades are
        ''' containers that hijo creates once and returns to every later call, which appends to
        ''' them.
        ''' </summary>
        Private Shared ReadOnly ordenNomina As String() = {"Emisor", "Receptor", "Percepciones", "Deducciones", "OtrosPagos", "Incapacidades"}
        ''' <summary>
        ''' Percepcion is the repeatable entry and comes first. A new Percepcion therefore goes
        ''' after the last existing Percepcion and ahead of a JubilacionPensionRetiro or
        ''' SeparacionIndemnizacion already present.
        ''' </summary>
        Private Shared ReadOnly ordenPercepciones As String() = {"Percepcion", "JubilacionPensionRetiro", "SeparacionIndemnizacion"}
        ' Attribute order of the 3.2 Comprobante; the cadena original follows document order.
        Private Shared ReadOnly ordenAtributos As String() = {"version", "serie", "folio", "fecha", "sello", "formaDePago", "noCertificado", "certificado",
            "condicionesDePago", "subTotal", "descuento", "motivoDescuento", "TipoCambio", "Moneda", "total", "tipoDeComprobante", "metodoDePago",
            "LugarExpedicion", "NumCtaPago", "FolioFiscalOrig", "SerieFolioFiscalOrig", "FechaFolioFiscalOrig", "MontoFolioFiscalOrig"}
#End Region

#Region "Estado"
        ''' <summary>
        ''' This is the root of the document being built. It is Nothing until agregarComprobante or
        ''' resellarXMLBase64 sets it, and while it is Nothing every nodo call records an error and
        ''' returns Nothing.
        ''' </summary>
        Private _comprobante As XElement
        ''' <summary>
        ''' This holds only the first error, because ponerError ignores later ones. "" is the only
        ''' value that lets generaXMLBase64 and resellarXMLBase64 go on to sealing.
        ''' </summary>
        Private _mensajeError As String = ""
        ''' <summary>
        ''' importe reads this each time it writes an amount, so changing Decimales affects only the
        ''' amounts written after the change.
        ''' </summary>
        Private _decimales As Integer = 2
        ''' <summary>
        ''' This is filled by agregarCertificadoBase64, and only when the certificate loads without
        ''' error. sellar refuses to run while it is "" and loads the certificate again from this
        ''' text.
        ''' </summary>
        Private _certificadoBase64 As String = ""
        ''' <summary>
        ''' This number is written into the Comprobante's noCertificado attribute when it is sealed.
        ''' resellarXMLBase64 may replace it with the number its caller passes.
        ''' </summary>
        Private _noCertificado As String = ""
        Private _claveValidacion As String = ""
        ''' <summary>
        ''' This holds the Addenda text that QuitarAddenda cut out. It is replaced the next time
        ''' QuitarAddenda finds one, and PegarAddenda does nothing while it is "".
        ''' </summary>
        Private _addendaRetirada As String = ""
        ''' <summary>
        ''' Its message list only grows: requeridos, numero and fecha add to it, and nothing in this
        ''' class removes an entry. One bad value therefore blocks generaXMLBase64 for the life of
        ''' this instance.
        ''' </summary>
        Private ReadOnly _esquema As New EsquemaCFDI
        ' The last node of each repeated kind, which the calls that follow fill.
        Private _ultimoConcepto, _aerolineas, _turista, _combustibles, _ultimoConsumo, _vales, _leyendas As XElement
        ''' <summary>
        ''' These references let later calls fill a node without searching the tree. Each one is set
        ''' when its parent node is created, and the matching child methods pass it to hay first, so
        ''' adding a child before its parent records an error instead of failing.
        ''' </summary>
        Private _detallista, _ultimoLineItem, _nomina, _ultimaPercepcion, _ultimoOtroPago, _impuestosLocales As XElement

        ''' <summary>
        ''' Set by the payroll screen before it adds the nómina 1.2 complement.
        ''' </summary>
        Public _agregadoNomina12 As Boolean
#End Region

#Region "Propiedades"
        ''' <summary>
        ''' The first error found ("" while there is none).
        ''' </summary>
        Public ReadOnly Property MensajeError As String
            Get
                Return _mensajeError
            End Get
        End Property

        ''' <summary>
        ''' Decimals of the amounts written from here on (0 to 6; other values are ignored; 2 by default).
        ''' </summary>
        Public Property Decimales As Integer
            Get
                Return _decimales
            End Get
            Set(value As Integer)
                ' The range check tests both bounds, so a value such as 7 or -1 leaves the
                ' previous setting in place. Amounts already written keep the decimals they were
                ' written with.
                If value >= 0 And value <= 6 Then _decimales = value
            End Set
        End Property

        ''' <summary>
        ''' The structure check: Esquema.Errores.Mensajes lists every missing required value.
        ''' </summary>
        Public ReadOnly Property Esquema As EsquemaCFDI
            Get
                Return _esquema
            End Get
        End Property

        ''' <summary>
        ''' The XML as it stands (sealed once generaXMLBase64 succeeded), with its declaration.
        ''' </summary>
        Public ReadOnly Property Xml As String
            Get
                ' When no Comprobante exists yet, callers get "" rather than an exception.
                If _comprobante Is Nothing Then Return ""
                ' The declaration is prepended by hand. DisableFormatting keeps the tree on one
                ' line with no added indentation, so the text is the element tree exactly as built
                ' or sealed.
                Return "<?xml version=""1.0"" encoding=""UTF-8""?>" & _comprobante.ToString(SaveOptions.DisableFormatting)
            End Get
        End Property

        Public ReadOnly Property Serie As String
            Get
                ' Serie, Folio and FechaEmision read the attribute as it is currently stored. They
                ' return "" both when there is no Comprobante and when the value given was blank,
                ' because atributo leaves blank values out.
                Return valorComprobante("serie")
            End Get
        End Property

        Public ReadOnly Property Folio As String
            Get
                Return valorComprobante("folio")
            End Get
        End Property

        ''' <summary>
        ''' The fecha attribute of the Comprobante (yyyy-MM-ddTHH:mm:ss).
        ''' </summary>
        Public ReadOnly Property FechaEmision As String
            Get
                Return valorComprobante("fecha")
            End Get
        End Property
#End Region

#Region "Clases del esquema"
        ''' <summary>
        ''' This class exists so that callers reach the list as Esquema.Errores.Mensajes. The list
        ''' is created with the instance, and generaXMLBase64 reads it before sealing.
        ''' </summary>
        Public Class EsquemaCFDI
            Public ReadOnly Property Errores As New ErroresEsquema
        End Class

        Public Class ErroresEsquema
            Public ReadOnly Property Mensajes As New List(Of String)
        End Class
#End Region

#Region "Comprobante, emisor y receptor"
        ''' <summary>
        ''' The validation key of the open-architecture callers. It is kept; this library has no other
        ''' use for it.
        ''' </summary>
        Public Sub saltarValidacion(ByVal clave As String)
            _claveValidacion = clave
        End Sub

        ''' <summary>
        ''' The company's certificate (Base64 of its .cer); its number and Base64 go into the
        ''' Comprobante when it is sealed.
        ''' </summary>
        Public Sub agregarCertificadoBase64(ByVal certificadoBase64 As String)
            ' A new certificate object is loaded from the decoded bytes. A malformed Base64 string
            ' throws in FromBase64String, and the catch turns that into a Nothing certificate.
            Dim cer As New RVCertificados.Certificado
            Try
                cer.cargarBytes(Convert.FromBase64String(If(certificadoBase64, "")))
            Catch ex As Exception
                cer = Nothing
            End Try
            ' Three cases fail here with one message: the decode or the load threw, the
            ' certificate reported its own error, or the input was Nothing or "". On failure the
            ' stored Base64 and number are left as they were.
            If cer Is Nothing OrElse cer.MensajeDeError <> "" OrElse If(certificadoBase64, "") = "" Then
                ponerError("El certificado de la empresa no es válido o no se ha configurado.")
                Exit Sub
            End If
            ' sellar later loads the certificate again from this stored Base64, and the number
            ' goes into noCertificado. These two fields are all that sealing takes from this call.
            _certificadoBase64 = cer.exportarB64()
            _noCertificado = cer.NoSerie
        End Sub

        ''' <summary>
        ''' Starts the Comprobante node (the attributes of CFDI 3.2). Dates may come in any format the
        ''' culture reads; they are written as yyyy-MM-ddTHH:mm:ss.
        ''' </summary>
        Public Sub agregarComprobante(ByVal version As String, ByVal serie As String, ByVal folio As String, ByVal fecha As String, ByVal formaDePago As String,
                                      ByVal condicionesDePago As String, ByVal subTotal As Double, ByVal descuento As Double, ByVal motivoDescuento As String,
                                      ByVal tipoCambio As String, ByVal moneda As String, ByVal total As Double, ByVal tipoDeComprobante As String,
                                      ByVal metodoDePago As String, ByVal lugarExpedicion As String, ByVal numCtaPago As String, ByVal serieFolioFiscalOrig As String,
                                      ByVal folioFiscalOrig As String, ByVal fechaFolioFiscalOrig As String, ByVal montoFolioFiscalOrig As Double)
            ' A new root replaces any earlier one, so calling this again starts a new document and
            ' drops the nodes added before it. The root declares the cfdi and xsi prefixes and the
            ' schema location, which agregarNomina12 later extends.
            _comprobante = New XElement(nsCfdi + "Comprobante",
                                        New XAttribute(XNamespace.Xmlns + "cfdi", nsCfdi.NamespaceName),
                                        New XAttribute(XNamespace.Xmlns + "xsi", nsXsi.NamespaceName),
                                        New XAttribute(nsXsi + "schemaLocation", "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv32.xsd"))
            Dim e As XElement = _comprobante
            ' Every value passes through atributo, so a blank argument leaves its attribute out.
            ' requeridos then reports it if it is required. sellar puts the attributes back into
            ' ordenAtributos order in any case.
            atributo(e, "version", version)
            atributo(e, "serie", serie)
            atributo(e, "folio", folio)
            ' fechaISO reformats the text. For example, "15/03/2017 10:30" read in a day-first
            ' culture becomes "2017-03-15T10:30:00". An unreadable date is kept as given, and a
            ' schema message is added.
            atributo(e, "fecha", fechaISO(fecha, "fecha"))
            atributo(e, "formaDePago", formaDePago)
            atributo(e, "condicionesDePago", condicionesDePago)
            ' Amounts go through importe. With 2 decimals, a subTotal of 1000 is written
            ' "1000.00", with a period and no thousands separator, whatever the current culture.
            atributo(e, "subTotal", importe(subTotal))
            ' A zero or negative descuento writes neither descuento nor motivoDescuento, so a
            ' reason given without a discount is dropped.
            If descuento > 0 Then
                atributo(e, "descuento", importe(descuento))
                atributo(e, "motivoDescuento", motivoDescuento)
            End If
            atributo(e, "TipoCambio", tipoCambio)
            atributo(e, "Moneda", moneda)
            atributo(e, "total", importe(total))
            atributo(e, "tipoDeComprobante", tipoDeComprobante)
            atributo(e, "metodoDePago", metodoDePago)
            atributo(e, "LugarExpedicion", lugarExpedicion)
            atributo(e, "NumCtaPago", numCtaPago)
            ' The four original-folio attributes travel together, and only when folioFiscalOrig is
            ' non-blank. Otherwise the other three arguments are ignored. When present,
            ' MontoFolioFiscalOrig is written even for 0, as "0.00" with 2 decimals.
            If If(folioFiscalOrig, "") <> "" Then
                atributo(e, "FolioFiscalOrig", folioFiscalOrig)
                atributo(e, "SerieFolioFiscalOrig", serieFolioFiscalOrig)
                atributo(e, "FechaFolioFiscalOrig", fechaISO(fechaFolioFiscalOrig, "FechaFolioFiscalOrig"))
                atributo(e, "MontoFolioFiscalOrig", importe(montoFolioFiscalOrig))
            End If
            ' This check runs after all attributes are set. A required attribute that was left out
            ' because its value was blank or only spaces adds one message per name to
            ' Esquema.Errores.Mensajes.
            requeridos(e, "version", "fecha", "formaDePago", "subTotal", "total", "tipoDeComprobante", "metodoDePago", "LugarExpedicion")
        End Sub

        Public Sub agregarEmisor(ByVal rfc As String, ByVal nombre As String)
            ' nodo returns the existing Emisor or creates it in its place, so calling this twice
            ' rewrites the rfc and nombre of the same node. Nothing means there is no Comprobante,
            ' and that error is already recorded.
            Dim e As XElement = nodo("Emisor")
            If e Is Nothing Then Exit Sub
            atributo(e, "rfc", rfc)
            atributo(e, "nombre", nombre)
            requeridos(e, "rfc")
        End Sub

        Public Sub agregarDomicilioFiscal(ByVal calle As String, ByVal noExterior As String, ByVal noInterior As String, ByVal colonia As String, ByVal localidad As String,
                                          ByVal referencia As String, ByVal municipio As String, ByVal estado As String, ByVal pais As String, ByVal codigoPostal As String)
            Dim emisor As XElement = nodo("Emisor")
            If emisor Is Nothing Then Exit Sub
            ' Without the nuevo flag, hijo returns an existing DomicilioFiscal, so a second call
            ' rewrites its attributes. A field passed blank then removes the attribute set by the
            ' first call.
            Dim e As XElement = hijo(emisor, nsCfdi + "DomicilioFiscal", ordenEmisor)
            domicilio(e, calle, noExterior, noInterior, colonia, localidad, referencia, municipio, estado, pais, codigoPostal)
            ' The fiscal address must carry calle, municipio, estado, pais and codigoPostal.
            ' ExpedidoEn and the receptor's Domicilio only check pais.
            requeridos(e, "calle", "municipio", "estado", "pais", "codigoPostal")
        End Sub

        Public Sub agregarExpedidoEn(ByVal calle As String, ByVal noExterior As String, ByVal noInterior As String, ByVal colonia As String, ByVal localidad As String,
                                     ByVal referencia As String, ByVal municipio As String, ByVal estado As String, ByVal pais As String, ByVal codigoPostal As String)
            Dim emisor As XElement = nodo("Emisor")
            If emisor Is Nothing Then Exit Sub
            Dim e As XElement = hijo(emisor, nsCfdi + "ExpedidoEn", ordenEmisor)
            domicilio(e, calle, noExterior, noInterior, colonia, localidad, referencia, municipio, estado, pais, codigoPostal)
            requeridos(e, "pais")
        End Sub

        Public Sub agregarRegimenFiscal(ByVal regimen As String)
            Dim emisor As XElement = nodo("Emisor")
            If emisor Is Nothing Then Exit Sub
            ' nuevo = True makes a new RegimenFiscal on every call, placed after the last one.
            ' Three calls give three regimes in call order, each checked for its own Regimen.
            Dim e As XElement = hijo(emisor, nsCfdi + "RegimenFiscal", ordenEmisor, True)
            atributo(e, "Regimen", regimen)
            requeridos(e, "Regimen")
        End Sub

        Public Sub agregarReceptor(ByVal rfc As String, ByVal nombre As String)
            Dim e As XElement = nodo("Receptor")
            If e Is Nothing Then Exit Sub
            atributo(e, "rfc", rfc)
            atributo(e, "nombre", nombre)
            requeridos(e, "rfc")
        End Sub

        Public Sub agregarDomicilioReceptor(ByVal calle As String, ByVal noExterior As String, ByVal noInterior As String, ByVal colonia As String, ByVal localidad As String,
                                            ByVal referencia As String, ByVal municipio As String, ByVal estado As String, ByVal pais As String, ByVal codigoPostal As String)
            Dim receptor As XElement = nodo("Receptor")
            If receptor Is Nothing Then Exit Sub
            ' Receptor has only this kind of child, so a one-name order list is enough. The same
            ' Domicilio node is reused and rewritten on later calls.
            Dim e As XElement = hijo(receptor, nsCfdi + "Domicilio", {"Domicilio"})
            domicilio(e, calle, noExterior, noInterior, colonia, localidad, referencia, municipio, estado, pais, codigoPostal)
            requeridos(e, "pais")
        End Sub

        ''' <summary>
        ''' This is shared by the three address methods. It writes all ten fields in schema order
        ''' and leaves the blank ones out; each caller then checks its own required set.
        ''' </summary>
        Private Sub domicilio(ByVal e As XElement, ByVal calle As String, ByVal noExterior As String, ByVal noInterior As String, ByVal colonia As String, ByVal localidad As String,
                              ByVal referencia As String, ByVal municipio As String, ByVal estado As String, ByVal pais As String, ByVal codigoPostal As String)
            atributo(e, "calle", calle)
            atributo(e, "noExterior", noExterior)
            atributo(e, "noInterior", noInterior)
            atributo(e, "colonia", colonia)
            atributo(e, "localidad", localidad)
            atributo(e, "referencia", referencia)
            atributo(e, "municipio", municipio)
            atributo(e, "estado", estado)
            atributo(e, "pais", pais)
            atributo(e, "codigoPostal", codigoPostal)
        End Sub
#End Region

#Region "Conceptos e impuestos"
        ''' <summary>
        ''' Adds a Concepto; a non-empty cuentaPredial adds its CuentaPredial node.
        ''' </summary>
        Public Sub agregarConcepto(ByVal cantidad As Double, ByVal unidad As String, ByVal noIdentificacion As String, ByVal descripcion As String,
                                   ByVal valorUnitario As Double, ByVal importeConcepto As Double, ByVal cuentaPredial As String)
            Dim conceptos As XElement = nodo("Conceptos")
            If conceptos Is Nothing Then Exit Sub
            ' The Concepto is built on its own and appended, so conceptos keep call order.
            ' Quantity goes through importe, so a fractional quantity is rounded to Decimales
            ' places; for example, 2.5 with 0 decimals is written "3".
            Dim e As New XElement(nsCfdi + "Concepto")
            atributo(e, "cantidad", importe(cantidad))
            atributo(e, "unidad", unidad)
            atributo(e, "noIdentificacion", noIdentificacion)
            atributo(e, "descripcion", descripcion)
            atributo(e, "valorUnitario", importe(valorUnitario))
            atributo(e, "importe", importe(importeConcepto))
            conceptos.Add(e)
            ' CuentaPredial is added only for a non-blank value. Its numero is trimmed but, unlike
            ' values passed through atributo, its inner spaces are not collapsed.
            If If(cuentaPredial, "").Trim() <> "" Then e.Add(New XElement(nsCfdi + "CuentaPredial", New XAttribute("numero", cuentaPredial.Trim())))
            ' This is remembered so that agregarVehiculoUsados and agregarEducativas attach their
            ' complement here. They always use the most recent Concepto, so they must be called
            ' right after the Concepto they belong to.
            _ultimoConcepto = e
            requeridos(e, "cantidad", "unidad", "descripcion", "valorUnitario", "importe")
        End Sub

        ''' <summary>
        ''' The Impuestos node with its totals; a total of 0 is left out unless its list gets entries.
        ''' </summary>
        Public Sub agregarImpuestos(ByVal totalImpuestosRetenidos As Double, ByVal totalImpuestosTrasladados As Double)
            Dim e As XElement = nodo("Impuestos")
            If e Is Nothing Then Exit Sub
            ' A zero total is left out. The add methods below put a zero total back as soon as
            ' their list gets an entry, and a later call here with a non-zero total overwrites
            ' that zero.
            If totalImpuestosRetenidos <> 0 Then atributo(e, "totalImpuestosRetenidos", importe(totalImpuestosRetenidos))
            If totalImpuestosTrasladados <> 0 Then atributo(e, "totalImpuestosTrasladados", importe(totalImpuestosTrasladados))
        End Sub

        Public Sub agregarRetencion(ByVal impuesto As String, ByVal importeRetenido As Double)
            Dim impuestos As XElement = nodo("Impuestos")
            If impuestos Is Nothing Then Exit Sub
            Dim e As New XElement(nsCfdi + "Retencion")
            atributo(e, "impuesto", impuesto)
            atributo(e, "importe", importe(importeRetenido))
            ' hijo creates Retenciones ahead of Traslados on first use and reuses it afterwards,
            ' so the schema order holds even when a Traslado was added first.
            hijo(impuestos, nsCfdi + "Retenciones", ordenImpuestos).Add(e)
            ' This only makes sure the total attribute exists, as importe(0), for example "0.00".
            ' The entries are not summed, so the real total must come from agregarImpuestos.
            If impuestos.Attribute("totalImpuestosRetenidos") Is Nothing Then atributo(impuestos, "totalImpuestosRetenidos", importe(0))
            requeridos(e, "impuesto", "importe")
        End Sub

        Public Sub agregarTraslado(ByVal impuesto As String, ByVal tasa As Double, ByVal importeTrasladado As Double)
            Dim impuestos As XElement = nodo("Impuestos")
            If impuestos Is Nothing Then Exit Sub
            Dim e As New XElement(nsCfdi + "Traslado")
            atributo(e, "impuesto", impuesto)
            ' The rate goes through importe like an amount. With 2 decimals, 0.16 is written
            ' "0.16"; with 0 decimals it becomes "0".
            atributo(e, "tasa", importe(tasa))
            atributo(e, "importe", importe(importeTrasladado))
            hijo(impuestos, nsCfdi + "Traslados", ordenImpuestos).Add(e)
            If impuestos.Attribute("totalImpuestosTrasladados") Is Nothing Then atributo(impuestos, "totalImpuestosTrasladados", importe(0))
            requeridos(e, "impuesto", "tasa", "importe")
        End Sub
#End Region

#Region "Impuestos locales"
        Public Sub agregarImpuestosLocales(ByVal version As String, ByVal totalDeRetenciones As Double, ByVal totalDeTraslados As Double)
            ' complemento makes a new node on every call inside the one Complemento container. A
            ' second call therefore adds a second ImpuestosLocales, and _impuestosLocales then
            ' points to that one.
            Dim e As XElement = complemento(nsImpLocal, "implocal", "ImpuestosLocales")
            If e Is Nothing Then Exit Sub
            atributo(e, "version", version)
            atributo(e, "TotaldeRetenciones", importe(totalDeRetenciones))
            atributo(e, "TotaldeTraslados", importe(totalDeTraslados))
            _impuestosLocales = e
            requeridos(e, "version", "TotaldeRetenciones", "TotaldeTraslados")
        End Sub

        Public Sub agregarTrasladosLocales(ByVal impuesto As String, ByVal tasa As Double, ByVal importeTrasladado As Double)
            If Not hay(_impuestosLocales, "ImpuestosLocales") Then Exit Sub
            ' nuevo = True gives one TrasladosLocales node per call. ordenImpLocales places it
            ' after the last RetencionesLocales or TrasladosLocales already present, so retentions
            ' stay ahead of transfers whichever is added first.
            Dim e As XElement = hijo(_impuestosLocales, nsImpLocal + "TrasladosLocales", ordenImpLocales, True)
            atributo(e, "ImpLocTrasladado", impuesto)
            atributo(e, "TasadeTraslado", importe(tasa))
            atributo(e, "Importe", importe(importeTrasladado))
            requeridos(e, "ImpLocTrasladado", "TasadeTraslado", "Importe")
        End Sub

        Public Sub agregarRetencionesLocales(ByVal impuesto As String, ByVal tasa As Double, ByVal importeRetenido As Double)
            If Not hay(_impuestosLocales, "ImpuestosLocales") Then Exit Sub
            ' A new RetencionesLocales goes after the last existing retention, or first when there
            ' is none. Either way it lands before any TrasladosLocales already added.
            Dim e As XElement = hijo(_impuestosLocales, nsImpLocal + "RetencionesLocales", ordenImpLocales, True)
            atributo(e, "ImpLocRetenido", impuesto)
            atributo(e, "TasadeRetencion", importe(tasa))
            atributo(e, "Importe", importe(importeRetenido))
            requeridos(e, "ImpLocRetenido", "TasadeRetencion", "Importe")
        End Sub
#End Region

#Region "Complementos"
        Public Sub agregarDonatarias(ByVal version As String, ByVal noAutorizacion As String, ByVal fechaAutorizacion As String, ByVal leyenda As String)
            ' These values are written as given. In particular, fechaAutorizacion is not
            ' reformatted, unlike the dates that pass through fechaISO.
            Dim e As XElement = complemento(nsDonat, "donat", "Donatarias")
            If e Is Nothing Then Exit Sub
            atributo(e, "version", version)
            atributo(e, "noAutorizacion", noAutorizacion)
            atributo(e, "fechaAutorizacion", fechaAutorizacion)
            atributo(e, "leyenda", leyenda)
            requeridos(e, "version", "noAutorizacion", "fechaAutorizacion", "leyenda")
        End Sub

        Public Sub agregarAerolineas(ByVal version As String, ByVal tua As Double)
            ' The field is overwritten even with Nothing when there is no Comprobante.
            ' agregarOtrosCargos and agregarCargo then record an error instead of filling an older
            ' node.
            _aerolineas = complemento(nsAerolineas, "aerolineas", "Aerolineas")
            If _aerolineas Is Nothing Then Exit Sub
            atributo(_aerolineas, "Version", version)
            atributo(_aerolineas, "TUA", importe(tua))
            requeridos(_aerolineas, "Version", "TUA")
        End Sub

        Public Sub agregarOtrosCargos(ByVal totalCargos As Double)
            If Not hay(_aerolineas, "Aerolineas") Then Exit Sub
            ' This creates OtrosCargos if needed and sets its total. A second call only rewrites
            ' TotalCargos on the same node.
            atributo(hijo(_aerolineas, nsAerolineas + "OtrosCargos", {"OtrosCargos"}), "TotalCargos", importe(totalCargos))
        End Sub

        Public Sub agregarCargo(ByVal codigoCargo As String, ByVal importeCargo As Double)
            If Not hay(_aerolineas, "Aerolineas") Then Exit Sub
            Dim e As New XElement(nsAerolineas + "Cargo")
            atributo(e, "CodigoCargo", codigoCargo)
            atributo(e, "Importe", importe(importeCargo))
            ' Each Cargo is appended to the single OtrosCargos node. That node is created without
            ' TotalCargos if agregarOtrosCargos has not run yet.
            hijo(_aerolineas, nsAerolineas + "OtrosCargos", {"OtrosCargos"}).Add(e)
            requeridos(e, "CodigoCargo", "Importe")
        End Sub

        Public Sub agregarTurista(ByVal version As String, ByVal fechadeTransito As String, ByVal tipoTransito As String)
            _turista = complemento(nsTurista, "tpe", "TuristaPasajeroExtranjero")
            If _turista Is Nothing Then Exit Sub
            atributo(_turista, "version", version)
            ' The transit date is reformatted to yyyy-MM-ddTHH:mm:ss, like the Comprobante's
            ' fecha. An unreadable value is kept as given and reported.
            atributo(_turista, "fechadeTransito", fechaISO(fechadeTransito, "fechadeTransito"))
            atributo(_turista, "tipoTransito", tipoTransito)
            requeridos(_turista, "version", "fechadeTransito", "tipoTransito")
        End Sub

        Public Sub agregarDatosTransito(ByVal via As String, ByVal tipoId As String, ByVal numeroId As String, ByVal nacionalidad As String, ByVal empresaTransporte As String, ByVal idTransporte As String)
            If Not hay(_turista, "TuristaPasajeroExtranjero") Then Exit Sub
            ' datosTransito is a single node. A second call rewrites the same node, and a blank
            ' argument removes the attribute set earlier.
            Dim e As XElement = hijo(_turista, nsTurista + "datosTransito", {"datosTransito"})
            atributo(e, "Via", via)
            atributo(e, "TipoId", tipoId)
            atributo(e, "NumeroId", numeroId)
            atributo(e, "Nacionalidad", nacionalidad)
            atributo(e, "EmpresaTransporte", empresaTransporte)
            atributo(e, "IdTransporte", idTransporte)
            requeridos(e, "Via", "TipoId", "NumeroId", "Nacionalidad", "EmpresaTransporte")
        End Sub

        Public Sub agregarDivisas(ByVal version As String, ByVal tipoOperacion As String)
            Dim e As XElement = complemento(nsDivisas, "divisas", "Divisas")
            If e Is Nothing Then Exit Sub
            atributo(e, "version", version)
            atributo(e, "tipoOperacion", tipoOperacion)
            requeridos(e, "version", "tipoOperacion")
        End Sub

        Public Sub agregarRegistroFiscal(ByVal version As String, ByVal folio As String)
            Dim e As XElement = complemento(nsRegistroFiscal, "registrofiscal", "CFDIRegistroFiscal")
            If e Is Nothing Then Exit Sub
            atributo(e, "Version", version)
            atributo(e, "Folio", folio)
            requeridos(e, "Version", "Folio")
        End Sub

        Public Sub agregarConsumoCombustibles(ByVal version As String, ByVal tipoOperacion As String, ByVal numeroDeCuenta As String, ByVal subTotal As Double, ByVal total As Double)
            _combustibles = complemento(nsCombustibles, "consumodecombustibles", "ConsumoDeCombustibles")
            If _combustibles Is Nothing Then Exit Sub
            atributo(_combustibles, "version", version)
            atributo(_combustibles, "tipoOperacion", tipoOperacion)
            atributo(_combustibles, "numeroDeCuenta", numeroDeCuenta)
            atributo(_combustibles, "subTotal", importe(subTotal))
            atributo(_combustibles, "total", importe(total))
            requeridos(_combustibles, "version", "tipoOperacion", "numeroDeCuenta", "total")
        End Sub

        Public Sub agregarConceptoConsumoCombustibles(ByVal identificador As String, ByVal fecha As String, ByVal rfc As String, ByVal claveEstacion As String, ByVal cantidad As Double,
                                                      ByVal nombreCombustible As String, ByVal folioOperacion As String, ByVal valorUnitario As Double, ByVal importeConsumo As Double)
            If Not hay(_combustibles, "ConsumoDeCombustibles") Then Exit Sub
            ' Each ConceptoConsumoDeCombustibles is appended in call order to one Conceptos
            ' container inside the complement. It also becomes _ultimoConsumo, which
            ' agregarDeterminado fills.
            Dim e As New XElement(nsCombustibles + "ConceptoConsumoDeCombustibles")
            atributo(e, "identificador", identificador)
            ' This date is reformatted like the others. A bad value is reported in Esquema under
            ' the name fecha, the same name the Comprobante's own date uses.
            atributo(e, "fecha", fechaISO(fecha, "fecha"))
            atributo(e, "rfc", rfc)
            atributo(e, "claveEstacion", claveEstacion)
            atributo(e, "cantidad", importe(cantidad))
            atributo(e, "nombreCombustible", nombreCombustible)
            atributo(e, "folioOperacion", folioOperacion)
            atributo(e, "valorUnitario", importe(valorUnitario))
            atributo(e, "importe", importe(importeConsumo))
            hijo(_combustibles, nsCombustibles + "Conceptos", {"Conceptos"}).Add(e)
            _ultimoConsumo = e
            requeridos(e, "identificador", "fecha", "rfc", "claveEstacion", "cantidad", "nombreCombustible", "folioOperacion", "valorUnitario", "importe")
        End Sub

        Public Sub agregarDeterminado(ByVal impuesto As String, ByVal tasa As Double, ByVal importeDeterminado As Double)
            ' A Determinado belongs to the last consumption concept added. Calling this before any
            ' concept records an error and adds nothing.
            If Not hay(_ultimoConsumo, "ConceptoConsumoDeCombustibles") Then Exit Sub
            Dim e As New XElement(nsCombustibles + "Determinado")
            atributo(e, "impuesto", impuesto)
            atributo(e, "tasa", importe(tasa))
            atributo(e, "importe", importe(importeDeterminado))
            hijo(_ultimoConsumo, nsCombustibles + "Determinados", {"Determinados"}).Add(e)
            requeridos(e, "impuesto", "tasa", "importe")
        End Sub

        Public Sub agregarValesDespensa(ByVal version As String, ByVal tipoOperacion As String, ByVal registroPatronal As String, ByVal numeroDeCuenta As String, ByVal total As Double)
            _vales = complemento(nsVales, "valesdedespensa", "ValesDeDespensa")
            If _vales Is Nothing Then Exit Sub
            atributo(_vales, "version", version)
            atributo(_vales, "tipoOperacion", tipoOperacion)
            atributo(_vales, "registroPatronal", registroPatronal)
            atributo(_vales, "numeroDeCuenta", numeroDeCuenta)
            atributo(_vales, "total", importe(total))
            requeridos(_vales, "version", "tipoOperacion", "numeroDeCuenta", "total")
        End Sub

        Public Sub agregarConceptoValesDespensa(ByVal identificador As String, ByVal fecha As String, ByVal rfc As String, ByVal curp As String, ByVal nombre As String,
                                                ByVal numSeguridadSocial As String, ByVal importeVale As Double)
            If Not hay(_vales, "ValesDeDespensa") Then Exit Sub
            ' These entries are in the vales namespace, not cfdi, so they do not mix with the
            ' Comprobante's own Conceptos.
            Dim e As New XElement(nsVales + "Concepto")
            atributo(e, "identificador", identificador)
            atributo(e, "fecha", fechaISO(fecha, "fecha"))
            atributo(e, "rfc", rfc)
            atributo(e, "curp", curp)
            atributo(e, "nombre", nombre)
            atributo(e, "numSeguridadSocial", numSeguridadSocial)
            atributo(e, "importe", importe(importeVale))
            hijo(_vales, nsVales + "Conceptos", {"Conceptos"}).Add(e)
            ' numSeguridadSocial is written when given but is not among the required attributes.
            requeridos(e, "identificador", "fecha", "rfc", "curp", "nombre", "importe")
        End Sub

        Public Sub agregarLeyendasFiscales(ByVal version As String)
            _leyendas = complemento(nsLeyendas, "leyendasFisc", "LeyendasFiscales")
            If _leyendas Is Nothing Then Exit Sub
            atributo(_leyendas, "version", version)
            requeridos(_leyendas, "version")
        End Sub

        Public Sub agregarLeyenda(ByVal disposicionFiscal As String, ByVal norma As String, ByVal textoLeyenda As String)
            If Not hay(_leyendas, "LeyendasFiscales") Then Exit Sub
            Dim e As New XElement(nsLeyendas + "Leyenda")
            atributo(e, "disposicionFiscal", disposicionFiscal)
            atributo(e, "norma", norma)
            atributo(e, "textoLeyenda", textoLeyenda)
            ' Each Leyenda is appended directly to LeyendasFiscales in call order. Only
            ' textoLeyenda is checked; disposicionFiscal and norma are optional.
            _leyendas.Add(e)
            requeridos(e, "textoLeyenda")
        End Sub

        ''' <summary>
        ''' The used-vehicle complement goes into the last Concepto (a ComplementoConcepto), with its
        ''' InformacionAduanera when a customs number is given.
        ''' </summary>
        Public Sub agregarVehiculoUsados(ByVal version As String, ByVal montoAdquisicion As Double, ByVal montoEnajenacion As Double, ByVal claveVehicular As String,
                                         ByVal marca As String, ByVal tipo As String, ByVal modelo As String, ByVal numeroMotor As String, ByVal numeroSerie As String,
                                         ByVal niv As String, ByVal valor As Double, ByVal numeroAduana As String, ByVal fechaAduana As String, ByVal aduana As String)
            ' complementoConcepto puts this node under the last Concepto's ComplementoConcepto,
            ' creating that container once. Calling it before any Concepto records an error.
            Dim e As XElement = complementoConcepto(nsVehiculo, "vehiculousado", "VehiculoUsado")
            If e Is Nothing Then Exit Sub
            atributo(e, "Version", version)
            atributo(e, "montoAdquisicion", importe(montoAdquisicion))
            atributo(e, "montoEnajenacion", importe(montoEnajenacion))
            atributo(e, "claveVehicular", claveVehicular)
            atributo(e, "marca", marca)
            atributo(e, "tipo", tipo)
            atributo(e, "modelo", modelo)
            atributo(e, "numeroMotor", numeroMotor)
            atributo(e, "numeroSerie", numeroSerie)
            atributo(e, "NIV", niv)
            atributo(e, "valor", importe(valor))
            ' Customs data is added only with a non-blank number. fechaAduana is written as given
            ' and not reformatted.
            If If(numeroAduana, "").Trim() <> "" Then
                Dim aduanera As New XElement(nsVehiculo + "InformacionAduanera")
                atributo(aduanera, "numero", numeroAduana)
                atributo(aduanera, "fecha", fechaAduana)
                atributo(aduanera, "aduana", aduana)
                e.Add(aduanera)
            End If
            requeridos(e, "Version", "montoAdquisicion", "montoEnajenacion", "claveVehicular", "marca", "tipo", "modelo", "valor")
        End Sub

        ''' <summary>
        ''' The school complement (IEDU) of the last Concepto.
        ''' </summary>
        Public Sub agregarEducativas(ByVal version As String, ByVal nombreAlumno As String, ByVal curp As String, ByVal nivelEducativo As String, ByVal autRVOE As String, ByVal rfcPago As String)
            ' This follows the same path as the vehicle complement. A second call for the same
            ' Concepto adds a second instEducativas node rather than replacing the first.
            Dim e As XElement = complementoConcepto(nsIedu, "iedu", "instEducativas")
            If e Is Nothing Then Exit Sub
            atributo(e, "version", version)
            atributo(e, "nombreAlumno", nombreAlumno)
            atributo(e, "CURP", curp)
            atributo(e, "nivelEducativo", nivelEducativo)
            atributo(e, "autRVOE", autRVOE)
            atributo(e, "rfcPago", rfcPago)
            requeridos(e, "version", "nombreAlumno", "CURP", "nivelEducativo", "autRVOE")
        End Sub
#End Region

#Region "Detallista (AMECE)"
        Public Sub agregarDetallista(ByVal tipo As String, ByVal contentVersion As String, ByVal documentStructureVersion As String, ByVal documentStatus As String)
            _detallista = complemento(nsDetallista, "detallista", "detallista")
            If _detallista Is Nothing Then Exit Sub
            ' A Nothing or "" tipo falls back to "SimpleInvoiceType". documentStructureVersion and
            ' documentStatus are the only values checked.
            atributo(_detallista, "type", If(If(tipo, "") = "", "SimpleInvoiceType", tipo))
            atributo(_detallista, "contentVersion", contentVersion)
            atributo(_detallista, "documentStructureVersion", documentStructureVersion)
            atributo(_detallista, "documentStatus", documentStatus)
            requeridos(_detallista, "documentStructureVersion", "documentStatus")
        End Sub

        Public Sub agregarRequestForPaymentIdentification(ByVal entityType As String)
            ' Every detallista child method appends a new node, in call order, under the latest
            ' detallista node. None of them checks for required values.
            detallista("requestForPaymentIdentification", elementoDetallista("entityType", entityType))
        End Sub

        Public Sub agregarSpecialInstruction(ByVal code As String, ByVal text As String)
            ' If(code, "") turns Nothing into an empty attribute. Unlike values passed through
            ' atributo, that empty attribute is still written, though cadenaOriginal skips its
            ' value.
            detallista("specialInstruction", New XAttribute("code", If(code, "")), elementoDetallista("text", text))
        End Sub

        Public Sub agregarOrderIdentification(ByVal tipo As String, ByVal referenceIdentification As String, ByVal referenceDate As String)
            ' The reference element carries both the type attribute and the text. The date goes in
            ' as plain text, without reformatting.
            detallista("orderIdentification", elementoDetallista("referenceIdentification", referenceIdentification, New XAttribute("type", If(tipo, ""))), elementoDetallista("ReferenceDate", referenceDate))
        End Sub

        Public Sub agregarAdditionalInformation(ByVal tipo As String, ByVal referenceIdentification As String)
            detallista("AdditionalInformation", elementoDetallista("referenceIdentification", referenceIdentification, New XAttribute("type", If(tipo, ""))))
        End Sub

        Public Sub agregarDeliveryNote(ByVal referenceIdentification As String, ByVal referenceDate As String)
            detallista("DeliveryNote", elementoDetallista("referenceIdentification", referenceIdentification), elementoDetallista("ReferenceDate", referenceDate))
        End Sub

        Public Sub agregarBuyer(ByVal gln As String, ByVal personOrDepartmentName As String)
            ' Passing Nothing as text gives container elements with no text node, so
            ' contactInformation holds only its nested personOrDepartmentName and text chain.
            detallista("buyer", elementoDetallista("gln", gln), elementoDetallista("contactInformation", Nothing, elementoDetallista("personOrDepartmentName", Nothing, elementoDetallista("text", personOrDepartmentName))))
        End Sub

        Public Sub agregarSeller(ByVal gln As String, ByVal alternatePartyType As String, ByVal alternatePartyIdentification As String)
            detallista("seller", elementoDetallista("gln", gln), elementoDetallista("alternatePartyIdentification", alternatePartyIdentification, New XAttribute("type", If(alternatePartyType, ""))))
        End Sub

        Public Sub agregarAllowanceCharge(ByVal allowanceChargeType As String, ByVal settlementType As String, ByVal sequenceNumber As String, ByVal specialServicesType As String,
                                          ByVal base As String, ByVal percentage As Double)
            ' The node is built with its children first. The three attributes are set afterwards
            ' through atributo, and only when detallista returned a node, so blank values are left
            ' out.
            Dim e As XElement = detallista("allowanceCharge", elementoDetallista("specialServicesType", specialServicesType),
                                           elementoDetallista("monetaryAmountOrPercentage", Nothing, elementoDetallista("rate", Nothing, New XAttribute("base", If(base, "")), elementoDetallista("percentage", importe(percentage)))))
            If e Is Nothing Then Exit Sub
            atributo(e, "allowanceChargeType", allowanceChargeType)
            atributo(e, "settlementType", settlementType)
            atributo(e, "sequenceNumber", sequenceNumber)
        End Sub

        Public Sub agregarLineItem(ByVal tipo As String, ByVal number As Integer, ByVal gtin As String)
            ' The new lineItem becomes the target of the agregarLineItem* calls. Without a
            ' detallista node this stores Nothing, and those calls then record an error.
            _ultimoLineItem = detallista("lineItem", New XAttribute("type", If(tipo, "")), New XAttribute("number", number), elementoDetallista("tradeItemIdentification", Nothing, elementoDetallista("gtin", gtin)))
        End Sub

        Public Sub agregarLineItemAlternateTradeItemIdentification(ByVal identification As String, ByVal tipo As String)
            lineItem(elementoDetallista("alternateTradeItemIdentification", identification, New XAttribute("type", If(tipo, ""))))
        End Sub

        Public Sub agregarLineItemTradeItemDescription(ByVal language As String, ByVal longText As String)
            lineItem(elementoDetallista("tradeItemDescriptionInformation", Nothing, New XAttribute("language", If(language, "")), elementoDetallista("longText", longText)))
        End Sub

        Public Sub agregarLineItemInvoicedQuantity(ByVal quantity As Double, ByVal unitOfMeasure As String)
            ' The quantity is rounded to Decimales places like any amount. unitOfMeasure is
            ' written even when empty.
            lineItem(elementoDetallista("invoicedQuantity", importe(quantity), New XAttribute("unitOfMeasure", If(unitOfMeasure, ""))))
        End Sub

        Public Sub agregarLineItemGrossPrice(ByVal amount As Double)
            lineItem(elementoDetallista("grossPrice", Nothing, elementoDetallista("Amount", importe(amount))))
        End Sub

        Public Sub agregarLineItemNetPrice(ByVal amount As Double)
            lineItem(elementoDetallista("netPrice", Nothing, elementoDetallista("Amount", importe(amount))))
        End Sub

        Public Sub agregarLineItemTotalLineAmount(ByVal grossAmount As Double, ByVal netAmount As Double)
            ' This builds totalLineAmount with gross and net amounts, each wrapped in its own
            ' Amount element, in one call.
            lineItem(elementoDetallista("totalLineAmount", Nothing, elementoDetallista("grossAmount", Nothing, elementoDetallista("Amount", importe(grossAmount))), elementoDetallista("netAmount", Nothing, elementoDetallista("Amount", importe(netAmount)))))
        End Sub

        Public Sub agregarTotalAmount(ByVal amount As Double)
            detallista("totalAmount", elementoDetallista("Amount", importe(amount)))
        End Sub

        Public Sub agregarTotalAllowanceCharge(ByVal allowanceOrChargeType As String, ByVal specialServicesType As String, ByVal amount As Double)
            detallista("TotalAllowanceCharge", New XAttribute("allowanceOrChargeType", If(allowanceOrChargeType, "")), elementoDetallista("specialServicesType", specialServicesType), elementoDetallista("Amount", importe(amount)))
        End Sub

        ' An element of the detallista namespace with an optional text and its contents.
        Private Function elementoDetallista(ByVal nombre As String, ByVal texto As String, ParamArray contenido As Object()) As XElement
            ' XElement takes the ParamArray as its content and skips the Nothing items in it. The
            ' text is added after that content, so it follows any child elements or attributes.
            Dim e As New XElement(nsDetallista + nombre, contenido)
            ' A Nothing texto adds no text node, while "" adds an empty one. Callers pass Nothing
            ' for pure containers.
            If texto IsNot Nothing Then e.Add(New XText(texto))
            Return e
        End Function

        Private Function detallista(ByVal nombre As String, ParamArray contenido As Object()) As XElement
            ' This returns Nothing after the error is recorded, so callers that use the result,
            ' such as agregarAllowanceCharge and agregarLineItem, can stop.
            If Not hay(_detallista, "detallista") Then Return Nothing
            Dim e As XElement = elementoDetallista(nombre, Nothing, contenido)
            _detallista.Add(e)
            Return e
        End Function

        Private Sub lineItem(ByVal contenido As XElement)
            If Not hay(_ultimoLineItem, "lineItem") Then Exit Sub
            ' Content is appended in call order to the latest lineItem only.
            _ultimoLineItem.Add(contenido)
        End Sub
#End Region

#Region "Nómina 1.2"
        ''' <summary>
        ''' Starts the nómina 1.2 complement. Dates may come in the culture's format; the totals are
        ''' texts, and an empty one is left out.
        ''' </summary>
        Public Sub agregarNomina12(ByVal version As String, ByVal tipoNomina As String, ByVal fechaPago As String, ByVal fechaInicialPago As String, ByVal fechaFinalPago As String,
                                   ByVal numDiasPagados As String, ByVal totalPercepciones As String, ByVal totalDeducciones As String, ByVal totalOtrosPagos As String)
            ' A second call adds a second Nomina node, and _nomina then follows the latest one.
            _nomina = complemento(nsNomina, "nomina12", "Nomina")
            If _nomina Is Nothing Then Exit Sub
            ' The nómina schema is appended to the root's schemaLocation. The Contains test keeps
            ' it from being added twice however many times this runs.
            Dim ubicacion As XAttribute = _comprobante.Attribute(nsXsi + "schemaLocation")
            If ubicacion IsNot Nothing AndAlso Not ubicacion.Value.Contains(nsNomina.NamespaceName) Then
                ubicacion.Value &= " " & nsNomina.NamespaceName & " http://www.sat.gob.mx/sitio_internet/cfd/nomina/nomina12.xsd"
            End If
            atributo(_nomina, "Version", version)
            atributo(_nomina, "TipoNomina", tipoNomina)
            ' fechaCorta drops the time. For example, "15/03/2017 08:00" in a day-first culture
            ' becomes "2017-03-15".
            atributo(_nomina, "FechaPago", fechaCorta(fechaPago, "FechaPago"))
            atributo(_nomina, "FechaInicialPago", fechaCorta(fechaInicialPago, "FechaInicialPago"))
            atributo(_nomina, "FechaFinalPago", fechaCorta(fechaFinalPago, "FechaFinalPago"))
            ' "0.###" keeps up to three decimals without trailing zeros: "15" stays "15", "15.50"
            ' becomes "15.5", and "0.3333" becomes "0.333".
            atributo(_nomina, "NumDiasPagados", numero(numDiasPagados, "NumDiasPagados", "0.###"))
            ' monto writes two decimals. An empty total returns "", and atributo leaves the
            ' attribute out, which is how the optional totals are skipped.
            atributo(_nomina, "TotalPercepciones", monto(totalPercepciones, "TotalPercepciones"))
            atributo(_nomina, "TotalDeducciones", monto(totalDeducciones, "TotalDeducciones"))
            atributo(_nomina, "TotalOtrosPagos", monto(totalOtrosPagos, "TotalOtrosPagos"))
            requeridos(_nomina, "Version", "TipoNomina", "FechaPago", "FechaInicialPago", "FechaFinalPago", "NumDiasPagados")
        End Sub

        Public Sub agregarNominaEmisor12(ByVal curp As String, ByVal registroPatronal As String, ByVal rfcPatronOrigen As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            ' The nómina Emisor is one shared node. No attribute of it is checked as required.
            Dim e As XElement = hijo(_nomina, nsNomina + "Emisor", ordenNomina)
            atributo(e, "Curp", curp)
            atributo(e, "RegistroPatronal", registroPatronal)
            atributo(e, "RfcPatronOrigen", rfcPatronOrigen)
        End Sub

        Public Sub agregarNominaEmisorEntidadSNCF12(ByVal origenRecurso As String, ByVal montoRecursoPropio As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            ' EntidadSNCF lives inside the nómina Emisor, which is created here on first use if
            ' agregarNominaEmisor12 has not run.
            Dim e As XElement = hijo(hijo(_nomina, nsNomina + "Emisor", ordenNomina), nsNomina + "EntidadSNCF", {"EntidadSNCF"})
            atributo(e, "OrigenRecurso", origenRecurso)
            atributo(e, "MontoRecursoPropio", monto(montoRecursoPropio, "MontoRecursoPropio"))
            requeridos(e, "OrigenRecurso")
        End Sub

        Public Sub agregarNominaReceptor12(ByVal curp As String, ByVal numSeguridadSocial As String, ByVal fechaInicioRelLaboral As String, ByVal antiguedad As String,
                                           ByVal tipoContrato As String, ByVal sindicalizado As String, ByVal tipoJornada As String, ByVal tipoRegimen As String,
                                           ByVal numEmpleado As String, ByVal departamento As String, ByVal puesto As String, ByVal riesgoPuesto As String,
                                           ByVal periodicidadPago As String, ByVal banco As String, ByVal cuentaBancaria As String, ByVal salarioBaseCotApor As String,
                                           ByVal salarioDiarioIntegrado As String, ByVal claveEntFed As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            Dim e As XElement = hijo(_nomina, nsNomina + "Receptor", ordenNomina)
            atributo(e, "Curp", curp)
            atributo(e, "NumSeguridadSocial", numSeguridadSocial)
            atributo(e, "FechaInicioRelLaboral", fechaCorta(fechaInicioRelLaboral, "FechaInicioRelLaboral"))
            ' The attribute name keeps the ü exactly as written.
            atributo(e, "Antigüedad", antiguedad)
            atributo(e, "TipoContrato", tipoContrato)
            atributo(e, "Sindicalizado", sindicalizado)
            atributo(e, "TipoJornada", tipoJornada)
            atributo(e, "TipoRegimen", tipoRegimen)
            atributo(e, "NumEmpleado", numEmpleado)
            atributo(e, "Departamento", departamento)
            atributo(e, "Puesto", puesto)
            atributo(e, "RiesgoPuesto", riesgoPuesto)
            atributo(e, "PeriodicidadPago", periodicidadPago)
            atributo(e, "Banco", banco)
            atributo(e, "CuentaBancaria", cuentaBancaria)
            ' Both salary values go through monto, so they are written with two decimals, or left
            ' out when blank.
            atributo(e, "SalarioBaseCotApor", monto(salarioBaseCotApor, "SalarioBaseCotApor"))
            atributo(e, "SalarioDiarioIntegrado", monto(salarioDiarioIntegrado, "SalarioDiarioIntegrado"))
            atributo(e, "ClaveEntFed", claveEntFed)
            requeridos(e, "Curp", "TipoContrato", "TipoRegimen", "NumEmpleado", "PeriodicidadPago", "ClaveEntFed")
        End Sub

        Public Sub agregarNominaPercepciones12(ByVal totalSueldos As String, ByVal totalSeparacionIndemnizacion As String, ByVal totalJubilacionPensionRetiro As String,
                                               ByVal totalGravado As String, ByVal totalExento As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            ' Percepciones is a single node. A second call rewrites its totals, and a blank total
            ' removes the attribute set earlier.
            Dim e As XElement = hijo(_nomina, nsNomina + "Percepciones", ordenNomina)
            atributo(e, "TotalSueldos", monto(totalSueldos, "TotalSueldos"))
            atributo(e, "TotalSeparacionIndemnizacion", monto(totalSeparacionIndemnizacion, "TotalSeparacionIndemnizacion"))
            atributo(e, "TotalJubilacionPensionRetiro", monto(totalJubilacionPensionRetiro, "TotalJubilacionPensionRetiro"))
            atributo(e, "TotalGravado", monto(totalGravado, "TotalGravado"))
            atributo(e, "TotalExento", monto(totalExento, "TotalExento"))
            requeridos(e, "TotalGravado", "TotalExento")
        End Sub

        Public Sub agregarNominaPercepcionesPercepcion12(ByVal tipoPercepcion As String, ByVal clave As String, ByVal concepto As String, ByVal importeGravado As String, ByVal importeExento As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            ' Percepciones is created if needed, and each call makes a new Percepcion after the
            ' last one.
            Dim e As XElement = hijo(hijo(_nomina, nsNomina + "Percepciones", ordenNomina), nsNomina + "Percepcion", ordenPercepciones, True)
            atributo(e, "TipoPercepcion", tipoPercepcion)
            atributo(e, "Clave", clave)
            atributo(e, "Concepto", concepto)
            atributo(e, "ImporteGravado", monto(importeGravado, "ImporteGravado"))
            atributo(e, "ImporteExento", monto(importeExento, "ImporteExento"))
            ' This is remembered as the target of agregarNominaPercepcionesPercepcionHorasExtra12.
            _ultimaPercepcion = e
            requeridos(e, "TipoPercepcion", "Clave", "Concepto", "ImporteGravado", "ImporteExento")
        End Sub

        ''' <summary>
        ''' The overtime of the last Percepcion.
        ''' </summary>
        Public Sub agregarNominaPercepcionesPercepcionHorasExtra12(ByVal dias As String, ByVal tipoHoras As String, ByVal horasExtra As String, ByVal importePagado As String)
            ' Each call adds another HorasExtra to the latest Percepcion, so overtime must be
            ' added right after its Percepcion.
            If Not hay(_ultimaPercepcion, "Percepcion") Then Exit Sub
            Dim e As New XElement(nsNomina + "HorasExtra")
            atributo(e, "Dias", dias)
            atributo(e, "TipoHoras", tipoHoras)
            atributo(e, "HorasExtra", horasExtra)
            atributo(e, "ImportePagado", monto(importePagado, "ImportePagado"))
            _ultimaPercepcion.Add(e)
            requeridos(e, "Dias", "TipoHoras", "HorasExtra", "ImportePagado")
        End Sub

        ''' <summary>
        ''' The single SeparacionIndemnizacion node of the Percepciones (a new call replaces it). It goes
        ''' in only when the Percepciones carry TotalSeparacionIndemnizacion, as the schema ties the two.
        ''' </summary>
        Public Sub agregarNominaPercepcionesSeparacionIndemnizacion12(ByVal totalPagado As String, ByVal numAnosServicio As String, ByVal ultimoSueldoMensOrd As String,
                                                                      ByVal ingresoAcumulable As String, ByVal ingresoNoAcumulable As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            Dim percepciones As XElement = hijo(_nomina, nsNomina + "Percepciones", ordenNomina)
            ' When the total is missing, the call returns with no error and no schema message.
            ' agregarNominaPercepciones12 must therefore set TotalSeparacionIndemnizacion first.
            If percepciones.Attribute("TotalSeparacionIndemnizacion") Is Nothing Then Exit Sub
            Dim e As XElement = hijo(percepciones, nsNomina + "SeparacionIndemnizacion", ordenPercepciones)
            ' Clearing the old attributes means an argument left blank on a later call does not
            ' leave an older value behind.
            e.RemoveAttributes()
            atributo(e, "TotalPagado", monto(totalPagado, "TotalPagado"))
            ' The years of service are written as given, not reformatted as a number.
            atributo(e, "NumAñosServicio", numAnosServicio)
            atributo(e, "UltimoSueldoMensOrd", monto(ultimoSueldoMensOrd, "UltimoSueldoMensOrd"))
            atributo(e, "IngresoAcumulable", monto(ingresoAcumulable, "IngresoAcumulable"))
            atributo(e, "IngresoNoAcumulable", monto(ingresoNoAcumulable, "IngresoNoAcumulable"))
            requeridos(e, "TotalPagado", "NumAñosServicio", "UltimoSueldoMensOrd", "IngresoAcumulable", "IngresoNoAcumulable")
        End Sub

        Public Sub agregarNominaDeducciones12(ByVal totalOtrasDeducciones As String, ByVal totalImpuestosRetenidos As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            ' Deducciones is a single node. Its totals are optional and are not checked.
            Dim e As XElement = hijo(_nomina, nsNomina + "Deducciones", ordenNomina)
            atributo(e, "TotalOtrasDeducciones", monto(totalOtrasDeducciones, "TotalOtrasDeducciones"))
            atributo(e, "TotalImpuestosRetenidos", monto(totalImpuestosRetenidos, "TotalImpuestosRetenidos"))
        End Sub

        Public Sub agregarNominaDeduccionesDeduccion12(ByVal tipoDeduccion As String, ByVal clave As String, ByVal concepto As String, ByVal importeDeduccion As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            Dim e As New XElement(nsNomina + "Deduccion")
            atributo(e, "TipoDeduccion", tipoDeduccion)
            atributo(e, "Clave", clave)
            atributo(e, "Concepto", concepto)
            atributo(e, "Importe", monto(importeDeduccion, "Importe"))
            ' Deducciones is created without totals if this runs first. Deductions are appended in
            ' call order.
            hijo(_nomina, nsNomina + "Deducciones", ordenNomina).Add(e)
            requeridos(e, "TipoDeduccion", "Clave", "Concepto", "Importe")
        End Sub

        Public Sub agregarNominaOtrosPagosOtroPago12(ByVal tipoOtroPago As String, ByVal clave As String, ByVal concepto As String, ByVal importeOtroPago As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            Dim e As New XElement(nsNomina + "OtroPago")
            atributo(e, "TipoOtroPago", tipoOtroPago)
            atributo(e, "Clave", clave)
            atributo(e, "Concepto", concepto)
            atributo(e, "Importe", monto(importeOtroPago, "Importe"))
            ' This appends to the OtrosPagos container and remembers the entry for
            ' SubsidioAlEmpleo.
            hijo(_nomina, nsNomina + "OtrosPagos", ordenNomina).Add(e)
            _ultimoOtroPago = e
            requeridos(e, "TipoOtroPago", "Clave", "Concepto", "Importe")
        End Sub

        ''' <summary>
        ''' The employment subsidy of the last OtroPago.
        ''' </summary>
        Public Sub agregarNominaOtrosPagosOtroPagoSubsidioAlEmpleo12(ByVal subsidioCausado As String)
            If Not hay(_ultimoOtroPago, "OtroPago") Then Exit Sub
            ' The two-name order puts SubsidioAlEmpleo ahead of a CompensacionSaldosAFavor already
            ' present. A repeated call reuses and rewrites the same subsidy.
            Dim e As XElement = hijo(_ultimoOtroPago, nsNomina + "SubsidioAlEmpleo", {"SubsidioAlEmpleo", "CompensacionSaldosAFavor"})
            atributo(e, "SubsidioCausado", monto(subsidioCausado, "SubsidioCausado"))
            requeridos(e, "SubsidioCausado")
        End Sub

        Public Sub agregarNominaIncapacidadesIncapacidad12(ByVal diasIncapacidad As String, ByVal tipoIncapacidad As String, ByVal importeMonetario As String)
            If Not hay(_nomina, "Nomina") Then Exit Sub
            Dim e As New XElement(nsNomina + "Incapacidad")
            atributo(e, "DiasIncapacidad", diasIncapacidad)
            atributo(e, "TipoIncapacidad", tipoIncapacidad)
            atributo(e, "ImporteMonetario", monto(importeMonetario, "ImporteMonetario"))
            ' Incapacidades is last in ordenNomina, so it stays after OtrosPagos whatever the call
            ' order.
            hijo(_nomina, nsNomina + "Incapacidades", ordenNomina).Add(e)
            requeridos(e, "DiasIncapacidad", "TipoIncapacidad")
        End Sub
#End Region

#Region "Addenda"
        ''' <summary>
        ''' Sets the Addenda from an XML fragment (&lt;cfdi:Addenda&gt;...&lt;/cfdi:Addenda&gt;, the
        ''' prefix may come undeclared); a new call replaces the previous Addenda.
        ''' </summary>
        Public Sub AgregarAddenda(ByVal addenda As String)
            ' This checks the root itself instead of calling nodo, so the error message names the
            ' Addenda.
            If _comprobante Is Nothing Then
                ponerError("Debe agregar el nodo Comprobante antes de la Addenda.")
                Exit Sub
            End If
            Dim fragmento As XElement
            Try
                ' The fragment is wrapped in an element that declares cfdi. That lets a
                ' cfdi:Addenda without its own xmlns parse, and lets several top-level elements be
                ' given at once. A parse failure is recorded and the existing Addenda is kept.
                fragmento = XElement.Parse("<r xmlns:cfdi=""" & nsCfdi.NamespaceName & """>" & If(addenda, "") & "</r>")
            Catch ex As Exception
                ponerError("La addenda no es un XML válido. " & ex.Message)
                Exit Sub
            End Try
            Dim nueva As New XElement(nsCfdi + "Addenda")
            ' For example, "<cfdi:Addenda><a/></cfdi:Addenda><b/>" gives one Addenda holding a and
            ' b. Top-level text between the elements is dropped, because only elements are read.
            For Each e As XElement In fragmento.Elements()
                If e.Name = nsCfdi + "Addenda" Then nueva.Add(e.Elements()) Else nueva.Add(e)
            Next
            ' The old Addenda is removed first, so hijo creates a fresh one in the last place
            ' instead of returning the old one.
            Dim anterior As XElement = _comprobante.Element(nsCfdi + "Addenda")
            If anterior IsNot Nothing Then anterior.Remove()
            ' Elements that already have a parent are copied when they are added. An empty or
            ' text-only fragment still leaves an empty Addenda.
            hijo(_comprobante, nsCfdi + "Addenda", ordenComprobante).Add(nueva.Elements())
        End Sub

        ''' <summary>
        ''' Takes the Addenda out of a CFDI text (it is not sent to be stamped) and keeps it for
        ''' PegarAddenda. The rest of the text is left as it is.
        ''' </summary>
        Public Function QuitarAddenda(ByVal xmlCFDI As String) As String
            If xmlCFDI Is Nothing Then Return xmlCFDI
            ' This works on the raw text and matches the cfdi prefix literally. An Addenda written
            ' with another prefix is not found, and the text is returned unchanged.
            Dim inicio As Integer = xmlCFDI.IndexOf("<cfdi:Addenda")
            If inicio < 0 Then Return xmlCFDI
            ' The closing tag is searched for from the start tag onward, so only the first Addenda
            ' is handled.
            Dim fin As Integer = xmlCFDI.IndexOf("</cfdi:Addenda>", inicio)
            If fin >= 0 Then
                fin += "</cfdi:Addenda>".Length
            Else
                ' This handles the self-closing form. When no "/>" exists, IndexOf gives -1 and
                ' fin becomes 1, which the next check rejects. Otherwise fin points just past
                ' "/>".
                fin = xmlCFDI.IndexOf("/>", inicio) + 2
                If fin < 2 Then Return xmlCFDI
            End If
            ' The cut text replaces any Addenda kept from an earlier call.
            _addendaRetirada = xmlCFDI.Substring(inicio, fin - inicio)
            Return xmlCFDI.Remove(inicio, fin - inicio)
        End Function

        ''' <summary>
        ''' Puts the Addenda taken by QuitarAddenda back at the end of the (stamped) CFDI text.
        ''' </summary>
        Public Function PegarAddenda(ByVal xmlCFDI As String) As String
            ' Nothing happens without a stored Addenda, or when the text already has one, so
            ' calling this twice does not duplicate it.
            If xmlCFDI Is Nothing OrElse _addendaRetirada = "" OrElse xmlCFDI.Contains("<cfdi:Addenda") Then Return xmlCFDI
            ' LastIndexOf finds the root's closing tag. The Addenda is inserted right before it,
            ' as the last child of the Comprobante.
            Dim cierre As Integer = xmlCFDI.LastIndexOf("</cfdi:Comprobante>")
            If cierre < 0 Then Return xmlCFDI
            Return xmlCFDI.Insert(cierre, _addendaRetirada)
        End Function
#End Region

#Region "Sellado, escritura y código QR"
        ''' <summary>
        ''' Checks the comprobante and seals it: the certificate's number and Base64 go into it, and its
        ''' sello is the SHA-256 RSA signature (Base64) of the cadena original made with the private key
        ''' (Base64 of the .key file) opened with its password. Nothing is sealed while an error stands.
        ''' </summary>
        Public Sub generaXMLBase64(ByVal llaveBase64 As String, ByVal clave As String)
            ' A standing error, for example from a bad certificate or a failed escribirXML, stops
            ' sealing at once.
            If _mensajeError <> "" Then Exit Sub
            If _comprobante Is Nothing Then
                ponerError("No se ha agregado el nodo Comprobante.")
                Exit Sub
            End If
            ' All three structure checks run before the exit, but ponerError keeps only the first
            ' message.
            If _comprobante.Element(nsCfdi + "Emisor") Is Nothing Then ponerError("El comprobante no tiene Emisor.")
            If _comprobante.Element(nsCfdi + "Receptor") Is Nothing Then ponerError("El comprobante no tiene Receptor.")
            Dim conceptos As XElement = _comprobante.Element(nsCfdi + "Conceptos")
            If conceptos Is Nothing OrElse Not conceptos.HasElements Then ponerError("El comprobante no tiene conceptos.")
            If _mensajeError <> "" Then Exit Sub
            ' This is called for its side effect: it creates an empty Impuestos node in its place
            ' when none was added, so a sealed comprobante always has one.
            nodo("Impuestos")
            ' Only the first schema message is quoted in MensajeError. The full list stays in
            ' Esquema.
            If _esquema.Errores.Mensajes.Count > 0 Then
                ponerError("El comprobante no cumple con el esquema: " & _esquema.Errores.Mensajes(0))
                Exit Sub
            End If
            sellar(llaveBase64, clave)
        End Sub

        ''' <summary>
        ''' Seals again a CFDI that was already built (for example after its fecha changed), with the
        ''' company's certificate and key. A non-empty noCertificado replaces the certificate's number.
        ''' The result is in Xml.
        ''' </summary>
        Public Sub resellarXMLBase64(ByVal xmlCFDI As String, ByVal certificadoBase64 As String, ByVal llaveBase64 As String, ByVal clave As String, ByVal noCertificado As String)
            ' Only MensajeError is reset. Esquema's messages and the stored certificate fields
            ' stay as they were, and this path does not consult the schema messages.
            _mensajeError = ""
            Try
                ' The parsed root replaces the current document. Leading and trailing whitespace
                ' is trimmed, and a Nothing text is parsed as "".
                _comprobante = XDocument.Parse(If(xmlCFDI, "").Trim()).Root
            Catch ex As Exception
                _comprobante = Nothing
                ponerError("El XML del comprobante no es válido. " & ex.Message)
                Exit Sub
            End Try
            ' Both the namespace and the local name must match, so a root with any other name is
            ' rejected.
            If _comprobante.Name <> nsCfdi + "Comprobante" Then
                ponerError("El XML no es un comprobante fiscal digital.")
                Exit Sub
            End If
            ' This can set an error, which then skips the sealing below.
            agregarCertificadoBase64(certificadoBase64)
            ' The given number is applied after the certificate loads, so it wins over the
            ' certificate's own serial.
            If If(noCertificado, "") <> "" Then _noCertificado = noCertificado
            If _mensajeError = "" Then sellar(llaveBase64, clave)
        End Sub

        Private Sub sellar(ByVal llaveBase64 As String, ByVal clave As String)
            ' A missing certificate is the first thing checked, before the key is even decoded.
            If _certificadoBase64 = "" Then
                ponerError("No se ha agregado el certificado de la empresa.")
                Exit Sub
            End If
            Dim cer As New RVCertificados.Certificado
            ' The certificate is loaded again from the stored Base64 so that the private key can
            ' be attached to it.
            cer.cargarBytes(Convert.FromBase64String(_certificadoBase64))
            Dim llave As New RVCertificados.LlavePrivada
            Try
                ' A decode failure or an exception while loading the key gives one fixed message.
                ' A key that loads but reports a problem gives its own message below.
                llave.cargarBytes(Convert.FromBase64String(If(llaveBase64, "")), clave)
            Catch ex As Exception
                ponerError("La llave privada de la empresa no es válida o no se ha configurado.")
                Exit Sub
            End Try
            If llave.MensajeDeError <> "" Then
                ponerError(llave.MensajeDeError)
                Exit Sub
            End If
            ' Any error the certificate reports after taking the key stops the sealing before the
            ' document is touched.
            cer.cargarLlavePrivada(llave)
            If cer.MensajeDeError <> "" Then
                ponerError(cer.MensajeDeError)
                Exit Sub
            End If
            ' Setting sello to "" first gives it a place before ordenarAtributos runs, so the
            ' final value lands between fecha and formaDePago. Its value is left out of the cadena
            ' in any case.
            _comprobante.SetAttributeValue("sello", "")
            _comprobante.SetAttributeValue("noCertificado", _noCertificado)
            _comprobante.SetAttributeValue("certificado", _certificadoBase64)
            ' The order must be fixed before the cadena is built, because cadenaOriginal reads
            ' attributes in their stored order.
            ordenarAtributos()
            ' The signature covers the cadena built from the reordered attributes, including
            ' noCertificado.
            Dim sello As String = llave.sellar(cadenaOriginal(), "SHA-256withRSA")
            If llave.MensajeDeError <> "" Then
                ponerError(llave.MensajeDeError)
                Exit Sub
            End If
            ' Setting an existing attribute keeps its position, so the sealed sello stays in its
            ' ordered slot.
            _comprobante.SetAttributeValue("sello", sello)
        End Sub

        ''' <summary>
        ''' The cadena original in its plain form: "||", the values of every attribute of every node in
        ''' document order joined by "|" (spaces collapsed; empty values, namespace declarations, the
        ''' schema location and the Comprobante's sello and certificado left out; the Addenda and a
        ''' stamp left out), then "||".
        ''' </summary>
        Private Function cadenaOriginal() As String
            Dim valores As New List(Of String)
            ' DescendantsAndSelf yields the root first and then every element depth-first in
            ' document order. So Emisor's values come before its DomicilioFiscal's, and those
            ' before Receptor's.
            For Each e As XElement In _comprobante.DescendantsAndSelf()
                ' The element and all its ancestors are tested. Anything inside an Addenda, or
                ' inside a TimbreFiscalDigital matched by local name in any namespace, is skipped.
                If e.AncestorsAndSelf().Any(Function(a) a.Name = nsCfdi + "Addenda" Or a.Name.LocalName = "TimbreFiscalDigital") Then Continue For
                For Each a As XAttribute In e.Attributes()
                    ' Namespace declarations and schemaLocation are layout, not data, so they
                    ' never enter the cadena.
                    If a.IsNamespaceDeclaration Or a.Name = nsXsi + "schemaLocation" Then Continue For
                    ' Only the root's sello and certificado are skipped. noCertificado stays in,
                    ' and an attribute named sello on any other node is kept.
                    If e Is _comprobante And (a.Name.LocalName = "sello" Or a.Name.LocalName = "certificado") Then Continue For
                    ' Runs of spaces, tabs and line breaks collapse to one space, and the ends are
                    ' trimmed. For example, "  Calle   Uno\t" becomes "Calle Uno".
                    Dim valor As String = String.Join(" ", a.Value.Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
                    ' Empty values, such as the empty attributes that the detallista methods may
                    ' write, add nothing and no extra separator.
                    If valor <> "" Then valores.Add(valor)
                Next
            Next
            ' For example, values "3.2", "A" and "7" give "||3.2|A|7||". With no values at all,
            ' the result is "||||".
            Return "||" & String.Join("|", valores) & "||"
        End Function

        Private Sub ordenarAtributos()
            ' The attributes are copied to a list before being removed, so they can be added back
            ' in the new order.
            Dim atributos As List(Of XAttribute) = _comprobante.Attributes().ToList()
            _comprobante.RemoveAttributes()
            ' Namespace declarations and xsi attributes go first and keep their relative order.
            For Each a As XAttribute In atributos.Where(Function(x) x.IsNamespaceDeclaration Or x.Name.Namespace = nsXsi)
                _comprobante.Add(a)
            Next
            ' Known names take their index in ordenAtributos, and unknown names take its length,
            ' so they go last. OrderBy is stable, so a Comprobante holding total before subTotal
            ' comes back as subTotal, total, and unknown names keep their own order.
            For Each a As XAttribute In atributos.Where(Function(x) Not x.IsNamespaceDeclaration And x.Name.Namespace <> nsXsi).
                                                  OrderBy(Function(x) If(Array.IndexOf(ordenAtributos, x.Name.LocalName) < 0, ordenAtributos.Length, Array.IndexOf(ordenAtributos, x.Name.LocalName)))
                _comprobante.Add(a)
            Next
        End Sub

        ''' <summary>
        ''' Writes xmlCFDI into carpeta\nombreArchivo in UTF-8 without a byte-order mark.
        ''' </summary>
        Public Sub escribirXML(ByVal xmlCFDI As String, ByVal carpeta As String, ByVal nombreArchivo As String)
            Try
                ' Path.Combine joins folder and name, and an existing file is overwritten. A
                ' failure is recorded in MensajeError, which then also blocks a later
                ' generaXMLBase64 on this instance.
                File.WriteAllText(Path.Combine(carpeta, nombreArchivo), If(xmlCFDI, ""), New UTF8Encoding(False))
            Catch ex As Exception
                ponerError("Error al escribir el archivo XML. " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' The QR code of texto as a PNG image.
        ''' </summary>
        Public Function ConvertirQrCode(ByVal texto As String) As Byte()
            ' The object is disposed when the Using block ends. A Nothing text is sent as "".
            Using evlaFen As New Global.clsEvlaFen
                Return evlaFen.ConvertirQrCode(If(texto, ""), 200)
            End Using
        End Function
#End Region

#Region "Auxiliares"
        Private Sub ponerError(ByVal mensaje As String)
            ' Later errors are dropped, so the message always names the first problem found.
            If _mensajeError = "" Then _mensajeError = mensaje
        End Sub

        Private Function valorComprobante(ByVal nombre As String) As String
            If _comprobante Is Nothing Then Return ""
            ' Attributes are looked up by plain name, without a namespace, which is how every
            ' Comprobante attribute here is stored.
            Dim a As XAttribute = _comprobante.Attribute(nombre)
            Return If(a Is Nothing, "", a.Value)
        End Function

        ' The cfdi: node of the Comprobante with that name, made in its place when missing.
        Private Function nodo(ByVal nombre As String) As XElement
            ' Every top-level add goes through here. Without a Comprobante it records an error and
            ' returns Nothing, which each caller checks before writing.
            If _comprobante Is Nothing Then
                ponerError("Debe agregar el nodo Comprobante antes del nodo " & nombre & ".")
                Return Nothing
            End If
            Return hijo(_comprobante, nsCfdi + nombre, ordenComprobante)
        End Function

        ' The child of padre with that name (a new one when nuevo), placed after the children that come
        ' before it or beside it in orden.
        Private Function hijo(ByVal padre As XElement, ByVal nombre As XName, ByVal orden As String(), Optional ByVal nuevo As Boolean = False) As XElement
            ' Without nuevo, an existing child with exactly that name is returned, so single nodes
            ' are shared by every call that names them.
            If Not nuevo Then
                Dim existente As XElement = padre.Element(nombre)
                If existente IsNot Nothing Then Return existente
            End If
            Dim e As New XElement(nombre)
            ' Names missing from orden get -1 here.
            Dim posicion As Integer = Array.IndexOf(orden, nombre.LocalName)
            Dim anterior As XElement = Nothing
            For Each h As XElement In padre.Elements()
                ' A child counts as coming before the new node when its index is at or below the
                ' new node's. Example: the Comprobante holds Emisor, Conceptos and Complemento,
                ' and Receptor (position 1) is added. Emisor (0) becomes anterior, while Conceptos
                ' (2) and Complemento (4) do not, so Receptor goes right after Emisor.
                If Array.IndexOf(orden, h.Name.LocalName) <= posicion Then anterior = h
            Next
            ' When no child comes before it, the new node becomes the first child.
            If anterior Is Nothing Then padre.AddFirst(e) Else anterior.AddAfterSelf(e)
            Return e
        End Function

        Private Function complemento(ByVal ns As XNamespace, ByVal prefijo As String, ByVal nombre As String) As XElement
            ' All complements share one Complemento container, which is created in its place on
            ' first use.
            Dim contenedor As XElement = nodo("Complemento")
            If contenedor Is Nothing Then Return Nothing
            ' The complement's own prefix is declared on its node, so it serializes with that
            ' prefix.
            Dim e As New XElement(ns + nombre, New XAttribute(XNamespace.Xmlns + prefijo, ns.NamespaceName))
            contenedor.Add(e)
            Return e
        End Function

        Private Function complementoConcepto(ByVal ns As XNamespace, ByVal prefijo As String, ByVal nombre As String) As XElement
            ' Concept complements always go under the most recent Concepto. Without one, an error
            ' is recorded.
            If Not hay(_ultimoConcepto, "Concepto") Then Return Nothing
            Dim e As New XElement(ns + nombre, New XAttribute(XNamespace.Xmlns + prefijo, ns.NamespaceName))
            hijo(_ultimoConcepto, nsCfdi + "ComplementoConcepto", {"ComplementoConcepto"}).Add(e)
            Return e
        End Function

        Private Function hay(ByVal padre As XElement, ByVal nombre As String) As Boolean
            ' Both an error and a False result come from a missing parent. Callers stop on False,
            ' so nothing is written into an unrelated node.
            If padre Is Nothing Then ponerError("Debe agregar el nodo " & nombre & " antes de sus nodos hijos.")
            Return padre IsNot Nothing
        End Function

        ' Sets an attribute with its spaces collapsed; an empty value leaves it out.
        Private Sub atributo(ByVal e As XElement, ByVal nombre As String, ByVal valor As String)
            ' Runs of spaces, tabs and line breaks become one space, and Nothing becomes "". For
            ' example, " A  B " becomes "A B".
            Dim limpio As String = String.Join(" ", If(valor, "").Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
            ' A blank value sets Nothing, which removes an attribute already present. A later call
            ' with a blank argument therefore clears the earlier value.
            e.SetAttributeValue(nombre, If(limpio = "", Nothing, limpio))
        End Sub

        Private Sub requeridos(ByVal e As XElement, ParamArray nombres As String())
            For Each nombre As String In nombres
                ' Only a missing attribute is reported. A present value that is out of range or
                ' badly formed passes this check.
                If e.Attribute(nombre) Is Nothing Then
                    ' The message names the element by its local name. The same text can repeat
                    ' when several nodes of one kind lack the same attribute.
                    _esquema.Errores.Mensajes.Add("El atributo " & nombre & " del nodo " & e.Name.LocalName & " es requerido.")
                End If
            Next
        End Sub

        Private Function importe(ByVal valor As Double) As String
            ' The value is rounded away from zero first and then formatted with exactly _decimales
            ' digits in the invariant culture. For example, 1234.5 with 2 decimals gives
            ' "1234.50", and -0.5 with 0 decimals gives "-1".
            Return Math.Round(valor, _decimales, MidpointRounding.AwayFromZero).ToString("F" & _decimales, CultureInfo.InvariantCulture)
        End Function

        ' A number given as text (the culture's or invariant form) in the given format; "" stays "".
        Private Function numero(ByVal valor As String, ByVal nombre As String, ByVal formato As String) As String
            If If(valor, "").Trim() = "" Then Return ""
            Dim n As Double
            ' The current culture is tried first and the invariant one second, and
            ' NumberStyles.Any accepts group separators and currency signs. So "1.234,5" in a
            ' culture that writes numbers that way gives 1234.5, and text it cannot read is tried
            ' again in the invariant form.
            If Double.TryParse(valor, NumberStyles.Any, CultureInfo.CurrentCulture, n) OrElse Double.TryParse(valor, NumberStyles.Any, CultureInfo.InvariantCulture, n) Then
                Return n.ToString(formato, CultureInfo.InvariantCulture)
            End If
            ' A bad number is kept as given, so the attribute still shows it. The message then
            ' blocks sealing.
            _esquema.Errores.Mensajes.Add("El valor " & valor & " del atributo " & nombre & " no es un número válido.")
            Return valor
        End Function

        ' Amounts of the nómina 1.2 complement carry two decimals.
        Private Function monto(ByVal valor As String, ByVal nombre As String) As String
            ' For example, "1500" becomes "1500.00", "12.5" becomes "12.50", and "" stays "" so
            ' the attribute is left out.
            Return numero(valor, nombre, "0.00")
        End Function

        Private Function fecha(ByVal valor As String, ByVal nombre As String, ByVal formato As String) As String
            If If(valor, "").Trim() = "" Then Return ""
            Dim d As Date
            ' The same culture order applies as for numbers, so an ambiguous "03/04/2017" is read
            ' as 3 April in a day-first current culture.
            If Date.TryParse(valor, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse Date.TryParse(valor, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                Return d.ToString(formato, CultureInfo.InvariantCulture)
            End If
            ' An unreadable date is kept as given, with a message that blocks sealing.
            _esquema.Errores.Mensajes.Add("El valor " & valor & " del atributo " & nombre & " no es una fecha válida.")
            Return valor
        End Function

        Private Function fechaISO(ByVal valor As String, ByVal nombre As String) As String
            ' This is the full date-and-time form used by the Comprobante's fecha and by the
            ' transit and consumption dates.
            Return fecha(valor, nombre, "yyyy-MM-ddTHH:mm:ss")
        End Function

        Private Function fechaCorta(ByVal valor As String, ByVal nombre As String) As String
            ' This is the date-only form used by the nómina dates.
            Return fecha(valor, nombre, "yyyy-MM-dd")
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Company catalogues of the library; tipoDeComprobante is the kind of series (ser_tipo of
    ''' cat_series), the clas_ID of cat_clasificacion.
    ''' </summary>
    Public Class Empresas
        ''' <summary>
        ''' The enum is nested, so callers write Empresas.tipoDeComprobante.Constructor. Its Integer
        ''' value is what gets stored or compared.
        ''' </summary>
        Public Enum tipoDeComprobante As Integer
            Constructor = 8
        End Enum
    End Class

End Namespace
