' A user control for editing the incapacidades catalogue in a grid. On load it fills the grid from
' clsIncapacidades, and Guardar sends the edited grid source back to it. Grid events handle row
' deletion and require a description. The estaLlenando flag turns that validation off while the
' designer builds the control. The Commands property binds the save and cancel buttons to the
' shared command set.
Namespace MetroBill
''' <summary>
''' Represents the incapacidades catalogue control.
''' </summary>
Partial Public Class IncapacidadesControl
    Inherits UserControl

    ''' <summary>
    ''' True only while InitializeComponent runs in the constructor, so CellValidating skips its
    ''' checks during that time.
    ''' </summary>
    Public estaLlenando As Boolean = False


#Region "Commands Property"

    ''' <summary>
    ''' Gets or sets an object containing all commands used for the control buttons.
    ''' </summary>
    Public Property Commands() As MetroBill.MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBill.MetroBillCommands)
            ' Assigning the same reference again exits early, so OnCommandsChanged runs only on a
            ' real change.
            If value Is _Commands Then Exit Property
            Dim oldValue As MetroBill.MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property
    Private _Commands As MetroBill.MetroBillCommands

    ''' <summary>
    ''' Called when the Commands property has changed.
    ''' </summary>
    ''' <param name="oldValue">The old property value.</param>
    ''' <param name="newValue">The new property value.</param>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBill.MetroBillCommands, ByVal newValue As MetroBill.MetroBillCommands)
        ' A null command set clears both buttons so they drop the old commands.
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.IncapacidadesCommands.Save
            Me.cancelButton.Command = newValue.IncapacidadesCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

#End Region


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        ' Add any initialization after the InitializeComponent() call.
        estaLlenando = True
        Me.InitializeComponent()
        estaLlenando = False
    End Sub
    ''' <summary>
    ''' Returns True only after a confirmed save whose mensajeDeError is empty. Cancelling, an
    ''' exception or a reported error leaves the VB default result of False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim ctlIncapacidades As New clsIncapacidades
            Try
                ' The grid's DataSource, with the rows as edited, goes back as a whole.
                ctlIncapacidades.actualizaIncapacidades(dgvIncapacidades.DataSource)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                bd.Dispose()
                ' Exits early after the error box, so the function returns False.
                Exit Function
            End Try

            ' Failures can also be reported through mensajeDeError rather than as exceptions, so
            ' both paths are checked.
            If ctlIncapacidades.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error guardar" & vbNewLine & ctlIncapacidades.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                bd.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                bd.Dispose()
                GC.Collect()
            End If
        End If
    End Function

    Private Sub IncapacidadesControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim ctlIncapacidades As New clsIncapacidades
        ' The grid is bound to the result even when mensajeDeError is then set.
        dgvIncapacidades.DataSource = ctlIncapacidades.obtenerIncapacidades
        If ctlIncapacidades.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & "Contacte a soporte técnico" & vbNewLine & ctlIncapacidades.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        bd.Dispose()
        GC.Collect()
    End Sub
    Private Sub EliminarRenglon()
        ' At least two rows must exist, and the current row must not be the new-row placeholder,
        ' before the user is asked to confirm.
        If dgvIncapacidades.RowCount > 1 Then
            If Not dgvIncapacidades.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                    dgvIncapacidades.Rows.RemoveAt(dgvIncapacidades.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    Private Sub dgvIncapacidades_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIncapacidades.CellClick
        ' A negative row index means the column header was clicked, so there is no row to act on.
        If e.RowIndex < 0 Then Exit Sub
        With dgvIncapacidades.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                ' The clicked column index is compared with the index of the Eliminar column, so
                ' only that column triggers deletion.
                Case .Cells("Eliminar").ColumnIndex
                    EliminarRenglon()
            End Select
        End With
    End Sub
    Private Sub dgvIncapacidades_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvIncapacidades.CellValidating
        If estaLlenando Then Exit Sub
        With dgvIncapacidades
            ' The new-row placeholder is skipped, so an empty description there does not block
            ' leaving the grid.
            If Not .CurrentRow.IsNewRow Then
                If .CurrentRow.Cells("inc_descripcion").ColumnIndex = e.ColumnIndex Then
                    If e.FormattedValue.ToString = "" Then
                        ' Cancelling keeps focus in the description cell until it gets text. The
                        ' toast shows for 5000 ms.
                        e.Cancel = True
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." & Chr(13) & Chr(10) & "La descripción de la incapacidad es obligatoria.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    End If
                End If
            End If
        End With
    End Sub
End Class
End Namespace
