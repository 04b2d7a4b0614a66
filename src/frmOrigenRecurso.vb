''' <summary>
''' Keeps a grid of origin and amount rows built from a combo-box choice and a typed amount, with a
''' label showing their sum as currency. Adding a row or deleting the current one after confirmation
''' both call CalculaTotal, which re-adds the whole amount column instead of adjusting a running
''' value. Accept and Cancel only set DialogResult.
''' </summary>
Public Class frmOrigenRecurso

   Private Sub frmOrigenRecurso_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

      ' Preselects the first origin so SelectedItem is set when a row is added; the combo box
      ' needs at least one item.
      cbxOrigen.SelectedIndex = 0

   End Sub

   Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
   End Sub

   Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click
      Me.DialogResult = Windows.Forms.DialogResult.OK

   End Sub

   Private Sub btnEliminar_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminar.Click

      If Me.dgvOrigen.RowCount > 0 Then
         If Me.dgvOrigen.CurrentRow IsNot Nothing Then
            If DevComponents.DotNetBar.MessageBoxEx.Show("¿Desea eliminar este origen?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
               dgvOrigen.Rows.RemoveAt(dgvOrigen.CurrentRow.Index)
               CalculaTotal()
            End If
         End If
      End If

   End Sub

   Private Sub CalculaTotal()
      Dim dblTotal As Double = 0

      For i As Integer = 0 To dgvOrigen.Rows.Count - 1
         ' Each cell holds text, so CDbl reparses it; rows "100" and "25.5" give 125.5.
         dblTotal += CDbl(dgvOrigen.Rows(i).Cells("colMonto").Value)
      Next

      lblTotalOrigen.Text = FormatCurrency(dblTotal)
   End Sub

   Private Sub btnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar.Click
      ' Non-numeric text is ignored without any message; only zero or negative numbers reach the
      ' error box.
      If IsNumeric(txtMonto.Text) Then
         If CDbl(txtMonto.Text) > 0 Then
            Me.dgvOrigen.Rows.Add()

            Dim intRow As Integer = Me.dgvOrigen.Rows.Count - 1

            Me.dgvOrigen.Rows(intRow).Cells("colOrigen").Value = Me.cbxOrigen.SelectedItem.ToString
            ' Stores the raw text, not the parsed number.
            Me.dgvOrigen.Rows(intRow).Cells("colMonto").Value = Me.txtMonto.Text

            CalculaTotal()
         Else
            DevComponents.DotNetBar.MessageBoxEx.Show("El monto debe ser mayor a 0", "Monto inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
         End If
      End If
   End Sub
End Class
