Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security
Imports System


''' <summary>
''' Builds license files and reads them back. A license is an XML document with license attributes,
''' owner data, addon groups and modules. It is Base64-wrapped as UTF-16, encrypted with TripleDES
''' under a key derived from a string, and stored as Base64 text. Reading reverses the layers and
''' fills the fields exposed by the properties.
''' </summary>
Public Class clsLicenciaRV
    ''' <summary>
    ''' Key string for license content. CreateDES hashes it into the TripleDES key, so
    ''' crear_licencia and leer_licencia only agree while both use this same string.
    ''' </summary>
    Dim Llave As String = "LLAVE_LICENCIA_AQUI"
    ''' <summary>
    ''' Separate key string used only by encriptar_conexion and Proc_Desencriptado_conexion, so
    ''' connection text cannot be decrypted with the license key.
    ''' </summary>
    Dim Llave_conexion As String = "LLAVE_CONEXION_AQUI"
    Dim _str_version As String
    Dim _str_fecha_inicio As String
    Dim _str_fecha_fin As String
    Dim _str_sello As String
    Dim _str_rfc As String
    Dim _str_nombre As String
    Dim _str_usuario As String
    Dim _str_contrasena As String
    ''' <summary>
    ''' Starts empty so concatenarAddons can test it with Contains and append "|" plus a name. The
    ''' resulting text therefore begins with "|", for example "|A|B".
    ''' </summary>
    Dim _str_addons As String = ""
    Dim _str_modulos As String
    ''' <summary>
    ''' Eight fixed bytes, the TripleDES block size, shared by every encryptor and decryptor. The
    ''' same key string therefore always gives the same ciphertext for the same text.
    ''' </summary>
    Private Shared IV() As Byte = {&HA, &H1E, &H14, &HF, &H22, &H2D, &H43, &H2}
    ''' <summary>
    ''' Flat list used two ways. Before creation, Agrega_addons fills it in triples (name,
    ''' attribute-name list, value list). After reading, ObtenerAddons appends plain element names
    ''' to it.
    ''' </summary>
    Dim _add_addons As New ArrayList
    ''' <summary>
    ''' Module element names, added by Agrega_modulos before creation or by ObtenerModulos while
    ''' reading.
    ''' </summary>
    Dim _modulos As New ArrayList
    ''' <summary>
    ''' One row per RFC_MULTIPLE element, built by ObtenerPersonas at the end of Met_Lic_to_string.
    ''' </summary>
    Dim m_multiple_rfc As DataTable
    Dim _str_nombre_lic As String
    Dim _uuid As String
    Dim _producto As String
    ''' <summary>
    ''' Holds the message of an exception caught in leer_licencia or in the two-argument
    ''' Proc_Desencriptado.
    ''' </summary>
    Dim _str_error As String

    ''' <summary>
    ''' After reading, holds the "|"-joined module names built by _cargar_modulos.
    ''' </summary>
    Property modulos() As String
        Get
            Return _str_modulos
        End Get
        Set(ByVal value As String)
            _str_modulos = value
        End Set
    End Property

    Property [Error]() As String
        Get
            Return _str_error
        End Get
        Set(ByVal value As String)
            _str_error = value
        End Set
    End Property

    Property uuid() As String
        Get
            Return _uuid
        End Get
        Set(ByVal value As String)
            _uuid = value
        End Set
    End Property

    Property producto() As String
        Get
            Return _producto
        End Get
        Set(ByVal value As String)
            _producto = value
        End Set
    End Property

    Property nombre_licencia() As String
        Get
            Return _str_nombre_lic
        End Get
        Set(ByVal value As String)
            _str_nombre_lic = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores nothing. The value comes only from Met_Rellena_Datos_Struct during
    ''' leer_licencia, and the other setters below behave the same way.
    ''' </summary>
    Property version() As String
        Get
            Return _str_version
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property Multiple_rfc() As DataTable
        Get
            Return m_multiple_rfc
        End Get
        Set(ByVal value As DataTable)
            Return
        End Set
    End Property

    ''' <summary>
    ''' After reading, holds the "|"-joined addon names built by concatenarAddons.
    ''' </summary>
    Property Addons() As String
        Get
            Return _str_addons
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property fecha_inicio() As String
        Get
            Return _str_fecha_inicio
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property fecha_fin() As String
        Get
            Return _str_fecha_fin
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property sello() As String
        Get
            Return _str_sello
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property rfc() As String
        Get
            Return _str_rfc
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property nombre() As String
        Get
            Return _str_nombre
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property usuario() As String
        Get
            Return _str_usuario
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property

    Property contrasena() As String
        Get
            Return _str_contrasena
        End Get
        Set(ByVal value As String)
            Return
        End Set
    End Property


    Public Sub New()

    End Sub

    Protected Overrides Sub Finalize()
    End Sub

    Public Sub dispose()
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Writes the license XML into a memory stream and reloads it into an XmlDocument to get its
    ''' text. It then passes that text through Proc_Encriptado with Llave. The root Licencia element
    ''' carries version, type-uuid, product, dates and seal. Its children are Propietario, Addons
    ''' and Modulos.
    ''' </summary>
    Private Function CrearLicencia(ByVal Str_Version As String, ByVal Str_Inicio As String, ByVal Str_fin As String, ByVal Str_Sello As String, _
                                   ByVal Str_Rfc As String, ByVal Str_Nombre As String, _
                                   ByVal Str_Usuario As String, ByVal Str_Contraseña As String, ByVal Addons As ArrayList, ByVal modulos As ArrayList, ByVal uuid As String, ByVal producto As String) As String
        Dim w1 As New MemoryStream ' Stream que permite el resguardo de info
        Dim writer As New XmlTextWriter(w1, System.Text.Encoding.UTF8) ' Objeto que coloca elementos xml en el memory stream
        writer.Formatting = Formatting.Indented ' Style del xml
        writer.WriteStartDocument(False) 'Inicio del doc
        writer.WriteComment("Esto es un comentario") 'Comentario
        writer.WriteStartElement("Licencia")
        writer.WriteAttributeString("version", Str_Version)
        writer.WriteAttributeString("tipo_uuid", uuid)
        writer.WriteAttributeString("producto", producto)
        writer.WriteAttributeString("inicio", Str_Inicio)
        writer.WriteAttributeString("fin", Str_fin)
        writer.WriteAttributeString("sello", Str_Sello)
        writer.WriteStartElement("Propietario")
        writer.WriteAttributeString("rfc", Str_Rfc)
        writer.WriteAttributeString("nombre", Str_Nombre)
        writer.WriteAttributeString("usuario", Str_Usuario)
        writer.WriteAttributeString("contrasena", Str_Contraseña)
        writer.WriteEndElement()
        writer.WriteStartElement("Addons")
        ' Walks the list three entries at a time, which holds because Agrega_addons always adds
        ' exactly three entries together.
        For w As Integer = 0 To Addons.Count - 1 Step 3
            writer.WriteStartElement(Addons(w).ToString)
            Dim atributos As ArrayList = Addons(w + 1)
            Dim valores As ArrayList = Addons(w + 2)
            Dim contador As Integer
            ' With no attribute names or no values, the addon becomes an empty element with no
            ' child rows.
            If atributos.Count <> 0 And valores.Count <> 0 Then
                ' Integer division gives the row count, and values are consumed row by row. For
                ' example, 2 attribute names and 5 values give 2 rows that use the first 4 values,
                ' and the fifth is not written.
                Dim niveles As Integer = valores.Count \ atributos.Count
                contador = 0
                For r As Integer = 0 To niveles - 1
                    ' Each row element is named after the addon minus its last character. An addon
                    ' named RFC_MULTIPLES gives rows named RFC_MULTIPLE, which is the name
                    ' ObtenerPersonas looks for. The name therefore needs at least one character
                    ' whenever rows are written.
                    writer.WriteStartElement(Addons(w).ToString.Remove(Addons(w).ToString.Length - 1))
                    For e As Integer = 0 To atributos.Count - 1
                        writer.WriteAttributeString(atributos(e).ToString, valores(contador).ToString)
                        contador += 1
                    Next
                    writer.WriteEndElement()
                Next
            End If
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        'Agregar modulos
        writer.WriteStartElement("Modulos")

        ' Each module becomes an empty element named after the module string, so module strings
        ' must be valid XML names.
        For y As Integer = 0 To _modulos.Count - 1
            writer.WriteStartElement(_modulos(y).ToString)
            writer.WriteEndElement()
        Next

        writer.WriteEndElement()
        'para que deje de escribir al archivo
        writer.WriteEndElement()
        ' Flush pushes the buffered XML into the stream before it is read back.
        writer.Flush()
        ' Rewinds the stream, since Load reads from the current position and would otherwise find
        ' nothing after the written content.
        w1.Seek(0, SeekOrigin.Begin)
        Dim w2 As New XmlDocument() ' Objeto que ayuda a manejar el memory stream
        w2.Load(w1)
        Dim StrDoc As String = w2.InnerXml.ToString ' string de salida
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(StrDoc)
        Dim Doc As String = System.Text.Encoding.UTF8.GetString(bytes)
        ' The encrypted Base64 text returned here is exactly what write_file_Lic stores.
        Return Proc_Encriptado(Doc, Llave)
    End Function

    ''' <summary>
    ''' Any failure while reading or decrypting is recorded in Error instead of being thrown. Fields
    ''' filled before the failure keep their new values.
    ''' </summary>
    Public Sub leer_licencia(ByVal Path As String)
        Try
            Met_Lic_to_string((Path))
        Catch ex As Exception
            _str_error = ex.Message
        End Try
    End Sub

    Private Function desencriptar(ByVal Datos_encriptados As String) As String
        Return Proc_Desencriptado(Datos_encriptados)
    End Function

    ''' <summary>
    ''' Two layers are applied. stringoto64 turns the text into Base64 of its UTF-16 bytes, then
    ''' Encryptacion encrypts that Base64 text and returns the result as Base64. Decryption undoes
    ''' them in the reverse order.
    ''' </summary>
    Public Function Proc_Encriptado(ByVal cadena As String, ByVal llave As String) As String 'Recibe el string del XML primeramente
        Dim b64 As String
        Dim Str_encriptado As String
        b64 = stringoto64(cadena)
        Str_encriptado = Encryptacion(b64, llave)
        Return Str_encriptado
    End Function

    ''' <summary>
    ''' Uses Llave and lets exceptions propagate. Met_Lic_to_string relies on this, so a failure
    ''' stops the whole read and reaches leer_licencia's handler.
    ''' </summary>
    Public Function Proc_Desencriptado(ByVal Cadena_Encriptada__1 As String) As String ' Recibe el String del Lic
        Dim Desencriptado As String
        Dim Cadena_Desencriptada__5 As String
        Dim Cadena_Desencriptada__6 As String

        Dim utf16Bytes As Byte() = System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.Unicode, System.Text.Encoding.UTF8.GetBytes(Cadena_Encriptada__1))
        Cadena_Desencriptada__5 = System.Text.Encoding.Unicode.GetString(utf16Bytes)
        ' This yields the inner Base64 layer that Proc_Encriptado created.
        Desencriptado = Desencriptacion(Cadena_Encriptada__1, Llave)
        ' Calls the class's private one-argument ToString, not Object.ToString; it Base64-decodes
        ' into the original UTF-16 text.
        Cadena_Desencriptada__6 = ToString(Desencriptado)

        Return Cadena_Desencriptada__6
    End Function

    ''' <summary>
    ''' Same steps as Proc_Desencriptado but with Llave_conexion, so it reverses encriptar_conexion.
    ''' </summary>
    Public Function Proc_Desencriptado_conexion(ByVal Cadena_Encriptada__1 As String) As String
        Dim Desencriptado As String
        Dim Cadena_Desencriptada__5 As String
        Dim Cadena_Desencriptada__6 As String

        Dim utf16Bytes As Byte() = System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.Unicode, System.Text.Encoding.UTF8.GetBytes(Cadena_Encriptada__1))
        Cadena_Desencriptada__5 = System.Text.Encoding.Unicode.GetString(utf16Bytes)
        Desencriptado = Desencriptacion(Cadena_Encriptada__1, Llave_conexion)
        Cadena_Desencriptada__6 = ToString(Desencriptado)

        Return Cadena_Desencriptada__6
    End Function

    ''' <summary>
    ''' Addons and modules must be registered with Agrega_addons and Agrega_modulos before this
    ''' call. A fresh GUID is joined to the license type, for example type DEMO gives "DEMO_"
    ''' followed by the GUID. The dates are normalized, the seal computed, the XML encrypted, the
    ''' file written and the encrypted text returned.
    ''' </summary>
    Public Function crear_licencia(ByVal Str_Version As String, ByVal tipo_licencia As String, _
                                   ByVal producto As String, ByVal Str_Rfc As String, _
                                   ByVal Str_Nombre As String, ByVal Str_Usuario As String, ByVal Str_Contrasena As String, ByVal fechaInicio As String, _
                                   ByVal fechaFin As String, ByVal Str_Correo As String) As String
        Dim Str_Fecha_Inicio As String
        Dim Str_Fecha_fin As String
        Dim uuid As String = Met_uuid()
        Dim tipo_uuid As String = tipo_licencia + "_" + uuid
        ' Parsing and formatting both use the current culture, so the stored dates and the seal
        ' depend on the machine's regional settings. An unparsable date throws here before
        ' anything is written.
        Str_Fecha_Inicio = Convert.ToDateTime(fechaInicio).ToShortDateString
        Str_Fecha_fin = Convert.ToDateTime(fechaFin).ToShortDateString
        ' The seal is an MD5 hex digest over version, dates and owner fields and is stored in the
        ' sello attribute.
        Dim Sello_r As String = Crear_Sello(Str_Version, Str_Rfc, Str_Fecha_Inicio, Str_Fecha_fin, Str_Nombre, Str_Usuario, Str_Contrasena)
        Dim str_lic = CrearLicencia(Str_Version, Str_Fecha_Inicio, Str_Fecha_fin, Sello_r, Str_Rfc, Str_Nombre, Str_Usuario, Str_Contrasena, _add_addons, _modulos, tipo_uuid, producto)
        ' The file is overwritten if it exists and is written before the text is returned.
        write_file_Lic(str_lic)
        Return str_lic
    End Function

    ''' <summary>
    ''' Skips the name Modulos because ObtenerAddons keeps reading past the Addons section into
    ''' Modulos. Duplicates are detected by substring, so a name that already appears inside the
    ''' collected text is not appended again.
    ''' </summary>
    Private Sub concatenarAddons()
        For i As Integer = 0 To _add_addons.Count - 1
            If _add_addons(i).ToString = "Modulos" Then
                Continue For
            Else
                If _str_addons.Contains(_add_addons(i).ToString) = False Then
                    _str_addons = _str_addons + "|" + _add_addons(i).ToString
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' _str_modulos is never reset. Starting from Nothing, modules A and B give "|A|B", and a
    ''' second read appends them again.
    ''' </summary>
    Private Sub _cargar_modulos()
        For i As Integer = 0 To _modulos.Count - 1
            _str_modulos = _str_modulos + "|" + _modulos(i).ToString
        Next
    End Sub

    Private Function Crear_Sello(ByVal Str_Version As String, ByVal Str_Rfc As String, ByVal Str_Fecha_Inicio As String, _
                                 ByVal Str_Fecha_Fin As String, ByVal Str_Nombre As String, _
                                 ByVal Str_Usuario As String, ByVal Str_Contrasena As String) As String
        Dim strsello As String
        ' The fields are joined in a fixed order with "|" and "||" separators, giving
        ' "||v|i|f||r|n|u|c||". Changing the order or separators changes every seal.
        Dim toute As String = "||" + Str_Version + "|" + Str_Fecha_Inicio + "|" + Str_Fecha_Fin + "||" + Str_Rfc + "|" + Str_Nombre + _
        "|" + Str_Usuario + "|" + Str_Contrasena + "||"

        strsello = ObtenerHash(toute)
        Return strsello
    End Function

    ''' <summary>
    ''' Values are read in rows of Atributos.Count, so Valores should hold a whole multiple of that
    ''' count for every value to be written.
    ''' </summary>
    Public Sub Agrega_addons(ByVal addon As String, ByVal Atributos As ArrayList, ByVal Valores As ArrayList)
        _add_addons.Add(addon)
        _add_addons.Add(Atributos)
        _add_addons.Add(Valores)
    End Sub

    Public Sub Agrega_modulos(ByVal modulo As String)
        _modulos.Add(modulo)
    End Sub
    Private Sub write_file_Lic(ByVal Lic As String)
        ' In Visual Basic, comparing Nothing with "" gives True, so both an unset and an empty
        ' name fall back to Licencia.Lic in the current directory.
        If _str_nombre_lic = "" Or _str_nombre_lic Is Nothing Then
            ' False means the file is overwritten, not appended to.
            Dim str_writer As New StreamWriter("Licencia.Lic", False, Encoding.UTF8)
            str_writer.Write(Lic)
            str_writer.Flush()
            str_writer.Dispose()
            str_writer.Close()
        Else
            Dim str_writer As New StreamWriter(_str_nombre_lic + ".Lic", False, Encoding.UTF8)
            str_writer.Write(Lic)
            str_writer.Flush()
            str_writer.Dispose()
            str_writer.Close()
        End If
    End Sub

    Private Shared Function Met_Fecha_Actual() As String
        Return DateTime.Now.ToShortDateString
    End Function

    Private Shared Function Met_Fecha_Fin(ByVal Str_Fecha_Inicio As String) As String
        Return DateTime.Now.AddMonths(12).ToShortDateString
    End Function

    Private Function Encryptacion(ByVal mensage As String, ByVal llave As String) As String
        Dim mensajeencrptado As String
        Dim bytesEncrypted As Byte() = Encryption(mensage, llave)
        mensajeencrptado = Convert.ToBase64String(bytesEncrypted)
        Dim encrptado As String = mensajeencrptado
        Return encrptado
    End Function

    ''' <summary>
    ''' TransformFinalBlock pads the UTF-16 bytes to whole 8-byte blocks. A 10-character string is
    ''' 20 bytes, becomes 24 bytes of ciphertext and then 32 Base64 characters in Encryptacion.
    ''' </summary>
    Private Shared Function Encryption(ByVal PlainText As String, ByVal key As String) As Byte()
        Dim tripleDESCrypto As TripleDES = CreateDES(key)
        Dim encryptor As ICryptoTransform = tripleDESCrypto.CreateEncryptor()
        Dim plainBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(PlainText)

        Return encryptor.TransformFinalBlock(plainBytes, 0, plainBytes.Length)
    End Function


    ''' <summary>
    ''' The input must be Base64 produced by Encryption with the same key string. Otherwise
    ''' FromBase64String or the final-block padding check throws.
    ''' </summary>
    Private Shared Function Decryption(ByVal CypherText As String, ByVal key As String) As String
        Dim tripleDESCry As TripleDES = CreateDES(key)
        Dim decryptor As ICryptoTransform = tripleDESCry.CreateDecryptor()
        Dim textInBytes As Byte() = Convert.FromBase64String(CypherText)
        Dim plaintextinbytes As Byte() = decryptor.TransformFinalBlock(textInBytes, 0, textInBytes.Length)

        Return System.Text.Encoding.Unicode.GetString(plaintextinbytes)
    End Function

    Private Function Desencriptacion(ByVal cadena_encriptada As String, ByVal llave As String) As String
        Dim mensajedesenc As String
        mensajedesenc = Decryption(cadena_encriptada, llave)
        Dim desencriptado As String = mensajedesenc
        Return desencriptado
    End Function

    ''' <summary>
    ''' The key string's UTF-16 bytes are hashed with MD5 into 16 bytes, a key length TripleDES
    ''' accepts. A new provider is built per call, and the same string always reproduces the same
    ''' key and IV.
    ''' </summary>
    Private Shared Function CreateDES(ByVal key As String) As TripleDES
        Dim md5 As New MD5CryptoServiceProvider() 'Byte ordinario de arreglo
        Dim tripleDES As New TripleDESCryptoServiceProvider() ' arreglo de byte de encrptador
        tripleDES.Key = md5.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        tripleDES.IV = IV
        Return tripleDES
    End Function

    ''' <summary>
    ''' The 16-byte MD5 of the UTF-16 text is rendered as 32 lowercase hex characters. "x2" keeps
    ''' leading zeros, so byte 10 becomes "0a".
    ''' </summary>
    Private Function ObtenerHash(ByVal info As String) As String
        Dim oMD5 As New MD5CryptoServiceProvider()
        Dim arrMD5Bytes As Byte() = oMD5.ComputeHash(Encoding.Unicode.GetBytes(info))
        Dim stringomd5 As String
        Dim arrMD5 As New StringBuilder
        For i As Integer = 0 To arrMD5Bytes.Length - 1
            arrMD5.Append(arrMD5Bytes(i).ToString("x2"))
        Next
        stringomd5 = arrMD5.ToString()
        Return stringomd5
    End Function


    ''' <summary>
    ''' For example, "ab" becomes the four UTF-16 bytes 61 00 62 00, which encode to "YQBiAA==".
    ''' </summary>
    Private Function stringoto64(ByVal texto_simple As String) As String
        Dim plainTextBytes As Byte()
        Dim plaintextinb64 As String
        plainTextBytes = Encoding.Unicode.GetBytes(texto_simple)
        plaintextinb64 = Convert.ToBase64String(plainTextBytes)
        Return plaintextinb64
    End Function

    ''' <summary>
    ''' This is the inverse of stringoto64. Text that is not valid Base64 throws FormatException.
    ''' </summary>
    Private Function ToString(ByVal texto_b64 As String) As String
        Dim encodedTextBytes As Byte() = Convert.FromBase64String(texto_b64)
        Dim decodedText As String = Encoding.Unicode.GetString(encodedTextBytes)
        Return decodedText
    End Function

