' A user control that lists payment periodicity records in a grid, lets the user delete rows and
' edit descriptions, and saves the grid's data source back through clsJornadas. On Load the grid
' is filled from obtener_Periodicidad, and Guardar later passes that same DataSource to
' actualiza_Periodicidad after the user confirms. Assigning Commands binds the save and cancel
' buttons to the periodicity commands. The estaLlenando flag, true only while InitializeComponent
' runs, switches off the description check in CellValidating.
Imports DevComponents.DotNetBar
Namespace MetroBill
Public Class PeriodicidadControl

    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The test compares references, so assigning the same instance again does not rebind
            ' the buttons.
            If Not (value Is Me._Commands) Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' When newValue is Nothing, both buttons are cleared so they stop pointing at the old object's
    ''' commands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not (newValue Is Nothing) Then
            Me.saveButton.Command = newValue.PeriodicidadCommands.Save
            Me.cancelButton.Command = newValue.PeriodicidadCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
    Public Sub New()
        'Esta llamada es exigida por el diseñador.
        'Se suprimen las notificaciones de eventos CellValidating para asegurarse de que no haya eventos
        'cuando se selecciona la informacion via codigo
        estaLlenando = True
        InitializeComponent()
        estaLlenando = False
    End Sub
    ''' <summary>
    ''' This is a public field, so code outside the class can also set it to skip validation while
    ''' it fills the grid.
    ''' </summary>
    Public estaLlenando As Boolean = False
    ''' <summary>
    ''' The result stays at the default False when the user cancels, when the save throws, or when
    ''' mensajeDeError is not empty, and becomes True only on a clean save.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim jornada As clsJornadas
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            jornada = New clsJornadas
            Try
                ' The grid's bound source is passed as is, so row edits and removals made in the
                ' grid are what gets saved.
                jornada.actualiza_Periodicidad(dgvPeriodicidad.DataSource)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                jornada.Dispose()
                ' The jump skips the mensajeDeError check, because jornada has already been
                ' disposed here.
                GoTo Salir
            End Try
            If Not jornada.mensajeDeError = "" Then
                MessageBoxes.Show("Ocurrió un error guardar" & vbNewLine & jornada.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                jornada.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                jornada.Dispose()
                GC.Collect()
            End If
        End If
Salir:
    End Function
    Private Sub PeriodicidadControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim periodicidad As New clsJornadas
        Try
            ' Query errors come back in mensajeDeError rather than as exceptions, and Finally
            ' disposes the object either way.
            dgvPeriodicidad.DataSource = periodicidad.obtener_Periodicidad()
            If Not periodicidad.mensajeDeError = "" Then
                MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & _
                                  "Contacte a soporte técnico" & vbNewLine & periodicidad.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If Not periodicidad Is Nothing Then periodicidad.Dispose()
        End Try
        GC.Collect()
    End Sub

    Private Sub EliminarRenglon()
        'Si hay 1 o mas registros y el renglon actual no es el nuevo, te damos la 
        'opcion de elemiminarlo.
        If Me.dgvPeriodicidad.RowCount > 1 Then
            If Not Me.dgvPeriodicidad.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    ' The row leaves only the grid and its source; the change persists only when
                    ' Guardar runs.
                    Me.dgvPeriodicidad.Rows.RemoveAt(Me.dgvPeriodicidad.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvPeriodicidad_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPeriodicidad.CellClick
        'Revisa si se hizo click en el botón de eliminar.
        If e.RowIndex >= 0 Then
            With Me.dgvPeriodicidad.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    Private Sub dgvPeriodicidad_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPeriodicidad.CellValidating
        If Not estaLlenando Then
            'Si no es el ultimo renglon (el renglon nuevo)
            If Not Me.dgvPeriodicidad.CurrentRow.IsNewRow Then
                'Si es la descripcion
                If Me.dgvPeriodicidad.CurrentRow.Cells.Item("per_descripcion").ColumnIndex = e.ColumnIndex Then
                    If e.FormattedValue.ToString = "" Then
                        ' Cancelling keeps focus in the cell until a description is typed, and a
                        ' warning toast stays up for 5000 ms.
                        e.Cancel = True
                        Call ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & _
                                                    "La descripción de la periodicidad de pago es obligatoria.", _
                                                    My.Resources.advertencia32, 5000, CType(4, eToastGlowColor), CType(7, eToastPosition))
                        Exit Sub
                    End If

                End If
            End If
        End If
    End Sub

End Class
End Namespace
