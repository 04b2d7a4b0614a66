' A user control that loads puestos records into dgvPuestos through clsPuestos.obtener_puestos and
' lets the user edit them. Rows are removed through the "Eliminar" column, and a row's description
' may not be left empty. Guardar sends the grid's DataTable back through actualizar_puestos after
' the user confirms. Each data operation creates its own clsPuestos, checks mensajeDeError and
' then disposes it. The Commands property binds the save and cancel buttons to the assigned
' command set.
Namespace MetroBill
Public Class PuestosControl

    ''' <summary>
    ''' True only while InitializeComponent runs in the constructor, so CellValidating skips its
    ''' check during designer setup.
    ''' </summary>
    Public estaLlenando As Boolean = False
    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The comparison is by reference, so assigning the same object again does not rebind
            ' the buttons.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property


    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' Assigning Nothing detaches both buttons from any command.
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.PuestosCommands.Save
            Me.cancelButton.Command = newValue.PuestosCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
    Public Sub New()
        estaLlenando = True
        Me.InitializeComponent()
        estaLlenando = False
    End Sub

    ''' <summary>
    ''' Returns True only on confirmed success. Cancelling, an exception or a non-empty
    ''' mensajeDeError leave the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim objRegimen As New clsPuestos

            Try
                ' The cast relies on DataSource still being the DataTable set in the Load handler.
                objRegimen.actualizar_puestos(CType(dgvPuestos.DataSource, DataTable))
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error al guardar" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objRegimen.Dispose()
                Exit Function
            End Try

            ' clsPuestos reports some failures through mensajeDeError instead of throwing, so this
            ' path is checked as well as the Catch.
            If Not objRegimen.mensajeDeError = "" Then
                MessageBoxes.Show("Ocurrió un error al guardar" & vbCrLf & objRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objRegimen.Dispose()

            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                objRegimen.Dispose()
                GC.Collect()
            End If
        End If
    End Function

    Private Sub PuestosControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim objRegimen As New clsPuestos

        ' The grid is bound to whatever the query returns, and the error message is checked only
        ' after binding.
        dgvPuestos.DataSource = objRegimen.obtener_puestos

        If Not objRegimen.mensajeDeError = "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbCrLf & "Contacte a soporte técnico" & vbCrLf & objRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        objRegimen.Dispose()
        GC.Collect()
    End Sub

    Private Sub EliminarRenglon()
        ' Requires more than one row and skips the placeholder new row, so that uncommitted row is
        ' never offered for deletion.
        If dgvPuestos.RowCount > 1 Then
            If Not dgvPuestos.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvPuestos.Rows.RemoveAt(dgvPuestos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvPuestos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPuestos.CellClick
        ' RowIndex is -1 for header clicks, which are ignored.
        If e.RowIndex >= 0 Then
            With dgvPuestos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' The index of the "Eliminar" column is looked up by name, so clicks in other
                    ' columns do nothing.
                    Case .Cells("Eliminar").ColumnIndex ' la columna eliminar
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    Private Sub dgvPuestos_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPuestos.CellValidating
        If Not estaLlenando Then
            If Not dgvPuestos.CurrentRow.IsNewRow Then
                If dgvPuestos.CurrentRow.Cells("pto_descripcion").ColumnIndex = e.ColumnIndex Then
                    ' Cancelling keeps focus in the cell until a non-empty description is entered.
                    ' The warning toast shows for 5000 ms.
                    If e.FormattedValue.ToString = "" Then
                        e.Cancel = True
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La descripción del puesto es obligatoria.", My.Resources.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.BottomCenter)

                    End If
                End If
            End If
        End If
    End Sub

End Class
End Namespace
