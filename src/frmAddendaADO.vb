''' <summary>
''' ADO addenda of the invoice panels: its type and value, read by the caller after OK.
''' </summary>
Public Class frmAddendaADO

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The caller joins both values with "|", so neither may contain it.
        If txtTipoAddenda.Text.Trim = "" Or txtAddenda.Text.Trim = "" Or (txtTipoAddenda.Text & txtAddenda.Text).Contains("|") Then
            MessageBoxes.Show("Capture el tipo y el valor de la addenda (sin el carácter |)", "Datos incompletos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
