Imports System.IO
Imports System.Net

''' <summary>
''' Downloads a text file over FTP when constructed and can save its contents locally.
''' </summary>
Public Class RefenciasWeb
    Private strTexto As String
    Private strError As String

    ReadOnly Property MensajeDeError() As String
        Get
            Return strError
        End Get
    End Property

    ReadOnly Property archivo() As String
        Get
            Return strTexto
        End Get
    End Property

    Public Sub New()
        Dim strUrl As String = "ftp://203.0.113.10/update/hola.txt"
        ' On any failure, the message goes to strError and strTexto stays Nothing.
        Try

            Using wclCliente As New WebClient
                Using srdEntrada As New StreamReader(wclCliente.OpenRead(strUrl))
                    strTexto = srdEntrada.ReadToEnd()
                End Using

                Dim result As New clsLicenciaRV
                result.dispose()
                result = Nothing
            End Using
        Catch excError As Exception
            strError = "No se pudo conectar al servidor. " & excError.Message
        End Try

    End Sub

    'Guardar el archivo descargado
    Public Sub GuardarArchivoUrls()

        ' Nothing is written when the download failed; otherwise urls.txt, relative to the current
        ' directory, is replaced.
        If strTexto IsNot Nothing Then
            Using srwGuardar As New StreamWriter("urls.txt")
                srwGuardar.WriteLine(strTexto)
                srwGuardar.Flush()
            End Using
        End If

    End Sub

End Class
