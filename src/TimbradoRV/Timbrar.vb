Imports System.IO
Imports System.Xml

Namespace TimbradoRV

    ''' <summary>
    ''' Services the stamping client can ask for.
    ''' </summary>
    Public Enum TiposDeServicio
        ''' <summary>
        ''' The only value consumirServicio dispatches on. It is also the initial value of _tipo, so
        ''' a new instance stamps without setting TipoDeServicio.
        ''' </summary>
        TimbrarCFDI = 1
    End Enum

    ''' <summary>
    ''' State of the last call: OK only when the stamped CFDI was written.
    ''' </summary>
    Public Enum EstadosProceso
        ''' <summary>
        ''' Holds only until the first consumirServicio call, which moves the state to
        ''' ErrorEnProceso before doing any work.
        ''' </summary>
        SinIniciar = 0
        OK = 1
        ErrorEnProceso = 2
    End Enum

    ''' <summary>
    ''' Stamping client. Reads the sealed CFDI at RutaCFDOrigen, sends it in base64 with the
    ''' user and password of the stamping web service at URLServicioDeTimbrado (the program's own
    ''' SOAP proxy Timbrado.Service1, method TimbradoRV, with the licence file as additional data
    ''' the same way clsEvlaFen.timbrarRV sends it) and writes the stamped CFDI at RutaCFDDestino.
    ''' EstadoActual tells the outcome; MensajeDeError and MensajeDeAdvertencia explain a failure.
    ''' </summary>
    Public Class Timbrar
        Implements IDisposable

        Private _strURL As String = ""
        Private _strUsuario As String = ""
        Private _strContrasena As String = ""
        Private _strOrigen As String = ""
        Private _strDestino As String = ""
        Private _tipo As TiposDeServicio = TiposDeServicio.TimbrarCFDI
        ''' <summary>
        ''' The only assignment of OK comes after the stamped file has been written. Every other
        ''' path through TimbrarCFDI leaves ErrorEnProceso.
        ''' </summary>
        Private _estado As EstadosProceso = EstadosProceso.SinIniciar
        Private _strError As String = ""
        Private _strAdvertencia As String = ""

        Public Property URLServicioDeTimbrado As String
            Get
                Return _strURL
            End Get
            Set(value As String)
                _strURL = value
            End Set
        End Property

        Public Property UsuarioServicioWeb As String
            Get
                Return _strUsuario
            End Get
            Set(value As String)
                _strUsuario = value
            End Set
        End Property

        Public Property ContrasenaServicioWeb As String
            Get
                Return _strContrasena
            End Get
            Set(value As String)
                _strContrasena = value
            End Set
        End Property

        Public Property RutaCFDOrigen As String
            Get
                Return _strOrigen
            End Get
            Set(value As String)
                _strOrigen = value
            End Set
        End Property

        Public Property RutaCFDDestino As String
            Get
                Return _strDestino
            End Get
            Set(value As String)
                _strDestino = value
            End Set
        End Property

        Public Property TipoDeServicio As TiposDeServicio
            Get
                Return _tipo
            End Get
            Set(value As TiposDeServicio)
                _tipo = value
            End Set
        End Property

        Public ReadOnly Property EstadoActual As EstadosProceso
            Get
                Return _estado
            End Get
        End Property

        Public ReadOnly Property MensajeDeError As String
            Get
                Return _strError
            End Get
        End Property

        Public ReadOnly Property MensajeDeAdvertencia As String
            Get
                Return _strAdvertencia
            End Get
        End Property

        ''' <summary>
        ''' Runs the service chosen in TipoDeServicio.
        ''' </summary>
        Public Sub consumirServicio()
            ' The state starts out as a failure, so each early Exit Sub in TimbrarCFDI reports
            ' ErrorEnProceso without setting it again. Clearing both messages keeps a previous
            ' call's text from showing with this call's state.
            _estado = EstadosProceso.ErrorEnProceso
            _strError = ""
            _strAdvertencia = ""
            ' A TipoDeServicio cast from an integer outside the enum matches no Case. That call
            ' ends as ErrorEnProceso with empty messages.
            Select Case _tipo
                Case TiposDeServicio.TimbrarCFDI
                    TimbrarCFDI()
            End Select
        End Sub

        Private Sub TimbrarCFDI()
            ' File.Exists is False for an empty or Nothing path, so an unset RutaCFDOrigen stops
            ' here with this message.
            If Not File.Exists(_strOrigen) Then
                _strError = "No se encontró el CFD a timbrar: " & _strOrigen
                Exit Sub
            End If
            ' This same text is both parsed for the RFC and sent to the service.
            Dim xml As String = File.ReadAllText(_strOrigen)
            Dim rfc As String = ""
            Try
                Dim doc As New XmlDocument
                doc.LoadXml(xml)
                ' Only direct children of the root are scanned. With several Emisor elements the
                ' last one wins. With none, rfc stays "" and the call still goes ahead. "Rfc" is
                ' checked before "rfc", so both spellings are read; GetAttribute returns "" when
                ' neither exists.
                For Each el As XmlElement In doc.DocumentElement.ChildNodes.OfType(Of XmlElement)()
                    If el.LocalName = "Emisor" Then rfc = If(el.HasAttribute("Rfc"), el.GetAttribute("Rfc"), el.GetAttribute("rfc"))
                Next
            Catch ex As Exception
                ' The parser's own explanation goes to MensajeDeAdvertencia, and the fixed text
                ' goes to MensajeDeError.
                _strError = "El archivo a timbrar no es un XML válido."
                _strAdvertencia = ex.Message
                Exit Sub
            End Try

            Dim licencia As New clsLicencia
            ' The licence signals failure through mensajeDeError, not through an exception, so it
            ' is checked after the conversion. It is disposed on both the failure path and the
            ' success path.
            Dim datosAdicionales As String = licencia.licencia_a_B64
            If licencia.mensajeDeError <> "" Then
                _strError = "Error en licencia: " & licencia.mensajeDeError
                licencia.Dispose()
                Exit Sub
            End If
            licencia.Dispose()

            Dim respuesta As Timbrado.StructCfd
            Try
                Using ws As New Timbrado.Service1
                    Dim url As String = _strURL
                    ' The check ignores case and drops the 5 characters of "?WSDL". For example, a
                    ' value ending in "Service1.asmx?wsdl" ends in "Service1.asmx" after this
                    ' line. A URL set to Nothing throws here and is reported as a connection
                    ' error.
                    If url.ToUpper.EndsWith("?WSDL") Then url = url.Substring(0, url.Length - 5)
                    ' An empty URL keeps whatever Url the proxy already has.
                    If url <> "" Then ws.Url = url
                    ' The text is re-encoded as UTF-8 before Base64, whatever encoding the source
                    ' file had.
                    respuesta = ws.TimbradoRV(_strUsuario, _strContrasena, rfc, Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(xml)), datosAdicionales)
                End Using
            Catch ex As Exception
                _strError = "Error al conectar con el servicio de timbrado."
                _strAdvertencia = ex.Message
                Exit Sub
            End Try

            ' A state of 0 is the only success. Any other value passes the service's Descripcion
            ' on as the error and puts the numeric state in the warning.
            If respuesta Is Nothing Then
                _strError = "El servicio de timbrado no respondió."
            ElseIf respuesta.state <> 0 Then
                _strError = respuesta.Descripcion
                _strAdvertencia = "Estado devuelto por el servicio: " & respuesta.state.ToString
            Else
                Try
                    ' UTF8Encoding(False) writes no byte-order mark. An existing file at
                    ' RutaCFDDestino is replaced.
                    File.WriteAllText(_strDestino, respuesta.Cfdi, New System.Text.UTF8Encoding(False))
                    _estado = EstadosProceso.OK
                Catch ex As Exception
                    _strError = "No se pudo escribir el CFDI timbrado: " & _strDestino
                    _strAdvertencia = ex.Message
                End Try
            End If
        End Sub

#Region "IDisposable"
        Private _blnLiberado As Boolean = False

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not _blnLiberado Then
                ' Only the password is released. The other fields stay readable after Dispose, and
                ' a second call does nothing more.
                _strContrasena = Nothing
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
