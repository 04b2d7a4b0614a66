Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro

Public Class FrmPDF

    Private _strArchivoPago As String

    ''' <summary>
    ''' New Uri rejects relative paths, so pdf must be absolute.
    ''' </summary>
    Public Sub New(pdf As String)
        ' This call is required by the designer.
        InitializeComponent()
        'Cargamos el documento en el navegador
        WebBrowser1.Url = New Uri(pdf)
        'Envio de ruta a titulo de la ventana
        Me.TitleText = pdf
    End Sub

End Class
