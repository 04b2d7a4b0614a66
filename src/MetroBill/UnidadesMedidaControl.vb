' Shows units of measure in an editable grid, filling it on Load and writing the grid's data
' source back through clsUnidadMedida when Guardar is called. Row deletion asks for confirmation
' and cannot remove the new-row placeholder, and the description cell must not be left empty. The
' Commands property binds the save and cancel buttons to the matching commands of whatever
' MetroBillCommands instance is assigned.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class UnidadesMedidaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Assigning the same instance again does nothing; a different value is stored first and then
    ''' passed with the previous one to OnCommandsChanged, which rebinds the buttons.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If (value Is _Commands) Then
                Exit Property
            End If
            Dim OldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(OldValue, value)
        End Set
    End Property

    ''' <summary>
    ''' A null newValue detaches both buttons so they stop firing the old commands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.UnidadesMedidaCommands.Save
            Me.cancelButton.Command = newValue.UnidadesMedidaCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
    Private _Commands As MetroBillCommands

    Public Sub New()
        ' Este llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub
    ''' <summary>
    ''' Returns True only when the user confirms and the save leaves mensajeDeError empty; if the
    ''' prompt is cancelled, nothing runs and the function returns the Boolean default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim user As New clsUnidadMedida
            ' The whole data source loaded at startup is sent in one call, so it carries added,
            ' edited and removed rows together.
            user.actualizar_unidades_medida(dgvUnidadesMedida.DataSource)
            ' An empty error message is the only success signal checked here.
            If user.mensajeDeError = "" Then
                MessageBoxes.Show("Se guardó con éxito la información", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
            Else
                MessageBoxes.Show("Hubo un error al guardar la información" & vbCrLf & user.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Guardar = False
            End If
            user.Dispose()
            GC.Collect()
        End If
    End Function

    Private Sub UnidadesMedidaControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The loader is disposed once the call returns, but the grid keeps the object it returned.
        Using objUnidadMedida As New clsUnidadMedida
            dgvUnidadesMedida.DataSource = objUnidadMedida.obtener_unidades_medida()
        End Using
    End Sub

    Private Sub dgvUnidadesMedida_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvUnidadesMedida.CellFormatting

    End Sub

    Private Sub dgvUnidadesMedida_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvUnidadesMedida.EditingControlShowing
    End Sub

    Private Sub dgvUnidadesMedida_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvUnidadesMedida.RowValidating
    End Sub

    Private Sub dgvUnidadesMedida_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvUnidadesMedida.UserDeletingRow

        ' Only Cancel vetoes the removal; OK lets the grid delete the row, as when the user
        ' presses the Delete key.
        If MessageBoxes.Show("¿Desea eliminar el Vendedor seleccionado?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    Private Sub EliminarRenglon()
        ' RowCount includes the new-row placeholder when the grid shows one, so a lone placeholder
        ' row is never offered for deletion.
        If dgvUnidadesMedida.RowCount > 1 Then
            If Not dgvUnidadesMedida.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvUnidadesMedida.Rows.RemoveAt(dgvUnidadesMedida.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvUnidadesMedida_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUnidadesMedida.CellClick
        ' Clicks on the column header report RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            With dgvUnidadesMedida.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' The column index is looked up by name, so only clicks in the Eliminar column
                    ' start a deletion.
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    Private Sub dgvUnidadesMedida_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvUnidadesMedida.CellValidating
        ' Only the um_descripcion column is checked, and FormattedValue is the text the user is
        ' trying to commit.
        If dgvUnidadesMedida.CurrentRow.Cells("um_descripcion").ColumnIndex = e.ColumnIndex Then
            If e.FormattedValue.ToString = "" Then
                ' Cancelling keeps the user in the cell until some text is entered, while the
                ' toast stays up for 5000 ms.
                e.Cancel = True
                ToastNotification.Show(Me, "La descripción de la unidad de medida es obligatoria.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            End If
        End If

    End Sub
End Class
End Namespace
