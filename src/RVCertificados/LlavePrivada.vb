Imports System.IO
Imports System.Text
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Security

Namespace RVCertificados

    ''' <summary>
    ''' The company's CSD private key: the SAT's .key file, a password-protected PKCS#8
    ''' EncryptedPrivateKeyInfo in DER (opened with BouncyCastle, since the framework cannot).
    ''' Signs a cadena original. Errors go to MensajeDeError, never as exceptions.
    ''' </summary>
    Public Class LlavePrivada

        Private _llave As AsymmetricKeyParameter
        Private _mensajeDeError As String = ""

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Opens the key at ruta with its password; MensajeDeError tells whether it opened.
        ''' </summary>
        Public Sub New(ByVal ruta As String, ByVal password As String)
            cargarLlave(ruta, password)
        End Sub

        Public ReadOnly Property MensajeDeError As String
            Get
                Return _mensajeDeError
            End Get
        End Property

        Public Sub cargarLlave(ByVal ruta As String, ByVal password As String)
            _mensajeDeError = ""
            _llave = Nothing
            If Not File.Exists(ruta) Then
                _mensajeDeError = "El archivo de llave privada no existe: " & ruta
                Exit Sub
            End If
            Try
                cargarBytes(File.ReadAllBytes(ruta), password)
            Catch ex As Exception
                _mensajeDeError = "No se pudo leer el archivo de llave privada. " & ex.Message
            End Try
        End Sub

        ''' <summary>
        ''' Opens the key from the bytes of the .key file (GeneraCFDI passes the company's Base64 of it).
        ''' </summary>
        Friend Sub cargarBytes(ByVal bytes As Byte(), ByVal password As String)
            _mensajeDeError = ""
            _llave = Nothing
            Try
                _llave = PrivateKeyFactory.DecryptKey(If(password, "").ToCharArray(), bytes)
            Catch ex As Exception
                _llave = Nothing
            End Try
            If _llave Is Nothing OrElse Not _llave.IsPrivate Then
                _llave = Nothing
                _mensajeDeError = "La contraseña de la llave privada es incorrecta o el archivo no es una llave privada válida."
            End If
        End Sub

        ''' <summary>
        ''' The SHA-1 RSA signature of the cadena (UTF-8) in Base64, as the manifest's seal.
        ''' </summary>
        Public Function sellarCadenaSha1(ByVal cadena As String) As String
            Return sellar(cadena, "SHA-1withRSA")
        End Function

        ''' <summary>
        ''' Signs the UTF-8 bytes of cadena with the given algorithm ("SHA-256withRSA" for a CFDI) and
        ''' returns the signature in Base64, or "" with MensajeDeError set.
        ''' </summary>
        Friend Function sellar(ByVal cadena As String, ByVal algoritmo As String) As String
            If _llave Is Nothing Then
                _mensajeDeError = "No se ha cargado la llave privada."
                Return ""
            End If
            Try
                Dim firmador As ISigner = SignerUtilities.GetSigner(algoritmo)
                Dim datos As Byte() = Encoding.UTF8.GetBytes(If(cadena, ""))
                firmador.Init(True, _llave)
                firmador.BlockUpdate(datos, 0, datos.Length)
                Return Convert.ToBase64String(firmador.GenerateSignature())
            Catch ex As Exception
                _mensajeDeError = "No se pudo sellar la cadena original. " & ex.Message
                Return ""
            End Try
        End Function

        Friend ReadOnly Property Llave As AsymmetricKeyParameter
            Get
                Return _llave
            End Get
        End Property

    End Class

End Namespace
