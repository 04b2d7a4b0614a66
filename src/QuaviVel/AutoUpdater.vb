Imports System.Collections
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml

Namespace QuaviVel

    ''' <summary>
    ''' The update checker. Start reads the update manifest at the given address, an XML document
    ''' such as
    ''' &lt;item&gt;&lt;version&gt;1.3.2.0&lt;/version&gt;&lt;url&gt;https://.../Setup.exe&lt;/url&gt;
    ''' &lt;actualizar&gt;false&lt;/actualizar&gt;&lt;libreria&gt;https://.../Otra.dll&lt;/libreria&gt;&lt;/item&gt;
    ''' (actualizar and libreria optional, libreria may repeat), on a worker thread so that the
    ''' program never waits for it. When the manifest names a version newer than the one installed,
    ''' UpdateForm offers it. A server that does not answer or a bad manifest only shows a message
    ''' when the check was asked for by the user (mostrarErrores).
    ''' </summary>
    Public NotInheritable Class AutoUpdater

        ''' <summary>Title of the update window.</summary>
        Public Shared DialogTitle As String = "Actualización disponible"

        ''' <summary>Version offered by the manifest.</summary>
        Public Shared CurrentVersion As Version

        ''' <summary>Version of the running program.</summary>
        Public Shared InstalledVersion As Version

        ''' <summary>Address of the installer (or of the page, when actualizar is True).</summary>
        Public Shared DownloadURL As String

        ''' <summary>
        ''' True when the manifest says the update is taken from the page at DownloadURL, which
        ''' UpdateForm then opens; False to download and run the installer.
        ''' </summary>
        Public Shared actualizar As Boolean

        ''' <summary>Addresses of the extra files listed by the manifest (libreria).</summary>
        Public Shared arrUrlLibrerias As ArrayList

        Private Shared _urlManifiesto As String
        Private Shared _mostrarErrores As Boolean
        Private Shared _mostrarSinActualizacion As Boolean
        Private Shared _contexto As SynchronizationContext

        Private Const TIEMPO_ESPERA As Integer = 10000

        ''' <summary>
        ''' Checks for updates at urlManifiesto. mostrarErrores shows a message when the check
        ''' fails; mostrarSinActualizacion shows one when the installed version is the newest.
        ''' </summary>
        Public Shared Sub Start(ByVal urlManifiesto As String, ByVal mostrarErrores As Boolean, ByVal mostrarSinActualizacion As Boolean)
            _urlManifiesto = urlManifiesto
            _mostrarErrores = mostrarErrores
            _mostrarSinActualizacion = mostrarSinActualizacion
            Start()
        End Sub

        ''' <summary>
        ''' Checks again at the address of the last Start (UpdateForm's reminder).
        ''' </summary>
        Public Shared Sub Start()
            If String.IsNullOrEmpty(_urlManifiesto) Then Exit Sub
            ' The answer is shown on the thread that asked first (the program's window thread).
            If _contexto Is Nothing Then
                If SynchronizationContext.Current Is Nothing Then
                    SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                End If
                _contexto = SynchronizationContext.Current
            End If
            ThreadPool.QueueUserWorkItem(AddressOf Verificar, _urlManifiesto)
        End Sub

        Private Shared Sub Verificar(ByVal estado As Object)
            Dim resultado As Object
            Try
                resultado = LeerManifiesto(CStr(estado))
            Catch ex As Exception
                resultado = ex
            End Try
            _contexto.Post(AddressOf MostrarResultado, resultado)
        End Sub

        ''' <summary>
        ''' Reads the manifest and fills the shared fields. Returns True when it offers a newer
        ''' version.
        ''' </summary>
        Private Shared Function LeerManifiesto(ByVal url As String) As Boolean
            Dim documento As New XmlDocument
            Dim solicitud As WebRequest = WebRequest.Create(url)
            solicitud.Timeout = TIEMPO_ESPERA
            Using respuesta As WebResponse = solicitud.GetResponse()
                Using flujo As Stream = respuesta.GetResponseStream()
                    documento.Load(flujo)
                End Using
            End Using

            Dim item As XmlNode = documento.SelectSingleNode("//item")
            If item Is Nothing OrElse item.SelectSingleNode("version") Is Nothing OrElse item.SelectSingleNode("url") Is Nothing Then
                Throw New InvalidDataException("El archivo de actualizaciones no tiene version y url.")
            End If

            CurrentVersion = New Version(item.SelectSingleNode("version").InnerText.Trim)
            InstalledVersion = GetType(AutoUpdater).Assembly.GetName().Version
            DownloadURL = item.SelectSingleNode("url").InnerText.Trim
            Dim nodoActualizar As XmlNode = item.SelectSingleNode("actualizar")
            actualizar = nodoActualizar IsNot Nothing AndAlso nodoActualizar.InnerText.Trim.ToLower = "true"
            arrUrlLibrerias = New ArrayList
            For Each libreria As XmlNode In item.SelectNodes("libreria")
                arrUrlLibrerias.Add(libreria.InnerText.Trim)
            Next

            Return CurrentVersion > InstalledVersion
        End Function

        Private Shared Sub MostrarResultado(ByVal resultado As Object)
            Try
                If TypeOf resultado Is Exception Then
                    If _mostrarErrores Then
                        MessageBoxes.Show("No fue posible buscar actualizaciones." & vbCrLf & CType(resultado, Exception).Message, "Buscar actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                ElseIf CBool(resultado) Then
                    Dim formulario As New UpdateForm
                    formulario.Show()
                ElseIf _mostrarSinActualizacion Then
                    MessageBoxes.Show("Ya cuenta con la versión más reciente de " & My.Settings.NombreProducto & ".", "Buscar actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBoxes.Log("Error al buscar actualizaciones", ex.Message)
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' The running program's own file, which an installer replaces.
    ''' </summary>
    Public NotInheritable Class Ourself

        Public Shared ReadOnly Property FileName() As String
            Get
                Return Application.ExecutablePath
            End Get
        End Property

        ''' <summary>
        ''' Moves the running exe aside to FileName.ori (as DownloadUpdateDialog.RenameArch does for
        ''' the other files), so the installer can write the new one.
        ''' </summary>
        Public Shared Sub Rename()
            DownloadUpdateDialog.RenameArch(FileName)
        End Sub

    End Class

    Friend Module Bitacora

        ''' <summary>
        ''' Writes a message to the program's error log (errores\logErrores.txt).
        ''' </summary>
        Friend Sub Log(ByVal mensaje As String, ByVal titulo As String)
            MessageBoxes.Log(titulo, mensaje)
        End Sub

    End Module

End Namespace
