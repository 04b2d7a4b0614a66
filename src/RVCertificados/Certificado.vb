Imports System.IO
Imports System.Text
Imports Org.BouncyCastle.Asn1.X509
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.X509

Namespace RVCertificados

    ''' <summary>
    ''' The company's CSD certificate (the SAT's .cer file, X.509 in DER). Gives its number as the SAT
    ''' writes it in noCertificado, its validity, its Base64 for the certificado attribute, and checks
    ''' that a private key belongs to it. Errors go to MensajeDeError, never as exceptions.
    ''' </summary>
    Public Class Certificado

        Private _certificado As X509Certificate
        Private _bytes As Byte()
        Private _mensajeDeError As String = ""

        Public ReadOnly Property MensajeDeError As String
            Get
                Return _mensajeDeError
            End Get
        End Property

        ''' <summary>
        ''' Reads the .cer file at ruta. A missing or unreadable file leaves its reason in MensajeDeError.
        ''' </summary>
        Public Sub cargarCertificado(ByVal ruta As String)
            _mensajeDeError = ""
            If Not File.Exists(ruta) Then
                _mensajeDeError = "El archivo de certificado no existe: " & ruta
                Exit Sub
            End If
            Try
                cargarBytes(File.ReadAllBytes(ruta))
            Catch ex As Exception
                _mensajeDeError = "No se pudo leer el archivo de certificado. " & ex.Message
            End Try
        End Sub

        ''' <summary>
        ''' Loads the certificate from its DER bytes (GeneraCFDI passes the Base64 of the company's .cer).
        ''' </summary>
        Friend Sub cargarBytes(ByVal bytes As Byte())
            _mensajeDeError = ""
            _certificado = Nothing
            Try
                _certificado = New X509CertificateParser().ReadCertificate(bytes)
            Catch ex As Exception
                _certificado = Nothing
            End Try
            If _certificado Is Nothing Then
                _mensajeDeError = "El archivo no contiene un certificado válido."
            Else
                _bytes = _certificado.GetEncoded()
            End If
        End Sub

        ''' <summary>
        ''' The certificate number. The SAT's serial numbers are the ASCII codes of 20 digits, so the
        ''' serial 3330303031303030303030333030303233373038 reads 30001000000300023708. A serial that is
        ''' not made of digits is given in decimal.
        ''' </summary>
        Public ReadOnly Property NoSerie As String
            Get
                If _certificado Is Nothing Then Return ""
                Dim serie As Byte() = _certificado.SerialNumber.ToByteArrayUnsigned()
                For Each b As Byte In serie
                    If b < 48 Or b > 57 Then Return _certificado.SerialNumber.ToString()
                Next
                Return Encoding.ASCII.GetString(serie)
            End Get
        End Property

        ''' <summary>
        ''' Start of validity, in local time.
        ''' </summary>
        Public ReadOnly Property ValidoDesde As Date
            Get
                If _certificado Is Nothing Then Return Date.MinValue
                Return _certificado.NotBefore.ToLocalTime()
            End Get
        End Property

        ''' <summary>
        ''' End of validity, in local time.
        ''' </summary>
        Public ReadOnly Property ValidoHasta As Date
            Get
                If _certificado Is Nothing Then Return Date.MinValue
                Return _certificado.NotAfter.ToLocalTime()
            End Get
        End Property

        ''' <summary>
        ''' The certificate's DER bytes in Base64, as the certificado attribute of a CFDI carries it.
        ''' </summary>
        Public Function exportarB64() As String
            If _bytes Is Nothing Then Return ""
            Return Convert.ToBase64String(_bytes)
        End Function

        ''' <summary>
        ''' Checks that the private key belongs to this certificate (same RSA modulus and exponent).
        ''' MensajeDeError stays empty when they match.
        ''' </summary>
        Public Sub cargarLlavePrivada(ByVal llave As LlavePrivada)
            _mensajeDeError = ""
            If _certificado Is Nothing Then
                _mensajeDeError = "No se ha cargado el certificado."
            ElseIf llave Is Nothing OrElse llave.Llave Is Nothing Then
                _mensajeDeError = "No se ha cargado la llave privada."
            ElseIf Not corresponde(llave) Then
                _mensajeDeError = "La llave privada no corresponde al certificado."
            End If
        End Sub

        Friend Function corresponde(ByVal llave As LlavePrivada) As Boolean
            Dim publica As RsaKeyParameters = TryCast(_certificado.GetPublicKey(), RsaKeyParameters)
            Dim privada As RsaPrivateCrtKeyParameters = TryCast(llave.Llave, RsaPrivateCrtKeyParameters)
            If publica Is Nothing Or privada Is Nothing Then Return False
            Return publica.Modulus.Equals(privada.Modulus) And publica.Exponent.Equals(privada.PublicExponent)
        End Function

        ''' <summary>
        ''' The holder's RFC: the first part of the subject's x500UniqueIdentifier (2.5.4.45), which the
        ''' SAT writes as "RFC / RFC del representante".
        ''' </summary>
        Friend ReadOnly Property RFC As String
            Get
                If _certificado Is Nothing Then Return ""
                Dim valores As IList = _certificado.SubjectDN.GetValueList(X509Name.UniqueIdentifier)
                If valores.Count = 0 Then Return ""
                Return valores(0).ToString().Split("/"c)(0).Trim()
            End Get
        End Property

        Friend ReadOnly Property Bytes As Byte()
            Get
                Return _bytes
            End Get
        End Property

    End Class

End Namespace
