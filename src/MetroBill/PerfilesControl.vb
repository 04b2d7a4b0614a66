' Lets the user view and edit the list of profiles in a grid. On load, the grid is filled from
' clsUsuario.obtener_perfiles, and Guardar passes the grid's data source to
' clsPerfiles.actualiza_perfiles once the user confirms. A row deletion asks for confirmation
' whether it comes from the grid's own delete key or from a click on the "eliminar" column.
' Assigning Commands binds the save and cancel buttons to the profile commands, or unbinds them
' when set to Nothing.
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class PerfilesControl

#Region "Properties"

    ''' <summary>Gets or sets the commands that can be executed by the buttons contained by this PerfilesControl.</summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' This is a reference comparison, so assigning the instance already held does nothing
            ' and OnCommandsChanged runs only on a real change.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    Private _Commands As MetroBillCommands

#End Region

#Region "Event Handlers"

    ''' <summary>Handles changes to the Commands property.</summary>
    Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        ' Setting Commands to Nothing clears both buttons, so they stop pointing at the previous
        ' object's commands.
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.ProfilesCommands.Save
            Me.cancelButton.Command = newValue.ProfilesCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates a new instance of the PerfilesControl class.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only after a save that reports no error. When the user cancels the prompt,
    ''' nothing is assigned and the Boolean result stays at its default of False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim otra As New clsPerfiles()
            otra.actualiza_perfiles(dgvPerfiles.DataSource)

            ' Success is judged only by mensajeDeError being empty after actualiza_perfiles
            ' returns.
            If otra.mensajeDeError = "" Then
                MessageBoxes.Show("Se guardó con éxito la información", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
            Else
                MessageBoxes.Show("Hubo un error al guardar la información" & vbNewLine & otra.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Guardar = False
            End If

            otra.Dispose()
            GC.Collect()
        End If
    End Function

#End Region

#Region "Event Handlers"

    Private Sub PerfilesControl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim cat As New clsUsuario()
        dgvPerfiles.DataSource = cat.obtener_perfiles()
        cat.Dispose()
        GC.Collect()

    End Sub

    Private Sub dgvPerfiles_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgvPerfiles.UserDeletingRow
        ' Only Cancel stops the deletion; setting e.Cancel keeps the row in the grid.
        If MessageBoxes.Show("¿Desea eliminar el tipo de perfil seleccionado?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        End If

    End Sub

    Private Sub EliminarRenglon()
        ' At least two rows are required. The IsNewRow check then skips the placeholder row for
        ' new entries, which RemoveAt cannot remove.
        If dgvPerfiles.RowCount > 1 Then
            If Not dgvPerfiles.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvPerfiles.Rows.RemoveAt(dgvPerfiles.CurrentRow.Index)
                End If
            End If
        End If
    End Sub


    Private Sub dgvPerfiles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPerfiles.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            With dgvPerfiles.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' Matches the clicked column against the index of the "eliminar" column;
                    ' clicks in any other column do nothing.
                    Case .Cells("eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

#End Region


End Class
End Namespace
