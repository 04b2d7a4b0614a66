''' <summary>
''' Vales de despensa complement with one voucher. _CadenaOriginal holds, once accepted,
''' "version|tipoOperacion|registroPatronal|numeroDeCuenta|total|identificador|fecha|rfc|curp|nombre|numSeguridadSocial|importe".
''' </summary>
Public Class frmValesDeDespensa
    ''' <summary>
    ''' Only btnAceptar_Click fills this, so it stays Nothing when the dialog is cancelled or the
    ''' required fields fail the check.
    ''' </summary>
    Dim strcadenaOriginal As String

    Public ReadOnly Property _CadenaOriginal() As String
        Get
            Return strcadenaOriginal
        End Get
    End Property

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The employer registration and social security number are not checked; when they are
        ' blank they still keep their slots, as empty text between two pipes.
        If txtNumeroCuenta.Text.Trim = "" Or txtIdentificador.Text.Trim = "" Or txtRFC.Text.Trim = "" Or txtCURP.Text.Trim = "" Or txtNombre.Text.Trim = "" Or Not IsNumeric(txtImporte.Text) Then
            MessageBoxes.Show("Los campos marcados con un asterisco (*) son obligatorios", "Datos incompletos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' The amount is formatted with two decimals and a dot whatever the culture (1234.5 becomes
        ' "1234.50"). It fills both the total slot and the importe slot.
        Dim importe As String = CDbl(txtImporte.Text).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        strcadenaOriginal = String.Join("|", New String() {"1.0", "monedero electrónico", txtRegistroPatronal.Text.Trim, txtNumeroCuenta.Text.Trim, importe,
                                                            txtIdentificador.Text.Trim, dtpFecha.Value.ToString("yyyy-MM-ddTHH:mm:ss"), txtRFC.Text.Trim, txtCURP.Text.Trim,
                                                            txtNombre.Text.Trim, txtNumSeguridadSocial.Text.Trim, importe})
        ' With the form shown through ShowDialog, setting DialogResult closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