#Region "Correo"
    'Enviar licencia

    Private Function Met_Envio_Correo_Licencia(ByVal Correo As String) As Boolean
        Dim EnvioCorreo As New Mail.MailMessage
        Try
            ' An address that cannot be added is ignored, and the rest of the message is still
            ' built.
            EnvioCorreo.To.Add(Correo)
        Catch
        End Try
        EnvioCorreo.Subject = "Licencia Gratuita"
        EnvioCorreo.SubjectEncoding = System.Text.Encoding.UTF8
        EnvioCorreo.Body = "Prueba de entrega de licencia"
        EnvioCorreo.BodyEncoding = System.Text.Encoding.UTF8
        EnvioCorreo.IsBodyHtml = True
        'adjunta el archivo licencia
        Dim attachment1 As Mail.Attachment
        ' Attaches the file under the default name that write_file_Lic uses when nombre_licencia
        ' is empty.
        attachment1 = New System.Net.Mail.Attachment("Licencia.Lic", System.Net.Mime.MediaTypeNames.Application.Octet)
        EnvioCorreo.Attachments.Add(attachment1)
        'remitente
        EnvioCorreo.From = New Mail.MailAddress("licencias@correo.example")
        'definiendo protocolos
        Dim SendMail As New Mail.SmtpClient
        SendMail.Credentials = New Net.NetworkCredential("licencias@correo.example", "CONTRASENA_SMTP_AQUI")

        SendMail.Port = 25
        SendMail.EnableSsl = False
        SendMail.Host = "mail.correo.example"
        Try
            SendMail.Send(EnvioCorreo)
            ' The attachment keeps the file open, so it is disposed before Met_Delete_lic;
            ' otherwise the delete could fail.
            attachment1.Dispose()
            'eliminar_archivo
            Met_Delete_lic()
            Return True
        Catch ex As Mail.SmtpException
            attachment1.Dispose()
            Met_Delete_lic()
            Return False
        End Try

    End Function

