' Shows departments in an editable grid, loads them when the control loads, and after confirmation
' saves the grid's bound DataTable back through clsDepartamentos. The Commands property binds the
' save and cancel buttons to the department commands of the assigned MetroBillCommands, and clears
' them when it is set to Nothing. The estaLlenando flag is raised while InitializeComponent runs
' so cell validation is skipped during construction. Clicking the Eliminar column deletes the
' current row after confirmation, and an existing row cannot leave dep_descripcion empty.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class DepartamentosControl
    Private _Commands As MetroBillCommands
    Public estaLlenando As Boolean = False
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The buttons are only rebound when a different instance is assigned, so reassigning
            ' the same object does nothing.
            If Not value Is _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Overridable hook for subclasses; oldValue is passed along but not used here.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.DepartamentosCommands.Save
            Me.cancelButton.Command = newValue.DepartamentosCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

    Public Sub New()
        Me.estaLlenando = True
        InitializeComponent()
        Me.estaLlenando = False

    End Sub



    ''' <summary>
    ''' Returns True only when the user confirms and the save reports no error. Cancelling, an
    ''' exception or a non-empty mensajeDeError all leave the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            Dim clase As New clsDepartamentos

            Try
                ' The DataSource must be the DataTable set in Load. Any other type makes
                ' DirectCast throw inside the Try, and that is reported as a save error.
                clase.actualiza_departamentos(DirectCast(dgvDepartamentos.DataSource, DataTable))
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" + vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clase.Dispose()
                Exit Function
            End Try


            ' A failure can come back through mensajeDeError without any exception, so this check
            ' is needed as well as the Catch.
            If clase.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error guardar" + vbNewLine & clase.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clase.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                clase.Dispose()
                GC.Collect()
            End If

        End If
    End Function

    Private Sub DepartamentosControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim clase As New clsDepartamentos
        ' The grid is bound before the error check, so it takes whatever obtener_departamentos
        ' returned even when mensajeDeError is set.
        dgvDepartamentos.DataSource = clase.obtener_departamentos

        If clase.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & "Contacte a soporte técnico" & vbNewLine & clase.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        clase.Dispose()
        GC.Collect()
    End Sub

    Private Sub EliminarRenglon()
        ' Deletion needs more than one row, and the current row must not be the uncommitted new
        ' row, which cannot be removed.
        If dgvDepartamentos.RowCount > 1 Then
            If Not dgvDepartamentos.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvDepartamentos.Rows.RemoveAt(dgvDepartamentos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvDepartamentos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDepartamentos.CellClick
        If e.RowIndex >= 0 Then
            With dgvDepartamentos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' The Eliminar column's index is looked up by name on each click and compared
                    ' with the clicked column.
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    Private Sub dgvDepartamentos_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvDepartamentos.CellValidating
        ' Skips validation while the constructor is still building the grid.
        If estaLlenando Then Exit Sub
        If Not dgvDepartamentos.CurrentRow.IsNewRow Then
            If dgvDepartamentos.CurrentRow.Cells("dep_descripcion").ColumnIndex = e.ColumnIndex Then
                ' Setting Cancel keeps focus in the cell, so an existing row cannot be left with
                ' an empty description. New rows are not checked here. The warning toast stays for
                ' 5000 ms.
                If e.FormattedValue.ToString = "" Then
                    e.Cancel = True
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La descripción del departamento es obligatoria.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
                    Exit Sub
                End If
            End If
        End If


    End Sub

End Class
End Namespace
