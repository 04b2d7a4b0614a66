Namespace MetroBill
Partial Public Class EmpresaNuevaControl

    ''' <summary>
    ''' Shows the manifest text (legal\Manifiesto.htm beside the exe, like the terms page of the
    ''' wizard) in wbManifiesto; btnFirmar signs what it shows. Without the file the browser stays
    ''' blank.
    ''' </summary>
    Private Sub cargarManifiesto()
        Dim ruta As String = My.Application.Info.DirectoryPath & "\legal\Manifiesto.htm"
        If System.IO.File.Exists(ruta) Then
            wbManifiesto.Url = New Uri(ruta)
        End If
    End Sub

End Class
End Namespace
