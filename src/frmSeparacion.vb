''' <summary>
''' Form dismissed through its accept button, whose click handler closes the form.
''' </summary>
Public Class frmSeparacion
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Me.Close()
    End Sub
End Class
