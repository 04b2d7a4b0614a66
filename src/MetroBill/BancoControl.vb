' Shows the bank table in the dgvBanco grid and lets the user edit, delete and save its rows. On
' load the grid is bound to what clsBancos.obtener_bancos returns. While the user edits, the bank
' name cell is checked so it cannot be left empty. A click in the Eliminar column removes a row
' after the user confirms. Guardar passes the same DataSource back to actualiza_bancos. The
' Commands property connects the save and cancel buttons to the shared bank commands.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace MetroBill
Public Class BancoControl
    Inherits UserControl
    ''' <summary>
    ''' This flag is True only while the constructor runs InitializeComponent, and CellValidating
    ''' skips its check while it is set.
    ''' </summary>
    Public estaLlenando As Boolean = False
    Public Generar As Boolean = False
    '=========================================================================
    '--- Funcion que guarda la informacion en la tabla de bancos
    Public Function Guardar() As Boolean
        ' Guardar stays False, its default, when the user cancels, when the update throws, or when
        ' an error message comes back.
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", _
                         MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ' The connector is disposed on every path that follows its creation: after an
            ' exception, after a reported error, and after success.
            Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim clsCat As New clsBancos
            Try
                'Primero actualizamos los registros
                clsCat.actualiza_bancos(dgvBanco.DataSource)

            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & ex.Message, "Error", _
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
                conector.Dispose()
                Exit Function
            End Try
            ' An error can come back through mensajeDeError without an exception being thrown, so
            ' the save counts as a success only when this string is empty.
            If clsCat.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & clsCat.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                conector.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", _
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Assigning to the function name sets the return value. Only this success branch
                ' reaches it.
                Guardar = True
                conector.Dispose()
                GC.Collect()
            End If
        End If

    End Function
    '=========================================================================
    Sub New()

        ' Llamada necesaria para diseñador.
        estaLlenando = True
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        estaLlenando = False

    End Sub
    '=========================================================================
    Private Sub BancoControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cls As New clsBancos
        ' The grid is still bound even when the query reports an error. The user then sees the
        ' message over whatever obtener_bancos returned.
        dgvBanco.DataSource = cls.obtener_bancos
        If cls.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbCrLf & "Contacte a soporte técnico" & vbCrLf & cls.mensajeDeError, "Error", _
                     MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        cls.Dispose()
        GC.Collect()
    End Sub
    '=========================================================================
    '--- Funcion para validar que el nombre no se quede vacio
    Private Sub dgvBanco_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvBanco.CellValidating
        If Not estaLlenando Then
            ' The new-row placeholder is skipped, so moving past an empty new row does not trap
            ' the user in it.
            If Not dgvBanco.CurrentRow.IsNewRow Then
                ' This compares the column index of the ban_nombre cell with the column being
                ' validated, so only the name column is checked.
                If dgvBanco.CurrentRow.Cells("ban_nombre").ColumnIndex = e.ColumnIndex Then
                    If e.FormattedValue.ToString = "" Then
                        ' Cancelling the validation keeps focus in the cell until a name is typed.
                        ' The toast stays visible for 5000 ms.
                        e.Cancel = True
                        ToastNotification.Show(Me, "El nombre del banco es obligatorio.", My.Resources.Resources.advertencia32, _
                                               5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If

                End If
            End If
        End If
    End Sub
    '=========================================================================
    '--- Funcion que elimina el renglón donde se hace click
    Private Sub EliminarRenglon()
        ' When the grid has only one row, nothing is removed. Together with the IsNewRow check,
        ' this means the placeholder row is never deleted.
        If dgvBanco.RowCount > 1 Then
            If Not dgvBanco.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", _
                                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    ' The row leaves only the grid's data. It is written to the table only when
                    ' Guardar runs.
                    dgvBanco.Rows.RemoveAt(dgvBanco.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    '=========================================================================
    '--- Funcion que detecta el clic en el datagrid
    Private Sub dgvBanco_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBanco.CellClick
        ' Header clicks arrive with RowIndex -1, which would make Rows(e.RowIndex) fail.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        With dgvBanco.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                Case .Cells("Eliminar").ColumnIndex
                    EliminarRenglon()
            End Select
        End With

    End Sub
    '=========================================================================
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Setting the same instance again is ignored, so OnCommandsChanged runs only when the
            ' reference actually changes.
            If Not Object.ReferenceEquals(value, _Commands) Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' Setting Nothing detaches both buttons. Any other value binds them to the Save and Cancel
        ' commands of its BancosCommands group.
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.BancosCommands.Save
            Me.cancelButton.Command = newValue.BancosCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
End Class
End Namespace
