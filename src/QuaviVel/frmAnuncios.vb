' Shows a web page in an embedded browser and sizes the window to that page once it loads. The
' constructor stores the address and starts navigation. The browser's completion handler then fits
' the form to the page, capped at 800 by 600, and shows it. Mouse handlers let the user drag the
' window by its client area.
Namespace QuaviVel
Public Class frmAnuncios
    Public _url As String
    Public Sub New(ByVal url As String)
        Me._url = url
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cargarPagina(url)
    End Sub

    Public Sub cargarPagina(ByVal url As String)
        ' A malformed or relative address makes the Uri constructor throw. The exception is
        ' swallowed, so no navigation starts.
        Try
            Dim myUri As New Uri(url)
            wb.Url = myUri
            wb.Navigate(myUri)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Anuncios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        Try
            If wb.Document IsNot Nothing Then
                ' For example, a 640x480 page passes and the form takes exactly that size, while a
                ' 1024x480 page fails the width test.
                If wb.Document.Body.ScrollRectangle.Width <= 800 And wb.Document.Body.ScrollRectangle.Height <= 600 Then
                    Me.Size = New Size(wb.Document.Body.ScrollRectangle.Width, wb.Document.Body.ScrollRectangle.Height)
                    Me.TitleText = wb.Document.Title
                Else
                    ' Oversized pages instead get a resizable frame, scroll bars, a hidden close
                    ' label and a fixed 800x600 size.
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                    Me.SizeGripStyle = Windows.Forms.SizeGripStyle.Auto
                    lblCerrar.Visible = False
                    Me.TitleText = wb.Document.Title
                    wb.ScrollBarsEnabled = True
                    Me.Size = New Size(800, 600)
                End If
            End If
        Catch ex As Exception
            Log("Error interno la redimencionar el anuncio", "Error al cargar anuncio.")
        End Try
        ' This runs even after a sizing error, so the form is shown on every completion event.
        Me.Visible = True
        Me.Show()
    End Sub

    Private Sub lblCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCerrar.Click
        Me.Close()
    End Sub

#Region "Formulario Arrastrable"
    ''' <summary>
    ''' These fields hold the drag state, set on left-button down and cleared on left-button up.
    ''' </summary>
    Dim IsFormBeingDragged As Boolean = False
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    Private Sub frmAnuncios_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    Private Sub frmAnuncios_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then IsFormBeingDragged = False
    End Sub
    Private Sub frmAnuncios_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If IsFormBeingDragged Then
            Dim temp As Point = New Point
            ' e.X is relative to the form, so adding the offset change moves the form. If the
            ' button was pressed at (10,5) and the pointer is now at (15,5), the form shifts 5
            ' pixels right.
            temp.X = Me.Location.X + (e.X - MouseDownX)
            temp.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = temp
            temp = Nothing
        End If
    End Sub
#End Region
End Class
End Namespace
