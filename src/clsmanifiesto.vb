' Builds and signs a client manifest. The agrega_* methods validate and store the issuer's data,
' genera_cadena_original joins some of those fields into a pipe-delimited string, and
' sella_manifiesto signs that string with a private key and stores the seal, certificate and
' validity data. genera_xml_manifiesto writes whatever the fields hold at that moment, so data
' must be added first, then sealed, then written; writing before sealing gives empty seal
' attributes. Failures set MensajeDeError instead of throwing, and each later failure overwrites
' the earlier one; only Dispose resets it. Address and place-of-issue fields are stored, but
' neither the original string nor the XML uses them.
Imports System.IO
Imports System.Xml
Imports System.IO.StringReader
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions


Class clsManifiesto
    Private _disposed As Boolean
    Private _mensajeDeError As String = ""
    Private _fecha As String = ""
    Private _sello As String = ""
    Private _noCertificado As String = ""
    Private _certificado As String = ""
    ''' <summary>
    ''' Certificate validity dates; only a successful sella_manifiesto sets them, and until then
    ''' they keep the DateTime default.
    ''' </summary>
    Private _fechaInicioCertificado As DateTime
    Private _fechaFinCertificado As DateTime
    Private _LugardeExpedicion As String = ""

    Private _rfcEmisor As String = ""
    Private _nombre As String = ""
    Private _nombreComercial As String = ""
    Private _correoElectronico As String = ""
    Private _telefono As String = ""
    Private _calle As String = ""
    Private _noExterior As String = ""
    Private _noInterior As String = ""
    Private _colonia As String = ""
    Private _referencia As String = ""
    Private _municipio As String = ""
    Private _estado As String = ""
    Private _pais As String = ""
    Private _codigoPostal As String = ""
    ''' <summary>
    ''' Goes into both the original string and the XML exactly as given, without the cleaning
    ''' applied to the general data.
    ''' </summary>
    Private _detalleManifiesto As String = ""

    Public ReadOnly Property MensajeDeError() As String
        Get
            Return _mensajeDeError
        End Get
    End Property
    Public ReadOnly Property fecha() As String
        Get
            Return _fecha
        End Get
    End Property
    Public ReadOnly Property sello() As String
        Get
            Return _sello
        End Get
    End Property
    Public ReadOnly Property noCertificado() As String
        Get
            Return _noCertificado
        End Get
    End Property
    Public ReadOnly Property certificado() As String
        Get
            Return _certificado
        End Get
    End Property
    Public ReadOnly Property fechaInicioCertificado() As DateTime
        Get
            Return _fechaInicioCertificado
        End Get
    End Property
    Public ReadOnly Property fechaFinCertificado() As DateTime
        Get
            Return _fechaFinCertificado
        End Get
    End Property

    Public ReadOnly Property LugardeExpedicion() As String
        Get
            Return _LugardeExpedicion
        End Get
    End Property


    Public ReadOnly Property rfcEmisor() As String
        Get
            Return _rfcEmisor
        End Get
    End Property
    Public ReadOnly Property nombre() As String
        Get
            Return _nombre
        End Get
    End Property
    Public ReadOnly Property nombreComercial() As String
        Get
            Return _nombreComercial
        End Get
    End Property
    Public ReadOnly Property correoElectronico() As String
        Get
            Return _correoElectronico
        End Get
    End Property
    Public ReadOnly Property telefono() As String
        Get
            Return _telefono
        End Get
    End Property
    Public ReadOnly Property calle() As String
        Get
            Return _calle
        End Get
    End Property
    Public ReadOnly Property noExterior() As String
        Get
            Return _noExterior
        End Get
    End Property
    Public ReadOnly Property noInterior() As String
        Get
            Return _noInterior
        End Get
    End Property
    Public ReadOnly Property colonia() As String
        Get
            Return _colonia
        End Get
    End Property
    Public ReadOnly Property referencia() As String
        Get
            Return _referencia
        End Get
    End Property
    Public ReadOnly Property municipio() As String
        Get
            Return _municipio
        End Get
    End Property
    Public ReadOnly Property estado() As String
        Get
            Return _estado
        End Get
    End Property
    Public ReadOnly Property pais() As String
        Get
            Return _pais
        End Get
    End Property
    Public ReadOnly Property codigoPostal() As String
        Get
            Return _codigoPostal
        End Get
    End Property
    Public ReadOnly Property detalleManifiesto() As String
        Get
            Return _detalleManifiesto
        End Get
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Produces "||1.0|fecha|rfc|nombre" plus the optional parts, then "|detalle||". An empty
    ''' optional field is left out entirely rather than kept as an empty slot, so later positions
    ''' shift. For example, with fecha F, RFC R, name N, only telephone T and detail D, the result
    ''' is "||1.0|F|R|N|T|D||".
    ''' </summary>
    Public Function genera_cadena_original() As String
        ' The leading "|" combined with the "|1.0" below gives the opening double pipe.
        Dim cadena_original As String = "|"

        cadena_original = cadena_original & "|1.0"
        cadena_original = cadena_original & Convert.ToString("|") & _fecha
        cadena_original = cadena_original & Convert.ToString("|") & _rfcEmisor
        cadena_original = cadena_original & Convert.ToString("|") & _nombre
        If Not _nombreComercial = "" Then
            cadena_original = cadena_original & Convert.ToString("|") & _nombreComercial
        End If
        If Not _correoElectronico = "" Then
            cadena_original = cadena_original & Convert.ToString("|") & _correoElectronico
        End If
        If Not _telefono = "" Then
            cadena_original = cadena_original & Convert.ToString("|") & _telefono
        End If
        cadena_original = cadena_original & Convert.ToString("|") & _detalleManifiesto

        cadena_original = cadena_original & "||"

        Return cadena_original
    End Function

    ''' <summary>
    ''' The checks are nested, so the first failure stops every later field from being stored, while
    ''' fields stored before it stay set. For example, a valid date with a bad RFC stores _fecha,
    ''' sets "RFC inválido." and leaves the name fields untouched.
    ''' </summary>
    Public Sub agrega_datos_generales(ByVal fecha As String, ByVal rfc_emisor As String, ByVal nombre_emisor As String, ByVal nombreComercial_emisor As String, ByVal correoElectronico_emisor As String, ByVal telefono_emisor As String)
        If Not fecha = "" Then
            _fecha = limpiarCadena(fecha)
            ' The RFC is validated on the raw input before cleaning, and the pattern is anchored,
            ' so surrounding spaces make it fail.
            If validar_RFC(rfc_emisor) Then
                _rfcEmisor = limpiarCadena(rfc_emisor)
                If Not nombre_emisor = "" Then
                    _nombre = limpiarCadena(nombre_emisor)
                    _nombreComercial = limpiarCadena(nombreComercial_emisor)
                    If Not correoElectronico_emisor = "" Then
                        ' Empty means every listed address passed; otherwise the first failing
                        ' address is returned, and the call is repeated to build the message. The
                        ' address is stored uncleaned, and a bad address does not stop the
                        ' telephone from being stored.
                        If validar_correoElectronico(correoElectronico_emisor) = "" Then
                            _correoElectronico = correoElectronico_emisor
                        Else
                            _mensajeDeError = Convert.ToString("Correo electrónico inválido: ") & validar_correoElectronico(correoElectronico_emisor)
                        End If
                    End If
                    _telefono = limpiarCadena(telefono_emisor)
                Else
                    _mensajeDeError = "Nombre vacío."
                End If
            Else
                _mensajeDeError = "RFC inválido."
            End If
        Else
            _mensajeDeError = "Fecha vacía."
        End If
    End Sub

    ''' <summary>
    ''' Fields are checked in a fixed order: calle, then estado, then pais, then the postal code.
    ''' Once calle is non-empty, number, colonia, reference and municipality are stored unvalidated
    ''' and uncleaned. An empty postal code skips validation and leaves _codigoPostal as it was.
    ''' </summary>
    Public Sub agrega_domicilio_fiscal(ByVal calle_emisor As String, ByVal noExterior_emisor As String, ByVal noInterior_emisor As String, ByVal colonia_emisor As String, ByVal referencia_emisor As String, ByVal municipio_emisor As String, ByVal estado_emisor As String, ByVal pais_emisor As String, ByVal codigoPostal_emisor As String)
        If Not calle_emisor = "" Then
            _calle = calle_emisor
            _noExterior = noExterior_emisor
            _noInterior = noInterior_emisor
            _colonia = colonia_emisor
            _referencia = referencia_emisor
            _municipio = municipio_emisor
            If Not estado_emisor = "" Then
                _estado = estado_emisor
                If Not pais_emisor = "" Then
                    _pais = pais_emisor
                    If Not codigoPostal_emisor = "" Then
                        If validar_codigoPostal(codigoPostal_emisor) Then
                            _codigoPostal = codigoPostal_emisor
                        Else
                            _mensajeDeError = "Código postal inválido."
                        End If
                    End If
                Else
                    _mensajeDeError = "País vacío."
                End If
            Else
                _mensajeDeError = "Estado vacío."
            End If
        Else
            _mensajeDeError = "Calle vacía."
        End If
    End Sub

    ''' <summary>
    ''' An empty value sets the error and keeps the previous place of issue.
    ''' </summary>
    Public Sub agrega_lugar_expedicion(ByVal lugardeExpedicion_emisor As String)
        If Not lugardeExpedicion_emisor = "" Then
            _LugardeExpedicion = lugardeExpedicion_emisor
        Else
            _mensajeDeError = "Lugar de expedición vacío."
        End If
    End Sub

    ''' <summary>
    ''' An empty value sets the error and keeps the previous detail, which the original string would
    ''' then use.
    ''' </summary>
    Public Sub agrega_detalle(ByVal detalleManifiesto_emisor As String)
        If Not detalleManifiesto_emisor = "" Then
            _detalleManifiesto = detalleManifiesto_emisor
        Else
            _mensajeDeError = "Detalle vacío."
        End If
    End Sub

    ''' <summary>
    ''' Writes the document into memory, reloads it into an XmlDocument and saves its InnerXml to
    ''' rutaXML as UTF-8 without a byte order mark, overwriting any existing file. The reload does
    ''' not preserve whitespace, so the indentation is dropped and the saved file is compact.
    ''' </summary>
    Public Sub genera_xml_manifiesto(ByVal rutaXML As String)
        Dim memStream As New MemoryStream
        Dim xmlText As New XmlTextWriter(memStream, Encoding.UTF8)

        Try
            xmlText.Formatting = Formatting.Indented
            xmlText.WriteProcessingInstruction("xml", "version= '1.0' encoding= 'UTF-8'")
            ' The mf: prefix is part of the literal element name; the xmlns:mf attribute below is
            ' what binds it when the stream is reloaded.
            xmlText.WriteStartElement("mf:Manifiesto")

            xmlText.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            xmlText.WriteAttributeString("xsi:schemaLocation", "http://www.pac-timbrado.example/manifiesto http://www.pac-timbrado.example/manifiesto/manifiestosd.xsd")
            xmlText.WriteAttributeString("xmlns:mf", "http://www.pac-timbrado.example/manifiesto")

            xmlText.WriteAttributeString("version", "1.0")
            ' The date, seal, certificate number and certificate are written even when empty,
            ' which is what happens if sella_manifiesto has not succeeded.
            xmlText.WriteAttributeString("fecha", _fecha)
            xmlText.WriteAttributeString("sello", _sello)
            xmlText.WriteAttributeString("noCertificado", _noCertificado)
            xmlText.WriteAttributeString("certificado", _certificado)

            xmlText.WriteStartElement("mf:ClienteTimbrado")
            xmlText.WriteStartElement("mf:DatosGenerales")
            xmlText.WriteAttributeString("rfc", _rfcEmisor)
            xmlText.WriteAttributeString("nombre", _nombre)
            ' These optional attributes follow the same omit-when-empty rule as
            ' genera_cadena_original, so the XML and the signed string carry the same fields.
            If Not _nombreComercial = "" Then
                xmlText.WriteAttributeString("nombreComercial", _nombreComercial)
            End If
            If Not _correoElectronico = "" Then
                xmlText.WriteAttributeString("correoElectronico", _correoElectronico)
            End If
            If Not _telefono = "" Then
                xmlText.WriteAttributeString("telefono", _telefono)
            End If
            xmlText.WriteEndElement()
            ' Closes DatosGenerales and then ClienteTimbrado, so Detalle becomes a sibling of
            ' ClienteTimbrado under the root.
            xmlText.WriteEndElement()

            xmlText.WriteStartElement("mf:Detalle")
            xmlText.WriteAttributeString("detalleManifiesto", _detalleManifiesto)
            xmlText.WriteEndElement()

            xmlText.WriteEndElement()

            xmlText.Flush()
        Catch ex As Exception
            ' The save block below still runs after a build failure, and any load or write error
            ' there replaces this message.
            _mensajeDeError = "Error al formar XML. " & ex.Message
        End Try

        'escribiendo archivo
        Try
            ' Regresamos el apuntador al inicio del stream
            memStream.Seek(0, SeekOrigin.Begin)
            ' Pasamos el texto formateado a un XMLDocument
            Dim XMLIn As New XmlDocument
            ' Loading also parses the stream, so a malformed build fails here and no file is
            ' written.
            XMLIn.Load(memStream)
            'convertimos el documento a un string
            Dim Xml2String As String = XMLIn.InnerXml.ToString

            'escribiendo en archivo
            Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(Xml2String)
            Dim utf8WithoutBom As System.Text.Encoding = New System.Text.UTF8Encoding(False)
            Using sw As StreamWriter = New StreamWriter(rutaXML, False, utf8WithoutBom)
                Xml2String = Encoding.UTF8.GetString(bytes)
                sw.WriteLine(Xml2String)
                sw.Flush()
                sw.Dispose()
            End Using
        Catch ex As Exception
            _mensajeDeError = "Error al guardar XML. " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Builds the original string, loads the certificate, loads the key with its password, signs
    ''' with SHA-1, then stores the seal, the Base64 certificate, the serial number and the validity
    ''' dates. An error from the key stops before any of these is set. An exception while converting
    ''' the dates leaves the seal, certificate and serial set but the dates unchanged.
    ''' </summary>
    Public Sub sella_manifiesto(ByVal contrasena_llave As String, ByVal ruta_archivo_llave As String, ByVal archivo_certificado As String)
        Dim sello_manifiesto, cadena_original_manifiesto As String
        Dim objcerCertificados As New RVCertificados.Certificado
        cadena_original_manifiesto = genera_cadena_original()
        ' Both files must exist before anything is loaded; otherwise only the path message is set.
        If File.Exists(ruta_archivo_llave) AndAlso File.Exists(archivo_certificado) Then
            If Not cadena_original_manifiesto = "" Then
                objcerCertificados.cargarCertificado(archivo_certificado)
                If objcerCertificados.MensajeDeError = "" Then
                    Try
                        Dim _pem As New RVCertificados.LlavePrivada
                        _pem.cargarLlave(ruta_archivo_llave, contrasena_llave)
                        If Not _pem.MensajeDeError = "" Then
                            _mensajeDeError = _pem.MensajeDeError
                            Exit Sub
                        End If
                        ' The key's MensajeDeError is checked again because signing reports
                        ' failure through that same property.
                        sello_manifiesto = _pem.sellarCadenaSha1(cadena_original_manifiesto)
                        If Not _pem.MensajeDeError = "" Then
                            _mensajeDeError = _pem.MensajeDeError
                            Exit Sub
                        End If
                        _sello = sello_manifiesto
                        _certificado = objcerCertificados.exportarB64()

                        _noCertificado = objcerCertificados.NoSerie
                        ' CDate converts whatever ValidoHasta returns; a value it cannot convert
                        ' throws and ends up in the catch below.
                        _fechaFinCertificado = CDate(objcerCertificados.ValidoHasta)
                        _fechaInicioCertificado = CDate(objcerCertificados.ValidoDesde)
                        sello_manifiesto = Nothing
                    Catch ex As Exception
                        _mensajeDeError = ex.Message
                    End Try
                    GC.Collect()
                Else
                    _mensajeDeError = "El archivo de certificado no pudo ser leido " & objcerCertificados.MensajeDeError
                End If
            Else
                _mensajeDeError = "Ocurrió un error al generar la cadena original"
            End If
        Else
            _mensajeDeError = "La ruta proporcionada de la llave o certificado no existe"
        End If
    End Sub

    ''' <summary>
    ''' Accepts 3 or 4 uppercase letters (Ñ and &amp; included), six digits shaped as a date (the
    ''' month's first digit 0–1, the day's first digit 0–3), two letters or digits, and a final
    ''' digit or A. The match is case-sensitive; for example, "ABC010203XY9" passes but
    ''' "abc010203XY9" fails.
    ''' </summary>
    Public Function validar_RFC(ByVal rfc As String) As Boolean
        If Not rfc = "" Then
            Dim patron As String = "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9][A-Z0-9][0-9A]$"
            Dim re As New System.Text.RegularExpressions.Regex(patron)
            If re.IsMatch(rfc) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Function validar_correoElectronico(ByVal correoElectronico As String) As String
        Dim correo As String = ""
        Dim lista_correos As String()
        If Not correoElectronico = "" Then
            lista_correos = correoElectronico.Split(","c)
            For Each correo_actual As String In lista_correos
                If Not System.Text.RegularExpressions.Regex.IsMatch(correo_actual.Trim, "[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?", RegexOptions.IgnoreCase) Then
                    correo = correo_actual
                    Exit For
                End If
            Next
            Return correo
        Else
            correoElectronico = "Correo electrónico vacío."
            Return correoElectronico
        End If
    End Function

    ''' <summary>
    ''' Requires exactly five characters that Convert.ToInt32 can parse: "01234" passes, while
    ''' "1234" and "12a45" fail. Int32 parsing accepts a leading sign, so "-1234" also passes.
    ''' </summary>
    Public Function validar_codigoPostal(ByVal codigoPostal As String) As Boolean
        If codigoPostal.Length = 5 Then
            Try
                Dim codpos As Integer = Convert.ToInt32(codigoPostal)
                Return True
            Catch
                Return False
            End Try
        Else
            Return False
        End If
    End Function

#Region "Eliminar objetos utilizados"

    ' IDisposable
    Public Sub Dispose()
        ' The class does not declare Implements IDisposable, so this must be called directly
        ' rather than through Using.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Runs once; afterwards the cleared text properties return Nothing.
        If Not Me._disposed Then
            If disposing Then
                ' Libera otros recursos administrados que la clase utilice
            End If

            ' Libera los recursos sin administrador
            _mensajeDeError = Nothing
            _fecha = Nothing
            _LugardeExpedicion = Nothing
            _rfcEmisor = Nothing
            _nombre = Nothing
            _nombreComercial = Nothing
            _correoElectronico = Nothing
            _telefono = Nothing
            _calle = Nothing
            _noExterior = Nothing
            _noInterior = Nothing
            _colonia = Nothing
            _referencia = Nothing
            _municipio = Nothing
            _estado = Nothing
            _pais = Nothing
            _codigoPostal = Nothing
            _detalleManifiesto = Nothing
            Me._disposed = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Turns each run of whitespace (spaces, tabs, CR or LF) into one space, removes every pipe so
    ''' a value cannot add fields to the original string, and trims the ends. For example, "
    ''' Av\t|Uno\r\n " becomes "Av Uno".
    ''' </summary>
    Private Function limpiarCadena(ByVal str As String) As String
        Dim resultado As String
        resultado = Regex.Replace(str, "\s+", " ")
        resultado = resultado.Replace("|", "")
        resultado = resultado.Replace(vbCr, "")
        resultado = resultado.Replace(vbTab, "")
        resultado = resultado.Replace(vbNewLine, "")
        resultado = resultado.Trim()
        Return resultado
    End Function

End Class
