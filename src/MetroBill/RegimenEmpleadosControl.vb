' A user control that fills a grid from clsRegimenEmpleado on load, lets the user delete rows and
' edit them, and writes the grid's data source back when Guardar is called. The Commands property
' binds the save and cancel buttons to a command set. The estaLlenando flag keeps the cell
' validation check idle while InitializeComponent builds the controls. Both loading and saving
' dispose their clsRegimenEmpleado helper and report errors from its mensajeDeError text.
Imports DevComponents.DotNetBar
Namespace MetroBill
Partial Public Class RegimenEmpleadosControl
    ''' <summary>
    ''' Is True only while the constructor runs InitializeComponent, so CellValidating does not
    ''' block anything during construction.
    ''' </summary>
    Public estaLlenando As Boolean = False

    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The reference comparison means assigning the same instance again does not rebind the
            ' buttons or raise OnCommandsChanged.
            If Object.ReferenceEquals(value, Me._Commands) = False Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    Private _Commands As MetroBillCommands
    ''' <summary>
    ''' Binds save and cancel to the RegimenEmpleadoCommands of the new set, or clears both when the
    ''' set is Nothing, so the buttons are never left on an old set.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.RegimenEmpleadoCommands.Save
            Me.cancelButton.Command = newValue.RegimenEmpleadoCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

    Public Sub New()
        estaLlenando = True
        InitializeComponent()
        estaLlenando = False
    End Sub

    ''' <summary>
    ''' Returns True only after a confirmed save with an empty mensajeDeError; cancelling the
    ''' prompt, an exception or a reported error all leave the default False.
    ''' </summary>
    Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim clsRegimen As New clsRegimenEmpleado
            Try
                ' The grid's DataSource is passed as is, so the rows edited or removed in the grid
                ' are what get written.
                clsRegimen.actualizar_regimen_empleado(dgvRegimenEmpleado.DataSource)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error al guardar" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clsRegimen.Dispose()
                Exit Function
            End Try
            ' Failures can arrive either as an exception or as text in mensajeDeError; each path
            ' disposes the helper before leaving.
            If clsRegimen.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error al guardar" & vbNewLine & clsRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clsRegimen.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                clsRegimen.Dispose()
                GC.Collect()
            End If
        End If
    End Function

    Private Sub RegimenEmpleadosControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsRegimen As New clsRegimenEmpleado
        ' The grid is bound even when the query reports an error, and the message is shown
        ' afterwards.
        dgvRegimenEmpleado.DataSource = clsRegimen.obtener_regimen_empleado
        If clsRegimen.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & "Contacte a soporte técnico" & vbNewLine & clsRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        clsRegimen.Dispose()
        GC.Collect()
    End Sub
    Private Sub EliminarRenglon()
        ' A count of one may be only the empty new-row placeholder, which has nothing to delete.
        If dgvRegimenEmpleado.RowCount > 1 Then
            If dgvRegimenEmpleado.CurrentRow.IsNewRow = False Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvRegimenEmpleado.Rows.RemoveAt(dgvRegimenEmpleado.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    Private Sub dgvRegimenEmpleado_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRegimenEmpleado.CellClick
        ' Header clicks have RowIndex -1 and are ignored; only clicks in the Eliminar column act.
        If e.RowIndex >= 0 Then
            With dgvRegimenEmpleado.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()
                    Case Else

                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in an empty REG_DESCRIPCION cell on an existing row by setting e.Cancel, and
    ''' shows a five-second toast saying why. The new-row placeholder is exempt, so the user can
    ''' leave it without typing.
    ''' </summary>
    Private Sub dgvRegimenEmpleado_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvRegimenEmpleado.CellValidating
        If estaLlenando = False Then
            If dgvRegimenEmpleado.CurrentRow.IsNewRow = False Then
                If dgvRegimenEmpleado.CurrentRow.Cells("REG_DESCRIPCION").ColumnIndex = e.ColumnIndex Then
                    If e.FormattedValue.ToString = "" Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "La descripción del régimen es obligatoria.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
                        Return
                    End If
                End If
            End If
        End If
    End Sub


End Class
End Namespace
