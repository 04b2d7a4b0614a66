Imports System.Text
Imports System.Xml.Linq

''' <summary>
''' The schemas LeerXML completes a CFDI's DataSet with: the tables and columns of a CFDI 3.2, of
''' its local-taxes complement (implocal) and of its payroll complement (nomina 1.1), so a reader
''' finds them even when the XML lacks a node. They are written here as readable XML and handed to
''' LeerXML in Base64, the form it takes.
''' </summary>
Partial Public Class clsLeerXML

    ''' <summary>
    ''' The schema has one root, Comprobante. Under it sit Emisor (with DomicilioFiscal and
    ''' RegimenFiscal), Receptor (with Domicilio), Conceptos, Impuestos (with Retenciones and
    ''' Traslados) and Complemento (with TimbreFiscalDigital). Every field is an xs:attribute typed
    ''' xs:string, so amounts such as subTotal or importe stay text, exactly as written in the XML.
    ''' Concepto, Retencion and Traslado carry maxOccurs="unbounded", so one parent can own many of
    ''' them; every other element allows one per parent. Attribute names keep the CFDI 3.2 lowercase
    ''' spellings, such as rfc, nombre and tipoDeComprobante. The schema declares no
    ''' targetNamespace, so its elements are in no namespace.
    ''' </summary>
    Private Shared ReadOnly cfdi32 As String = aBase64(
        <xs:schema id="Comprobante" xmlns:xs="http://www.w3.org/2001/XMLSchema">
            <xs:element name="Comprobante">
                <xs:complexType>
                    <xs:sequence>
                        <xs:element name="Emisor">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="DomicilioFiscal">
                                        <xs:complexType>
                                            <xs:attribute name="calle" type="xs:string"/>
                                            <xs:attribute name="noExterior" type="xs:string"/>
                                            <xs:attribute name="noInterior" type="xs:string"/>
                                            <xs:attribute name="colonia" type="xs:string"/>
                                            <xs:attribute name="localidad" type="xs:string"/>
                                            <xs:attribute name="referencia" type="xs:string"/>
                                            <xs:attribute name="municipio" type="xs:string"/>
                                            <xs:attribute name="estado" type="xs:string"/>
                                            <xs:attribute name="pais" type="xs:string"/>
                                            <xs:attribute name="codigoPostal" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                    <xs:element name="RegimenFiscal">
                                        <xs:complexType>
                                            <xs:attribute name="Regimen" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                                <xs:attribute name="rfc" type="xs:string"/>
                                <xs:attribute name="nombre" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Receptor">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Domicilio">
                                        <xs:complexType>
                                            <xs:attribute name="calle" type="xs:string"/>
                                            <xs:attribute name="noExterior" type="xs:string"/>
                                            <xs:attribute name="noInterior" type="xs:string"/>
                                            <xs:attribute name="colonia" type="xs:string"/>
                                            <xs:attribute name="localidad" type="xs:string"/>
                                            <xs:attribute name="referencia" type="xs:string"/>
                                            <xs:attribute name="municipio" type="xs:string"/>
                                            <xs:attribute name="estado" type="xs:string"/>
                                            <xs:attribute name="pais" type="xs:string"/>
                                            <xs:attribute name="codigoPostal" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                                <xs:attribute name="rfc" type="xs:string"/>
                                <xs:attribute name="nombre" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Conceptos">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Concepto" maxOccurs="unbounded">
                                        <xs:complexType>
                                            <xs:attribute name="cantidad" type="xs:string"/>
                                            <xs:attribute name="unidad" type="xs:string"/>
                                            <xs:attribute name="noIdentificacion" type="xs:string"/>
                                            <xs:attribute name="descripcion" type="xs:string"/>
                                            <xs:attribute name="valorUnitario" type="xs:string"/>
                                            <xs:attribute name="importe" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Impuestos">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Retenciones">
                                        <xs:complexType>
                                            <xs:sequence>
                                                <xs:element name="Retencion" maxOccurs="unbounded">
                                                    <xs:complexType>
                                                        <xs:attribute name="impuesto" type="xs:string"/>
                                                        <xs:attribute name="importe" type="xs:string"/>
                                                    </xs:complexType>
                                                </xs:element>
                                            </xs:sequence>
                                        </xs:complexType>
                                    </xs:element>
                                    <xs:element name="Traslados">
                                        <xs:complexType>
                                            <xs:sequence>
                                                <xs:element name="Traslado" maxOccurs="unbounded">
                                                    <xs:complexType>
                                                        <xs:attribute name="impuesto" type="xs:string"/>
                                                        <xs:attribute name="tasa" type="xs:string"/>
                                                        <xs:attribute name="importe" type="xs:string"/>
                                                    </xs:complexType>
                                                </xs:element>
                                            </xs:sequence>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                                <xs:attribute name="totalImpuestosRetenidos" type="xs:string"/>
                                <xs:attribute name="totalImpuestosTrasladados" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Complemento">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="TimbreFiscalDigital">
                                        <xs:complexType>
                                            <xs:attribute name="version" type="xs:string"/>
                                            <xs:attribute name="UUID" type="xs:string"/>
                                            <xs:attribute name="FechaTimbrado" type="xs:string"/>
                                            <xs:attribute name="selloCFD" type="xs:string"/>
                                            <xs:attribute name="noCertificadoSAT" type="xs:string"/>
                                            <xs:attribute name="selloSAT" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                            </xs:complexType>
                        </xs:element>
                    </xs:sequence>
                    <xs:attribute name="version" type="xs:string"/>
                    <xs:attribute name="serie" type="xs:string"/>
                    <xs:attribute name="folio" type="xs:string"/>
                    <xs:attribute name="fecha" type="xs:string"/>
                    <xs:attribute name="sello" type="xs:string"/>
                    <xs:attribute name="formaDePago" type="xs:string"/>
                    <xs:attribute name="noCertificado" type="xs:string"/>
                    <xs:attribute name="certificado" type="xs:string"/>
                    <xs:attribute name="condicionesDePago" type="xs:string"/>
                    <xs:attribute name="subTotal" type="xs:string"/>
                    <xs:attribute name="descuento" type="xs:string"/>
                    <xs:attribute name="motivoDescuento" type="xs:string"/>
                    <xs:attribute name="TipoCambio" type="xs:string"/>
                    <xs:attribute name="Moneda" type="xs:string"/>
                    <xs:attribute name="total" type="xs:string"/>
                    <xs:attribute name="tipoDeComprobante" type="xs:string"/>
                    <xs:attribute name="metodoDePago" type="xs:string"/>
                    <xs:attribute name="LugarExpedicion" type="xs:string"/>
                    <xs:attribute name="NumCtaPago" type="xs:string"/>
                </xs:complexType>
            </xs:element>
        </xs:schema>)

    ''' <summary>
    ''' The local-taxes schema has no wrapper elements. RetencionesLocales and TrasladosLocales
    ''' repeat directly under ImpuestosLocales, each unbounded. Both use an attribute named Importe,
    ''' and the capitalisation of TasadeRetencion and TasadeTraslado is kept as written. The totals
    ''' TotaldeRetenciones and TotaldeTraslados sit on the root beside version, all as strings.
    ''' </summary>
    Private Shared ReadOnly implocal As String = aBase64(
        <xs:schema id="ImpuestosLocales" xmlns:xs="http://www.w3.org/2001/XMLSchema">
            <xs:element name="ImpuestosLocales">
                <xs:complexType>
                    <xs:sequence>
                        <xs:element name="RetencionesLocales" maxOccurs="unbounded">
                            <xs:complexType>
                                <xs:attribute name="ImpLocRetenido" type="xs:string"/>
                                <xs:attribute name="TasadeRetencion" type="xs:string"/>
                                <xs:attribute name="Importe" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="TrasladosLocales" maxOccurs="unbounded">
                            <xs:complexType>
                                <xs:attribute name="ImpLocTrasladado" type="xs:string"/>
                                <xs:attribute name="TasadeTraslado" type="xs:string"/>
                                <xs:attribute name="Importe" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                    </xs:sequence>
                    <xs:attribute name="version" type="xs:string"/>
                    <xs:attribute name="TotaldeRetenciones" type="xs:string"/>
                    <xs:attribute name="TotaldeTraslados" type="xs:string"/>
                </xs:complexType>
            </xs:element>
        </xs:schema>)

    ''' <summary>
    ''' The payroll schema puts the employee and period data as string attributes on Nomina itself,
    ''' such as NumEmpleado, CURP, FechaPago and NumDiasPagados. Its four repeating groups are
    ''' Percepcion, Deduccion, Incapacidad and HorasExtra, each unbounded under its own wrapper.
    ''' Percepcion and Deduccion share the attribute names Clave, Concepto, ImporteGravado and
    ''' ImporteExento, and only their wrappers carry TotalGravado and TotalExento. The element
    ''' HorasExtra also has an attribute named HorasExtra, kept exactly as written.
    ''' </summary>
    Private Shared ReadOnly nomina As String = aBase64(
        <xs:schema id="Nomina" xmlns:xs="http://www.w3.org/2001/XMLSchema">
            <xs:element name="Nomina">
                <xs:complexType>
                    <xs:sequence>
                        <xs:element name="Percepciones">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Percepcion" maxOccurs="unbounded">
                                        <xs:complexType>
                                            <xs:attribute name="TipoPercepcion" type="xs:string"/>
                                            <xs:attribute name="Clave" type="xs:string"/>
                                            <xs:attribute name="Concepto" type="xs:string"/>
                                            <xs:attribute name="ImporteGravado" type="xs:string"/>
                                            <xs:attribute name="ImporteExento" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                                <xs:attribute name="TotalGravado" type="xs:string"/>
                                <xs:attribute name="TotalExento" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Deducciones">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Deduccion" maxOccurs="unbounded">
                                        <xs:complexType>
                                            <xs:attribute name="TipoDeduccion" type="xs:string"/>
                                            <xs:attribute name="Clave" type="xs:string"/>
                                            <xs:attribute name="Concepto" type="xs:string"/>
                                            <xs:attribute name="ImporteGravado" type="xs:string"/>
                                            <xs:attribute name="ImporteExento" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                                <xs:attribute name="TotalGravado" type="xs:string"/>
                                <xs:attribute name="TotalExento" type="xs:string"/>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="Incapacidades">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="Incapacidad" maxOccurs="unbounded">
                                        <xs:complexType>
                                            <xs:attribute name="DiasIncapacidad" type="xs:string"/>
                                            <xs:attribute name="TipoIncapacidad" type="xs:string"/>
                                            <xs:attribute name="Descuento" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                            </xs:complexType>
                        </xs:element>
                        <xs:element name="HorasExtras">
                            <xs:complexType>
                                <xs:sequence>
                                    <xs:element name="HorasExtra" maxOccurs="unbounded">
                                        <xs:complexType>
                                            <xs:attribute name="Dias" type="xs:string"/>
                                            <xs:attribute name="TipoHoras" type="xs:string"/>
                                            <xs:attribute name="HorasExtra" type="xs:string"/>
                                            <xs:attribute name="ImportePagado" type="xs:string"/>
                                        </xs:complexType>
                                    </xs:element>
                                </xs:sequence>
                            </xs:complexType>
                        </xs:element>
                    </xs:sequence>
                    <xs:attribute name="Version" type="xs:string"/>
                    <xs:attribute name="RegistroPatronal" type="xs:string"/>
                    <xs:attribute name="NumEmpleado" type="xs:string"/>
                    <xs:attribute name="CURP" type="xs:string"/>
                    <xs:attribute name="TipoRegimen" type="xs:string"/>
                    <xs:attribute name="NumSeguridadSocial" type="xs:string"/>
                    <xs:attribute name="FechaPago" type="xs:string"/>
                    <xs:attribute name="FechaInicialPago" type="xs:string"/>
                    <xs:attribute name="FechaFinalPago" type="xs:string"/>
                    <xs:attribute name="NumDiasPagados" type="xs:string"/>
                    <xs:attribute name="Departamento" type="xs:string"/>
                    <xs:attribute name="CLABE" type="xs:string"/>
                    <xs:attribute name="Banco" type="xs:string"/>
                    <xs:attribute name="FechaInicioRelLaboral" type="xs:string"/>
                    <xs:attribute name="Antiguedad" type="xs:string"/>
                    <xs:attribute name="Puesto" type="xs:string"/>
                    <xs:attribute name="TipoContrato" type="xs:string"/>
                    <xs:attribute name="TipoJornada" type="xs:string"/>
                    <xs:attribute name="PeriodicidadPago" type="xs:string"/>
                    <xs:attribute name="SalarioBaseCotApor" type="xs:string"/>
                    <xs:attribute name="RiesgoPuesto" type="xs:string"/>
                    <xs:attribute name="SalarioDiarioIntegrado" type="xs:string"/>
                </xs:complexType>
            </xs:element>
        </xs:schema>)

    ''' <summary>
    ''' The shared fields above call this while their initializers run, so each schema is encoded
    ''' once per process. XElement.ToString gives indented markup without an XML declaration, and
    ''' Encoding.UTF8.GetBytes adds no byte-order mark. Base64 turns every 3 bytes into 4
    ''' characters, padding the last group, so a 10-byte input gives 16 characters.
    ''' </summary>
    Private Shared Function aBase64(ByVal esquema As XElement) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(esquema.ToString()))
    End Function

End Class
