' A user control that loads the jornadas rows from clsJornadas into dgvJornadas when it loads,
' lets the user edit descriptions and delete rows, and writes the grid's DataTable back through
' clsJornadas when Guardar is called. The Save and Cancel buttons take their commands from
' whichever MetroBillCommands is assigned to Commands. The estaLlenando flag, raised only while
' the constructor runs, makes cell validation skip its check.
Imports DevComponents.DotNetBar
Namespace MetroBill
Public Class JornadasControl

    ''' <summary>
    ''' True only while the constructor runs; CellValidating exits at once while it is set.
    ''' </summary>
    Public estaLlenando As Boolean = False

#Region "Commands"

    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Reference comparison, so assigning the same instance again does not rebind the
            ' buttons.
            If (Not Object.ReferenceEquals(value, _Commands)) Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            'bind the commands
            saveButton.Command = newValue.JornadasCommands.Save
            cancelButton.Command = newValue.JornadasCommands.Cancel
        Else
            ' Clearing both bindings stops the buttons from invoking commands from a previous
            ' MetroBillCommands.
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' Wraps InitializeComponent so that any validation events raised while the grid is built
        ' are ignored.
        estaLlenando = True
        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        estaLlenando = False
    End Sub

    ''' <summary>
    ''' Returns True only after the user confirms and the update reports no error; a cancel, an
    ''' exception or a non-empty mensajeDeError all return False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim clsRegimen As New clsJornadas
            Try
                ' DirectCast needs DataSource to be the DataTable set in Load; any other type
                ' throws, and the Catch below handles it.
                clsRegimen.actualiza_Jornadas(DirectCast(dgvJornadas.DataSource, DataTable))
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clsRegimen.Dispose()
                Exit Function
            End Try
            ' Failures can also come back through mensajeDeError without an exception, so both
            ' paths are checked.
            If clsRegimen.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & clsRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                clsRegimen.Dispose()
                Exit Function
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                clsRegimen.Dispose()
                GC.Collect()
                Exit Function
            End If
        End If
        Guardar = False
    End Function

    Private Sub JornadasControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsRegimen As New clsJornadas
        dgvJornadas.DataSource = clsRegimen.obtener_Jornadas()
        ' The grid is bound before the check, so on error it shows whatever obtener_Jornadas
        ' returned.
        If clsRegimen.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbCrLf & _
                              "Contacte a soporte técnico" & vbCrLf & _
                              clsRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        clsRegimen.Dispose()
        GC.Collect()
    End Sub

    Private Sub EliminarRenglon()
        If dgvJornadas.RowCount > 1 Then
            ' The placeholder new row is not bound to a data row, so it is never removed.
            If Not dgvJornadas.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    ' On a DataTable-bound grid this deletes the underlying row, so the next
                    ' Guardar sends the deletion.
                    dgvJornadas.Rows.RemoveAt(dgvJornadas.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvJornadas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJornadas.CellClick
        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            Dim fila As DataGridViewRow = dgvJornadas.Rows.Item(e.RowIndex)
            Select Case e.ColumnIndex
                ' Only a click in the Eliminar column triggers a delete; clicks in other columns
                ' do nothing.
                Case fila.Cells("Eliminar").ColumnIndex
                    EliminarRenglon()
            End Select
            fila = Nothing
        End If
    End Sub

    Private Sub dgvJornadas_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvJornadas.CellValidating
        If estaLlenando Then Exit Sub
        If Not dgvJornadas.CurrentRow.IsNewRow Then
            If dgvJornadas.CurrentRow.Cells("jor_descripcion").ColumnIndex = e.ColumnIndex Then
                If e.FormattedValue.ToString() = "" Then
                    ' Cancelling keeps focus in the empty description cell until text is entered;
                    ' the toast stays 5 * 1000 = 5000 ms.
                    e.Cancel = True
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & _
                             "La descripción de la jornada es obligatoria.", My.Resources.advertencia32, 5 * 1000, eToastGlowColor.Red, eToastPosition.BottomCenter)
                End If
            End If
        End If
    End Sub
End Class
End Namespace
