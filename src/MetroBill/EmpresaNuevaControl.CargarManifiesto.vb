Namespace MetroBill
Partial Public Class EmpresaNuevaControl

    ''' <summary>
    ''' Shows the manifest text (legal\Manifiesto.htm beside the exe, like the terms page of the
    ''' wizard) in wbManifiesto; btnFirmar signs what it shows, the file's text (under Mono a
    ''' WebBrowser has no engine and its DocumentText stays empty). Without the file the browser
    ''' stays blank.
    ''' </summary>
    Private Sub cargarManifiesto()
        If System.IO.File.Exists(rutaManifiesto) Then
            wbManifiesto.Url = New Uri(rutaManifiesto)
        End If
    End Sub

    Private ReadOnly rutaManifiesto As String = My.Application.Info.DirectoryPath & "\legal\Manifiesto.htm"

End Class
End Namespace
