Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions

Public Class frmMetodoPago

#Region " Declaraciones members "

    ''' <summary>
    ''' Set by the caller before the form loads; the Load handler copies it into the payment-method
    ''' combo box.
    ''' </summary>
    Public strMetodoDePago As String

#End Region

#Region "Eventos de los controles"

    Private Sub txtNumCtaPago_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumCtaPago.Validating
        ' An empty or blank entry fails this pattern because "+" needs at least one digit. "\z"
        ' rejects a trailing newline that "$" would allow. Both checks are skipped when the box is
        ' read-only.
        If Not Regex.IsMatch(Me.txtNumCtaPago.Text.Trim, "^[0-9]+\z") And Not Me.txtNumCtaPago.ReadOnly Then
            ToastNotification.Show(Me, "Formato inválido." + vbNewLine + "Este campo debe ser numérico.", My.Resources.advertencia32, 5 * 1000, eToastGlowColor.Red, eToastPosition.MiddleCenter)
            e.Cancel = True
        ElseIf Me.txtNumCtaPago.Text.Trim.Length < 4 And Not Me.txtNumCtaPago.ReadOnly Then
            ToastNotification.Show(Me, "Formato inválido." + vbNewLine + "El número de cuenta de pago debe tener al menos 4 dígitos.", My.Resources.advertencia32, 5 * 1000, eToastGlowColor.Red, eToastPosition.MiddleCenter)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


#End Region


    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' This needs exactly 4 characters, which is stricter than Validating. For example, "12345"
        ' passes Validating but is rejected here.
        If Me.txtNumCtaPago.Text.Trim.Length = 4 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBoxes.Show("Debe colocar los últimos 4 digitos del número de cuenta", "Datos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub frmMetodoPago_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' strMetodoDePago must already be assigned, or the combo box is left without the caller's
        ' value.
        Me.cbxMetodoDePago.Text = Me.strMetodoDePago
    End Sub
End Class
