''' <summary>
''' Editions of the program as the invoice screen names them; compared with My.Settings.TipoVersion.
''' </summary>
Public Class clsPersonalizacion

    Public Enum Version As Integer
        Free = 1
        Licenciada = 2
        Platino = 3
    End Enum

End Class
