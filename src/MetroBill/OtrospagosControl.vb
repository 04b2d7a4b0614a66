' Lets the user edit a grid of other-payment rows, each tied to a company, and view one company at
' a time chosen in a combo box. Load fills the grid and the combo, then hides every row whose
' company id differs from the selection. Guardar stamps the visible rows with the selected company
' id and sends the whole grid data source to clsOtropago for saving. The _estaLlenando flag is
' raised around designer setup and programmatic fills so that validation, the combo handler and
' the filter do nothing while they run. Assigning Commands binds the save and cancel buttons.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class OtrospagosControl
    ''' <summary>
    ''' While True, CellValidating, cbxEmpresa_SelectedIndexChanged and filtrarOtrospagosEmpresa
    ''' return without acting.
    ''' </summary>
    Public _estaLlenando As Boolean = False
    Public Generar As Boolean = False
    ' Company whose rows the grid is showing after the last filter that completed.
    Private _empresaFiltrada As Object = Nothing
    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Rewiring happens only when a different instance is assigned; assigning the same
            ' instance again does nothing.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' A Nothing command set clears both buttons' commands.
        If newValue IsNot Nothing Then
            saveButton.Command = newValue.OtrospagosCommands.Save
            cancelButton.Command = newValue.OtrospagosCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub

    Sub New()

        ' Raised during InitializeComponent so that events fired while the designer builds the
        ' grid and combo skip validation and filtering.
        _estaLlenando = True
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _estaLlenando = False

    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms, no exception occurs and mensajeDeError is empty;
    ''' every other path leaves the default False.
    ''' </summary>
    Public Function Guardar() As Boolean

        If Windows.Forms.DialogResult.OK = (MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)) Then
            Dim clase As New clsOtropago

            Try
                Dim rowss As DataGridViewRow

                ' Rows with a blank company id are never hidden by the filter, so new rows typed
                ' in the current view are visible here and receive the selected company's id;
                ' hidden rows keep theirs.
                For Each rowss In dgvOtrospagos.Rows
                    If rowss.Visible Then
                        rowss.Cells("reo_empresaID").Value = cbxEmpresa.SelectedValue.ToString
                    End If
                Next

                ' The whole data source goes in, including rows hidden for other companies, so
                ' every company's rows are saved in one call.
                clase.actualiza_Otrospagos(dgvOtrospagos.DataSource)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Disposed here because Exit Function skips the Dispose further down.
                clase.Dispose()
                Exit Function
            End Try

            If clase.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error guardar" + vbNewLine + clase.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                GC.Collect()
            End If
            clase.Dispose()

        End If

    End Function

    Private Sub OtrospagosControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Disposed by hand at the end rather than with Using, so its mensajeDeError can still be
        ' read after both fills.
        Dim clase As New clsOtropago
        Using clase_empleado As New clsEmpleados
            clase_empleado.colocar_Otrospagos_SAT(reo_codigo)
        End Using

        _estaLlenando = True
        dgvOtrospagos.DataSource = clase.obtener_Otrospagos
        _estaLlenando = False

        Using clase_empresa As New clsEmpresas
            _estaLlenando = True
            clase_empresa.colocar_empresas(cbxEmpresa)
            _estaLlenando = False
            ' The combo was filled with the flag raised, which kept its change handler from
            ' filtering, so the first filter is applied explicitly once the flag is down.
            If cbxEmpresa.SelectedIndex > -1 Then filtrarOtrospagosEmpresa(cbxEmpresa.SelectedValue.ToString)
        End Using


        If clase.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" + vbNewLine + "Contacte a soporte técnico" + vbNewLine + clase.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        clase.Dispose()
        GC.Collect()

        Me.Refresh()

    End Sub


    Private Sub dgvOtrospagos_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvOtrospagos.CellValidating

        If _estaLlenando = True Then Exit Sub
        If dgvOtrospagos.CurrentRow.IsNewRow Then Exit Sub

        ' The column being validated is found by comparing each named column's index with
        ' e.ColumnIndex. Cancelling keeps focus in the cell; for the key, "12" passes IsNumeric
        ' while "" or "A1" fails.
        If dgvOtrospagos.CurrentRow.Cells("reo_descripcion").ColumnIndex = e.ColumnIndex Then
            If e.FormattedValue.ToString = "" Then
                e.Cancel = True
                ToastNotification.Show(Me, "Registro incompleto o incorrecto." + vbNewLine + "La descripción de la percepción es obligatoria.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
            End If
        End If
        If dgvOtrospagos.CurrentRow.Cells("reo_clave").ColumnIndex = e.ColumnIndex Then
            If Not IsNumeric(e.FormattedValue.ToString) Then
                e.Cancel = True
                ToastNotification.Show(Me, "Registro incompleto o incorrecto." + vbNewLine + "La clave de la percepción es obligatoria de tipo numérica.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
            End If
        End If
    End Sub
    Private Sub EliminarRenglon()
        ' RowCount includes the new-row placeholder, so a value above 1 means at least one real
        ' row exists.
        If dgvOtrospagos.RowCount > 1 Then
            If dgvOtrospagos.CurrentRow.IsNewRow = False Then
                If Windows.Forms.DialogResult.OK = (MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)) Then
                    dgvOtrospagos.Rows.RemoveAt(dgvOtrospagos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvOtrospagos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOtrospagos.CellClick

        ' Header clicks arrive with RowIndex -1 and are ignored; only a click in the Eliminar
        ' column deletes.
        If e.RowIndex >= 0 Then
            With dgvOtrospagos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If

    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' After filtering, the chosen company is loaded. Below TipoDesarrollo 4 this happens only
        ' when ListaRFC holds rows, with the flag raised; otherwise it always happens, without the
        ' flag.
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then
            filtrarOtrospagosEmpresa(cbxEmpresa.SelectedValue.ToString)

            Using empresa As New clsEmpresas

                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            _estaLlenando = True
                            empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
                            _estaLlenando = False
                            Me.ParentForm.Refresh()
                        End If
                    End If
                Else
                    empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
                    Me.ParentForm.Refresh()
                End If

            End Using
        End If
    End Sub
    Public Sub filtrarOtrospagosEmpresa(ByVal empresaID As String)
        ' Skipped during fills and when the combo has no selection.
        If Not _estaLlenando And Not (cbxEmpresa.SelectedValue Is Nothing) Then

            Try
                ' The grid cannot hide the row at its binding position (the current row), so the
                ' current cell moves first to the company's first row, or to the new row if none.
                Dim destino As DataGridViewRow = dgvOtrospagos.Rows(dgvOtrospagos.NewRowIndex)
                ' For example, filtering by "2" over rows with ids 1, 2, 2 makes the first "2" row
                ' the target; with no match the new row stays the target.
                For Each row As DataGridViewRow In dgvOtrospagos.Rows
                    If Not row.IsNewRow AndAlso row.Cells("reo_empresaID").FormattedValue.ToString = empresaID Then
                        destino = row
                        Exit For
                    End If
                Next
                ' The target is shown before it becomes current, because the grid cannot make a
                ' cell in a hidden row current. If the cell being left fails validation, the
                ' assignment throws and the catch runs.
                destino.Visible = True
                dgvOtrospagos.CurrentCell = destino.Cells("reo_clave")

                For Each row As DataGridViewRow In dgvOtrospagos.Rows
                    ' Rows with a blank company id, such as the new row, keep their visibility.
                    ' Matching uses the cell's formatted text, so empresaID must equal what the
                    ' cell displays.
                    If row.Cells("reo_empresaID").FormattedValue.ToString <> "" Then
                        If row.Cells("reo_empresaID").FormattedValue.ToString <> empresaID Then
                            row.Visible = False
                        Else
                            row.Visible = True
                        End If
                    End If
                Next
                ' Recorded only after every row's visibility has been set.
                _empresaFiltrada = cbxEmpresa.SelectedValue

            Catch ex As Exception
                ' The rows shown still belong to the previous company, so the combo goes back to it.
                If _empresaFiltrada IsNot Nothing Then
                    ' The flag keeps this restore from re-entering the combo handler and filtering
                    ' again.
                    _estaLlenando = True
                    cbxEmpresa.SelectedValue = _empresaFiltrada
                    _estaLlenando = False
                End If
                ToastNotification.Show(Me, "No se pudo cambiar de empresa." + vbNewLine + "Corrija el registro actual antes de continuar.", My.Resources.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog.
    ''' </summary>
    Private Sub dgvOtrospagos_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvOtrospagos.DataError

    End Sub
End Class
End Namespace
