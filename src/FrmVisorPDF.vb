Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro

Public Class FrmVisorPDF

    Private _strArchivoPago As String

    ''' <summary>
    ''' New Uri rejects relative paths, so pdf must be absolute.
    ''' </summary>
    Public Sub New(pdf As String)
        ' This call is required by the designer.
        InitializeComponent()
        'guardamos el la ruta url en una propiedad para futututa modificaiones a la ventana
        WebBrowser1.Url = New Uri(pdf)
        'Envio de ruta a titulo de la ventana
        Me.TitleText = pdf
    End Sub

End Class
