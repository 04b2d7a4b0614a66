Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports System.Threading
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Threading.Thread
Imports System.IO

Public Class MessageBoxes
    ''' <summary>
    ''' Points only at the latest worker, since Log2 replaces it on every error call.
    ''' </summary>
    Private Shared backgroundWorker1 As New BackgroundWorker

    Public Overloads Shared Function Show(ByVal Mensaje As String, ByVal Titulo As String, ByVal botones As MessageBoxButtons, ByVal icono As MessageBoxIcon) As DialogResult
        If icono = MessageBoxIcon.Error Then

            ' The capture starts before the dialog opens. Only IO and access errors from the text
            ' log are swallowed, so any other exception from Log reaches the caller and no dialog
            ' is shown.
            Log2()

            Try
                Log(Titulo, Mensaje)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        End If


        Return MessageBoxEx.Show(Mensaje, Titulo, botones, icono)
    End Function

    Public Overloads Shared Function Show(ByVal Mensaje As String, ByVal Titulo As String, ByVal botones As MessageBoxButtons, ByVal icono As MessageBoxIcon, ByVal botonDefault As MessageBoxDefaultButton) As DialogResult
        If icono = MessageBoxIcon.Error Then

            Log2()
            Try
                Log(Titulo, Mensaje)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try

        End If

        Return MessageBoxEx.Show(Mensaje, Titulo, botones, icono, botonDefault)
    End Function

    Public Overloads Shared Function Show(ByVal Mensaje As String, ByVal Titulo As String, ByVal botones As MessageBoxButtons) As DialogResult
        Return MessageBoxEx.Show(Mensaje, Titulo, botones)
    End Function

    Public Overloads Shared Sub Show(ByVal Mensaje As String, ByVal Titulo As String)
        MessageBoxEx.Show(Mensaje, Titulo)
    End Sub

    Public Overloads Shared Sub Show(ByVal Mensaje As String)
        MessageBoxEx.Show(Mensaje)
    End Sub


    Private Shared Sub Log2()

        backgroundWorker1 = New BackgroundWorker

        AddHandler backgroundWorker1.DoWork, AddressOf SaveScreen
        AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf backgroundWorker1_RunWorkerCompleted

        backgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Disposes the worker that raised the event through sender, because the shared field may
    ''' already hold a newer worker.
    ''' </summary>
    Public Shared Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        DirectCast(sender, BackgroundWorker).Dispose()
    End Sub


    ''' <summary>
    ''' Each call appends one line: the date-time in the sortable "s" pattern, a tab, then "Titulo:
    ''' Mensaje". AppendAllText creates the file if it does not exist yet.
    ''' </summary>
    Public Shared Sub Log(ByVal Titulo As String, ByVal Mensaje As String)
        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\errores") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\errores")
        End If

        Dim filepath As String = My.Application.Info.DirectoryPath & "\errores\logErrores.txt"

        Dim datos As String = String.Concat(New String() {Now.ToString("s"), vbTab, Titulo, ": ", Mensaje, vbCrLf})
        File.AppendAllText(filepath, datos)

    End Sub


    Public Shared Sub SaveScreen()
        Try


            ' The 350 ms pause runs on the worker thread, so it delays only the capture while the
            ' caller goes on to show the dialog.
            System.Threading.Thread.Sleep(350)
            Dim screenSize As Size = SystemInformation.PrimaryMonitorSize
            Using screen As Image = New Bitmap(screenSize.Width, screenSize.Height)
                Using g As Graphics = Graphics.FromImage(screen)
                    g.CopyFromScreen(New Point(0, 0), New Point(0, 0), screenSize)
                    g.Flush()
                    g.Dispose()

                End Using
                If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\errores") Then
                    System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\errores")
                End If

                ' The name uses a 24-hour clock and has millisecond resolution. Two captures in
                ' the same millisecond get the same name, and Save replaces the file.
                Dim nombre As String = My.Application.Info.DirectoryPath & "\errores\" & DateTime.Now.ToString("dd-MM-yy_HH-mm-ss-fff") & ".jpg"

                screen.Save(nombre, ImageFormat.Jpeg)
            End Using
            screenSize = New Size()
        Catch ex As Exception
            ' Capture and save failures end here and are shown as the full exception text, raised
            ' from the worker thread.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
End Class
