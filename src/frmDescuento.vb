''' <summary>
''' Discount of an invoice, as an amount or as a percentage of dblSubTotal, with its reason. The
''' caller puts the current amount in txtImporte and reads txtImporte, txtPorcentaje and
''' txtMotivoDescuento back after the dialog closes.
''' </summary>
Public Class frmDescuento

    ''' <summary>
    ''' Subtotal of the invoice the percentage applies to.
    ''' </summary>
    Public dblSubTotal As Double = 0

    Private _importeAnterior As String = ""
    Private _porcentajeAnterior As String = ""
    Private _motivoAnterior As String = ""
    Private _estaLlenando As Boolean = False

    Private Sub frmDescuento_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Return
        ' The amount set by the caller is shown as currency and the percentage follows from it.
        CalcularPorcentaje()
        _importeAnterior = txtImporte.Text
        _porcentajeAnterior = txtPorcentaje.Text
        _motivoAnterior = txtMotivoDescuento.Text
    End Sub

    Private Sub CalcularPorcentaje()
        _estaLlenando = True
        Dim importe As Double = 0
        Double.TryParse(txtImporte.Text, Globalization.NumberStyles.Currency, Globalization.CultureInfo.CurrentCulture, importe)
        If importe < 0 Then importe = 0
        txtImporte.Text = FormatCurrency(importe, My.Settings.NumDecimales)
        If dblSubTotal > 0 Then
            txtPorcentaje.Text = Math.Round(importe * 100 / dblSubTotal, 4).ToString
        Else
            txtPorcentaje.Text = "0"
        End If
        _estaLlenando = False
    End Sub

    Private Sub txtImporte_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.Validated
        If Not _estaLlenando Then CalcularPorcentaje()
    End Sub

    Private Sub txtPorcentaje_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje.Validated
        If _estaLlenando Then Return
        _estaLlenando = True
        Dim porcentaje As Double = 0
        If IsNumeric(txtPorcentaje.Text) Then porcentaje = CDbl(txtPorcentaje.Text)
        If porcentaje < 0 Then porcentaje = 0
        txtPorcentaje.Text = porcentaje.ToString
        txtImporte.Text = FormatCurrency(dblSubTotal * porcentaje / 100, My.Settings.NumDecimales)
        _estaLlenando = False
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The caller applies txtImporte whatever the result, so cancelling puts back what was shown.
        _estaLlenando = True
        txtImporte.Text = _importeAnterior
        txtPorcentaje.Text = _porcentajeAnterior
        txtMotivoDescuento.Text = _motivoAnterior
        _estaLlenando = False
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
