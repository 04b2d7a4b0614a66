Imports System.IO
Imports System.Net
Imports System.ComponentModel
Namespace QuaviVel
''' <summary>
''' Form that downloads an update installer into the temp folder, shows the progress, then starts
''' the installer and ends the application; it also has a path for copying extra library files next
''' to the executable.
''' </summary>
Class DownloadUpdateDialog
    Inherits Form

    Public _tempDir As String
    Public _exeDir As String
    Public _exePath As String

    ''' <summary>
    ''' Index into AutoUpdater.arrUrlLibrerias of the library file being handled; the download and
    ''' completion handlers both read it.
    ''' </summary>
    Dim intArhicoActual As Int32
    ''' <summary>
    ''' Number of library URLs, left at 0 when AutoUpdater.arrUrlLibrerias is Nothing.
    ''' </summary>
    Dim intNumArchivos As Int32
    ''' <summary>
    ''' Name of the file currently downloading; the completion handlers rebuild destination paths
    ''' from it, so it must not change between the start of a download and its completion.
    ''' </summary>
    Dim nombre As String
    Private ReadOnly _downloadURL As String
    ''' <summary>
    ''' Full temp path of the current download; morirAmi launches whatever this points to, so it
    ''' must still hold the installer path when OnDownloadComplete runs.
    ''' </summary>
    Private _tempPath As String
    ''' <summary>
    ''' Client for the main installer; DownloadArchivo reads its IsBusy, so DownloadExe must have
    ''' created it first.
    ''' </summary>
    Private webClient As WebClient = Nothing

    Sub New(ByVal downloadURL As String)
        MyBase.New()
        InitializeComponent()

        If Not (AutoUpdater.arrUrlLibrerias Is Nothing) Then
            intNumArchivos = AutoUpdater.arrUrlLibrerias.Count
        End If
        _exeDir = Path.GetDirectoryName(Application.ExecutablePath)
        ' Path.GetTempPath ends with a separator, and so does the fallback, which lets later code
        ' append a file name without adding one.
        Dim tempDir As String = Path.GetTempPath
        _exePath = Application.ExecutablePath
        If tempDir Is Nothing Then
            tempDir = Path.GetDirectoryName(Ourself.FileName) & "\Temp\"
        End If
        _tempDir = tempDir
        _downloadURL = downloadURL
        Try

            ' The icon depends on the configured product name; any failure is swallowed, so a
            ' missing resource leaves the default icon instead of stopping the dialog.
            Select Case My.Settings.NombreProducto
                Case "Mirovio Facturas"
                    Me.Icon = My.Resources.faviconMirovio
                Case "FC Escritorio"
                    Me.Icon = My.Resources.faviconFC
                Case "RFC Facturas"
                    Me.Icon = My.Resources.faviconRFC
                Case "TF Facturas"
                    Me.Icon = My.Resources.LogoIconTF
                Case "MIDAREX CFDI"
                    Me.Icon = My.Resources.faviconMIDAREX
                Case Else
                    Me.Icon = My.Resources.LogoIcon
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The installer download starts as soon as the form loads.
    ''' </summary>
    Private Sub DownloadUpdateDialogLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If AutoUpdater.arrUrlLibrerias IsNot Nothing AndAlso AutoUpdater.arrUrlLibrerias.Count <> 0 Then
        End If

        DownloadExe()
    End Sub

    'Pruebas de codigo
    Sub ejemploDescarga(url As String, destino As String)
        Dim wc As WebClient = New WebClient()
        AddHandler wc.DownloadFileCompleted, AddressOf OnDownloadComplete
        AddHandler wc.DownloadProgressChanged, AddressOf OnDownloadProgressChanged

        wc.DownloadFileAsync(New System.Uri(url), destino)
    End Sub

    'otros archivos
    Private Sub DownloadArchivo()

        ' Starts a library download only when the main client is idle; otherwise the call does
        ' nothing.
        If Not webClient.IsBusy Then
            Dim DownloadArchivo As WebClient = New WebClient()
            nombre = GetFileName(AutoUpdater.arrUrlLibrerias(intArhicoActual).ToString)
            txtArchivo.Text = nombre
            ' With _tempDir "C:\Temp\" and nombre "lib.dll", this gives "C:\Temp\lib.dll".
            _tempPath = String.Format("{0}{1}", _tempDir, nombre)
            AddHandler DownloadArchivo.DownloadFileCompleted, AddressOf OnDownloadCompleteArchivos
            AddHandler DownloadArchivo.DownloadProgressChanged, AddressOf OnDownloadProgressChanged
            DownloadArchivo.DownloadFileAsync(New System.Uri(AutoUpdater.arrUrlLibrerias(intArhicoActual).ToString), _tempPath)
        End If
    End Sub

    'el instalador principal
    Private Sub DownloadExe()
        Try
            ' GetFileName sends a HEAD request, so network errors can come from here as well as
            ' from the download; only WebException is caught.
            nombre = GetFileName(_downloadURL)
            txtArchivo.Text = nombre
            _tempPath = String.Format("{0}{1}", _tempDir, nombre)
            webClient = New WebClient()
            AddHandler webClient.DownloadFileCompleted, AddressOf OnDownloadComplete
            AddHandler webClient.DownloadProgressChanged, AddressOf OnDownloadProgressChanged
            ' Runs asynchronously; progress goes to OnDownloadProgressChanged and the result to
            ' OnDownloadComplete, raised on the UI thread when started from it.
            webClient.DownloadFileAsync(New System.Uri(_downloadURL), _tempPath)
        Catch ex As WebException
            MessageBoxes.Show("Error: " & ex.Message, "Error al descargar archivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
        End Try
    End Sub

    Private Sub OnDownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        ' ProgressPercentage runs from 0 to 100, matching the progress bar's default range.
        ProgressBar.Value = e.ProgressPercentage 'Se actualiza el ProgressBarX
    End Sub

    Private Sub OnDownloadCompleteArchivos(sender As Object, e As AsyncCompletedEventArgs)
        'mover al directorio
        Dim archivoDestino As String = _exeDir & "\" & nombre
        ' Moving an existing file aside first is needed because File.Copy without overwrite fails
        ' when the target exists.
        Dim res As Boolean = RenameArch(archivoDestino)

        If res = True Then
            Try
                System.IO.File.Copy(_tempPath, archivoDestino)
            Catch ex As Exception
                MessageBoxes.Show("Error: " & ex.Message, "Error al copiar archivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        nombre = GetFileName(AutoUpdater.arrUrlLibrerias(intArhicoActual).ToString)
        txtArchivo.Text = nombre
        _tempPath = String.Format("{0}{1}", _tempDir, nombre)
        webClient.DownloadFile(New System.Uri(AutoUpdater.arrUrlLibrerias(intArhicoActual).ToString), _tempPath)
    End Sub

    Private Sub OnDownloadComplete(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        ' A cancelled or failed download closes the dialog without launching anything.
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            MessageBoxes.Show("Error: " & If(e.Error IsNot Nothing, e.Error.Message, "Descarga cancelada"), "Error al descargar archivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
            Return
        End If
        Ourself.Rename()
        morirAmi()

    End Sub

    'Prueba de morir
    Public Sub morirAmi()
        ' UseShellExecute lets the shell pick the program for the file type, and ErrorDialog shows
        ' a system error if it cannot be started.
        Dim startInfo As New ProcessStartInfo()
        startInfo.FileName = _tempPath
        startInfo.UseShellExecute = True
        startInfo.ErrorDialog = True

        Process.Start(startInfo)

        ' Inside a WinForms message loop, Application.Exit ends the app; otherwise the process is
        ' ended with exit code 1.
        If Application.MessageLoop Then
            ' WinForms app

            Application.Exit()
        Else
            ' Console app
            Environment.Exit(1)
        End If

    End Sub

    ''' <summary>
    ''' Example: if "C:\App\lib.dll" exists, any old "lib.dll.ori" is deleted and the file becomes
    ''' "lib.dll.ori"; returns True also when there is no file, and False if any step throws.
    ''' </summary>
    Public Shared Function RenameArch(nombre As String) As Boolean
        Try
            If IO.File.Exists(nombre) Then
                Dim archivoOri As String = nombre
                Dim archOri As String = nombre & ".ori"
                If IO.File.Exists(archOri) Then
                    IO.File.Delete(archOri)
                End If
                IO.File.Move(archivoOri, archOri)
            End If

            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works out the saved name from a HEAD request that bypasses caches, then from
    ''' Content-Disposition, and last from the URL path.
    ''' </summary>
    Public Shared Function GetFileName(url As String) As String
        Dim fileName As String = String.Empty

        'First, we make an initial request, so that
        'we can pull the redirected URL from the response
        'as well as grab the Header from the response
        Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        req.CachePolicy = New System.Net.Cache.
        HttpRequestCachePolicy(System.Net.Cache.HttpRequestCacheLevel.
                               NoCacheNoStore)
        req.Method = "HEAD"
        ' Redirects are handled by hand so the Location header can be read; only 301 and 302 are
        ' followed, and other codes fall through to the header check.
        req.AllowAutoRedirect = False
        Using res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)

        If res.StatusCode.Equals(HttpStatusCode.Found) OrElse
        res.StatusCode.Equals(HttpStatusCode.MovedPermanently) Then
            'The web server is trying to redirect us,
            'possibly for any number of reasons
            If Not res.Headers("Location") Is Nothing Then
                Dim redirUrl As String = res.Headers("Location")
                ' The name comes from the redirect target, recursing once per redirect.
                fileName = GetFileName(redirUrl)
                Return fileName
            End If
        End If

        'If we get the file name from the header, let's
        'go with that...
        If Not res.Headers("content-disposition") Is Nothing Then
            Dim contentDisposition As String = res.Headers("content-disposition")

            If Not String.IsNullOrEmpty(contentDisposition) Then
                Dim lookForFileName As String = "filename="
                Dim index As Integer = contentDisposition.IndexOf(
                  lookForFileName, StringComparison.CurrentCultureIgnoreCase)
                If index >= 0 Then
                    ' For a header like: attachment; filename="setup.exe", this takes everything
                    ' after "filename=", which is the quoted "setup.exe".
                    fileName = contentDisposition.Substring(index + lookForFileName.Length)
                End If

                If fileName.StartsWith("""") AndAlso fileName.EndsWith("""") Then
                    fileName = fileName.Substring(1, fileName.Length - 2)
                End If

                'Keep only the name part; the file is always saved in our own folders
                fileName = Path.GetFileName(fileName)
                ' "." or ".." would name a directory, so they are cleared, which sends the code to
                ' the URL fallback.
                If fileName = "." OrElse fileName = ".." Then
                    fileName = String.Empty
                End If
            End If
        End If
        End Using

        'No good talking to the server any longer...
        'Now, let's pull apart the URL and see what we can get from there.
        If String.IsNullOrEmpty(fileName) Then
            ' A URL whose path is /dl/setup.exe followed by a query string gives "setup.exe",
            ' since LocalPath excludes the query.
            Dim uri As New Uri(url)
            fileName = Path.GetFileName(uri.LocalPath)
        End If

        Return fileName

    End Function

End Class

End Namespace