#End Region


    ''' <summary>
    ''' The file holds the encrypted Base64 text. Order matters here. The fields are filled first,
    ''' the addon and module lists are read before their "|"-joined strings are built, and the RFC
    ''' table comes last. Each step decrypts the text again.
    ''' </summary>
    Private Sub Met_Lic_to_string(ByVal path As String)
        Dim sr As New StreamReader(path, System.Text.Encoding.UTF8)
        Dim texto As String
        texto = sr.ReadToEnd()

        sr.Dispose()
        sr.Close()
        Met_Rellena_Datos_Struct(texto)
        ObtenerAddons(Proc_Desencriptado(texto))
        ObtenerModulos(Proc_Desencriptado(texto))
        concatenarAddons()
        _cargar_modulos()
        m_multiple_rfc = ObtenerPersonas(Proc_Desencriptado(texto))
    End Sub

    Private Function Met_uuid() As String
        Dim uiid As String
        ' The GUID is in its default 36-character hyphenated form.
        uiid = Guid.NewGuid.ToString
        Return uiid
    End Function

    ''' <summary>
    ''' Each value comes from the first matching element that has the attribute. A missing attribute
    ''' yields the literal text "null", not Nothing.
    ''' </summary>
    Private Sub Met_Rellena_Datos_Struct(ByVal datos As String)
        Dim Cadena_Desencriptada__6 As String
        Cadena_Desencriptada__6 = Proc_Desencriptado(datos)
        'Iniciar datos
        _str_version = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "version", "null")
        _str_fecha_inicio = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "inicio", "null")
        _str_fecha_fin = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "fin", "null")
        _str_sello = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "sello", "null")
        _str_rfc = LeerAtributoXML(Cadena_Desencriptada__6, "Propietario", "rfc", "null")
        _str_nombre = LeerAtributoXML(Cadena_Desencriptada__6, "Propietario", "nombre", "null")
        _str_usuario = LeerAtributoXML(Cadena_Desencriptada__6, "Propietario", "usuario", "null")
        _str_contrasena = LeerAtributoXML(Cadena_Desencriptada__6, "Propietario", "contrasena", "null")
        _uuid = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "tipo_uuid", "null")
        _producto = LeerAtributoXML(Cadena_Desencriptada__6, "Licencia", "producto", "null")

    End Sub

    ''' <summary>
    ''' Returns a five-column table that is empty when no RFC_MULTIPLE elements exist. Attributes
    ''' other than the five known names are ignored, and missing ones leave DBNull in the row.
    ''' </summary>
    Private Function ObtenerPersonas(ByVal strXML As String) As DataTable
        Dim Miembros As DataTable = Nothing
        Dim dtOperaciones As New DataTable ' data table de salida
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xr As XmlReader = New XmlTextReader(sr)

        Dim cont As Integer = 0

        dtOperaciones.Columns.Add("sucursal", Type.GetType("System.String"))
        dtOperaciones.Columns.Add("nombre", Type.GetType("System.String"))
        dtOperaciones.Columns.Add("rfc", Type.GetType("System.String"))
        dtOperaciones.Columns.Add("usuario", Type.GetType("System.String"))
        dtOperaciones.Columns.Add("contrasena", Type.GetType("System.String"))


        While xr.Read() = True
            If xr.NodeType = XmlNodeType.Element Then

                If xr.Name = "RFC_MULTIPLE" Then
                    Dim drWrite As DataRow
                    drWrite = dtOperaciones.NewRow


                    ' Moving through the attributes leaves the reader on the element, so the outer
                    ' Read continues with the next node.
                    While xr.MoveToNextAttribute = True
                        Select Case xr.Name
                            Case "sucursal"
                                drWrite.Item("sucursal") = xr.Value
                            Case "nombre"
                                drWrite.Item("nombre") = xr.Value
                            Case "rfc"
                                drWrite.Item("rfc") = xr.Value
                            Case "usuario"
                                drWrite.Item("usuario") = xr.Value
                            Case "contrasena"
                                drWrite.Item("contrasena") = xr.Value
                        End Select
                        cont = cont + 1

                    End While
                    dtOperaciones.Rows.Add(drWrite) 'se agrega el renglon al dataset

                End If
            End If
        End While

        Miembros = dtOperaciones

        dtOperaciones = Nothing
        ms = Nothing
        sr = Nothing
        xr = Nothing
        GC.Collect()

        Return Miembros
    End Function

    ''' <summary>
    ''' If no Addons element exists, the first loop consumes the whole document and nothing is
    ''' added. Otherwise every later element without attributes is appended, including Modulos and
    ''' its module names. Elements with attributes, such as RFC rows, are skipped. The shared
    ''' _add_addons list is appended to and returned.
    ''' </summary>
    Private Function ObtenerAddons(ByVal strXML As String) As ArrayList
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xr As XmlReader = New XmlTextReader(sr)

        While xr.Read() = True
            If xr.NodeType = XmlNodeType.Element Then
                If xr.Name = "Addons" Then
                    Exit While
                End If
            End If
        End While

        While xr.Read() = True

            If (xr.NodeType <> XmlNodeType.Attribute) Then
                If xr.AttributeCount = 0 Then
                    If (xr.NodeType <> XmlNodeType.EndElement) Then
                        _add_addons.Add(xr.Name)
                    End If
                End If
            End If

        End While

        ms = Nothing
        sr = Nothing
        xr = Nothing

        GC.Collect()

        Return _add_addons

    End Function

    ''' <summary>
    ''' Same scan as ObtenerAddons but starting at Modulos, so it collects only the module elements,
    ''' which are last in the document.
    ''' </summary>
    Private Function ObtenerModulos(ByVal strXML As String) As ArrayList
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xr As XmlReader = New XmlTextReader(sr)

        While xr.Read() = True
            If xr.NodeType = XmlNodeType.Element Then
                If xr.Name = "Modulos" Then
                    Exit While
                End If
            End If
        End While

        While xr.Read() = True

            If (xr.NodeType <> XmlNodeType.Attribute) Then
                If xr.AttributeCount = 0 Then
                    If (xr.NodeType <> XmlNodeType.EndElement) Then
                        _modulos.Add(xr.Name)
                    End If
                End If
            End If

        End While

        ms = Nothing
        sr = Nothing
        xr = Nothing

        GC.Collect()

        Return _modulos

    End Function

    ''' <summary>
    ''' Element names are compared after removing "cfdi:" and "tfd:" prefixes. If the first matching
    ''' element lacks the attribute, later elements with the same name are still searched.
    ''' </summary>
    Private Function LeerAtributoXML(ByVal strXML As String, ByVal strNodo As String, ByVal strAtributo As String, ByVal strValorDefault As String) As String
        Dim strValor As String = Nothing
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(strXML)
        Dim ms As New IO.MemoryStream(bytes)
        Dim sr As New IO.StreamReader(ms)
        Dim xr As XmlReader = New XmlTextReader(sr)
        Dim xvalor As String = Nothing

        While xr.Read() = True

            If xr.NodeType = XmlNodeType.Element Then
                If xr.Name.Replace("cfdi:", "").Replace("tfd:", "") = strNodo Then

                    If xr.HasAttributes = True Then
                        While xr.MoveToNextAttribute = True
                            If xr.Name = strAtributo Then
                                xvalor = xr.Value
                                ' Every "|" is removed from the value, so "a|b" is returned as
                                ' "ab".
                                xvalor = xvalor.Replace("|", "")
                                Return xvalor
                            End If
                        End While
                    End If
                End If
            End If
        End While

        strValor = strValorDefault

        ms = Nothing
        sr = Nothing
        xr = Nothing

        GC.Collect()

        Return strValor

    End Function

    Private Sub Met_Delete_lic()
        Try
            ' Removes only the default-named file, and any error from the delete is ignored.
            File.Delete("Licencia.Lic")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same two layers as the license but with Llave_conexion, so only
    ''' Proc_Desencriptado_conexion or this overload given the same key string can reverse it.
    ''' </summary>
    Public Function encriptar_conexion(ByVal Texto_plano As String) As String
        Dim encriptado As String
        encriptado = Proc_Encriptado(Texto_plano, Llave_conexion)
        Return encriptado
    End Function

    ''' <summary>
    ''' Unlike the one-argument overload, this one never throws. On failure it stores the message in
    ''' Error and returns that same message in place of plain text, so callers must check Error to
    ''' tell the two apart.
    ''' </summary>
    Public Function Proc_Desencriptado(ByVal Cadena_Encriptada__1 As String, ByVal Llave2 As String) As String
        Try
            ' Recibe el String del Lic
            Dim Desencriptado As String
            Dim Cadena_Desencriptada__5 As String
            Dim Cadena_Desencriptada__6 As String

            Dim utf16Bytes As Byte() = System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.Unicode, System.Text.Encoding.UTF8.GetBytes(Cadena_Encriptada__1))
            Cadena_Desencriptada__5 = System.Text.Encoding.Unicode.GetString(utf16Bytes)
            Desencriptado = Desencriptacion(Cadena_Encriptada__1, Llave2)
            Cadena_Desencriptada__6 = ToString(Desencriptado)

            Return Cadena_Desencriptada__6
        Catch ex As Exception
            _str_error = ex.Message
            Return ex.Message
        End Try

    End Function


End Class
