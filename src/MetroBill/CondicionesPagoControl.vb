' Edits payment conditions in a grid: on load a clsCondicionesPago fills dgvCondicionesPago, and
' Guardar hands the grid's data source back to it and reports the outcome in a message box. The
' _estaLlenando flag stays True until loading ends, so cell validation ignores the initial fill.
' The save and cancel buttons take their commands from the assigned MetroBillCommands. A click in
' the eliminar column deletes the current row after confirmation.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class CondicionesPagoControl


    Public Sub New()
        InitializeComponent()
    End Sub

    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The comparison is by reference, so assigning the same instance again skips
            ' OnCommandsChanged and leaves the buttons as they are.
            If Not value Is _Commands Then
                Dim oldValue = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)

        ' Assigning Nothing detaches both buttons from any command instead of leaving the previous
        ' ones bound.
        If newValue IsNot Nothing Then
            saveButton.Command = newValue.PayConditionsCommands.Save
            cancelButton.Command = newValue.PayConditionsCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Turned off at the end of Load, whether or not loading reported an error.
    ''' </summary>
    Dim _estaLlenando As Boolean = True

    Public Function Guardar() As Boolean
        Using Con As New clsCondicionesPago
            Con.actualizar_condiciones_pago(dgvCondicionesPago.DataSource)
            ' An empty mensajeDeError counts as success; any text is appended to the error message
            ' and the function returns False.
            If Con.mensajeDeError = "" Then
                MessageBoxes.Show("Los datos se han actualizado con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True
            Else
                MessageBoxes.Show("Hubo un error al actualizar los datos" & Chr(13) & Chr(10) & Con.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        End Using
    End Function

    Private Sub CondicionesPagoControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using Con As New clsCondicionesPago
            Con.colocar_condiciones_pago(dgvCondicionesPago)
            If Con.mensajeDeError <> "" Then
                MessageBoxes.Show("Hubo un error al realizar la búsqueda" & Chr(13) & Chr(10) & Con.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _estaLlenando = False
        End Using


    End Sub

    
    Private Sub dgvCondicionesPago_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCondicionesPago.CellValidating
        If _estaLlenando = False Then
            If Not dgvCondicionesPago.CurrentRow.IsNewRow Then
                ' Only cond_dias on existing rows is checked: "30" passes, while "30d" sets
                ' e.Cancel, which keeps the edit open, and shows a five-second toast.
                If e.ColumnIndex = dgvCondicionesPago.Columns("cond_dias").Index Then
                    If Not IsNumeric(e.FormattedValue) Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & Chr(13) & Chr(10) & "Por favor introduzca un valor numérico.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub EliminarRenglon()
        If dgvCondicionesPago.RowCount > 1 Then
            ' The grid's new row is never removed, so deletion is only offered for data rows.
            If Not Me.dgvCondicionesPago.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Me.dgvCondicionesPago.Rows.RemoveAt(dgvCondicionesPago.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    Private Sub dgvCondicionesPago_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCondicionesPago.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            With Me.dgvCondicionesPago.Rows(e.RowIndex)
                Select Case (e.ColumnIndex)
                    Case .Cells("eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

End Class
End Namespace
