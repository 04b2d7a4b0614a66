''' <summary>
''' Data of the work of a construction CFDI (contract, work, periods, amounts and the people who
''' sign). ConstructoresControl keeps one instance and reads its controls after OK.
''' </summary>
Public Class frmConstructor

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The panel converts both amounts with CDbl, so they must be numbers.
        If Not IsNumeric(txtImporteIVA.Text) Then txtImporteIVA.Text = "0"
        If Not IsNumeric(txtAnticipoOriginal.Text) Then txtAnticipoOriginal.Text = "0"
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
