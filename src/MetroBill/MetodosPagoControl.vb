' Shows the payment methods in a grid and saves them back through clsMetodoPago. Load fills the
' grid from obtener_metodo_pago. Clicking the "eliminar" column deletes the current row after the
' user confirms. CellValidating rejects an empty description unless estaLlenando is set. Guardar
' asks for confirmation, blocks a save when any grid cell is empty, then hands the grid's data
' source to actualizar_metodo_pago. Setting Commands binds the save and cancel buttons to the
' MethodPaymentCommands of the assigned object.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class MetodosPagoControl
    Inherits UserControl

    ''' <summary>
    ''' While True, CellValidating returns at once. The constructor raises it only around
    ''' InitializeComponent.
    ''' </summary>
    Public estaLlenando As Boolean = False

    Private _Commands As MetroBillCommands
    ''' <summary>
    ''' Obtiene o establece el conjunto de comandos que se utilizarán en esta vista.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' Assigning the same instance returns early, so OnCommandsChanged runs only on a real
            ' change. The old value is captured before the overwrite so the handler receives both
            ' values.
            If value Is _Commands Then Return
            Dim oldCommands As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldCommands, value)
        End Set
    End Property

    ''' <summary>
    ''' Llamado justo después de que la Commandspropiedad ha cambiado.
    ''' </summary>
    ''' <param name="oldValue">
    ''' Valor anterior de la Commandspropiedad.
    ''' </param>
    ''' <param name="newValue">
    ''' Nuevo valor de la Commandspropiedad.
    ''' </param>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' A Nothing value clears both button commands instead of reading MethodPaymentCommands
        ' from a null object.
        If (newValue IsNot Nothing) Then
            Me.saveButton.Command = newValue.MethodPaymentCommands.Save
            Me.cancelButton.Command = newValue.MethodPaymentCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
    Sub New()
        estaLlenando = True
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        estaLlenando = False

    End Sub

    ''' <summary>
    ''' Returns True only after a successful save. A cancelled confirmation, an exception or a
    ''' non-empty mensajeDeError leaves the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Using funciones As New clsFunciones
                ' Empty cells anywhere in the grid stop the save before clsMetodoPago is created.
                If Not funciones.CamposVaciosDgv(dgvMetodos) Then
                    Dim clase = New clsMetodoPago
                    Try
                        ' The bound data source itself is passed, not individual rows.
                        clase.actualizar_metodo_pago(dgvMetodos.DataSource)
                    Catch ex As Exception
                        MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function

                    End Try
                    ' Errors can come back either as an exception or through mensajeDeError, so
                    ' this path checks both.
                    If clase.mensajeDeError <> "" Then
                        MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & clase.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                    MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Guardar = True
                    GC.Collect()
                Else
                    MessageBoxes.Show("No puede guardar campos vacios", "Faltan datos en tabla", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Guardar = False
                End If
            End Using
        End If
    End Function

    Private Sub MetodosPagoControl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim catRegimen As New clsMetodoPago
        Try
            ' Automatic columns are turned off, so only the designer's columns, such as "eliminar"
            ' and "DESCRIPCION", are shown.
            dgvMetodos.AutoGenerateColumns = False
            dgvMetodos.DataSource = catRegimen.obtener_metodo_pago
        Catch ex As Exception
            ' The message shows catRegimen.mensajeDeError, not ex.Message.
            MessageBoxes.Show("Ocurrió un error al cargar los métodos" & vbCrLf & catRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        GC.Collect()
    End Sub


    Private Sub EliminarRenglon()

        ' Deletion needs more than one row in the grid, and the current row must not be the
        ' uncommitted new row.
        If dgvMetodos.RowCount > 1 Then
            If dgvMetodos.CurrentRow.IsNewRow = False Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvMetodos.Rows.RemoveAt(dgvMetodos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvMetodos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMetodos.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then


            With dgvMetodos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' The clicked column index is compared with the index of the "eliminar"
                    ' column. Clicks on any other column do nothing.
                    Case .Cells("eliminar").ColumnIndex

                        EliminarRenglon()
                End Select
            End With

        End If
    End Sub

    Private Sub dgvMetodos_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvMetodos.CellValidating
        If estaLlenando = True Then Exit Sub
        ' The placeholder new row is skipped, so leaving it untouched never triggers the rule.
        If dgvMetodos.CurrentRow.IsNewRow = True Then Exit Sub

        If dgvMetodos.CurrentRow.Cells("DESCRIPCION").ColumnIndex = e.ColumnIndex Then
            ' Setting e.Cancel keeps focus in the cell until a description is entered. The toast
            ' stays visible for 5000 ms.
            If e.FormattedValue.ToString() = "" Then
                e.Cancel = True
                ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La descripción del método de pago es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
            End If
        End If
    End Sub

End Class
End Namespace
