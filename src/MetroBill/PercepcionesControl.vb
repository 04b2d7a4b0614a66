' A user control for editing a grid of percepción rows tied to companies, saving them, and
' switching company through a combo box that filters which rows are visible. While the control
' fills itself from code, the _estaLlenando flag is set so that the validation, selection and
' filter code ignores events raised by data binding. Load fills the grid and the combo, then
' applies the filter for the company already selected. Switching company refilters the rows and
' then reloads that company. Saving stamps the selected company ID on visible rows and hands the
' whole bound DataTable to clsPercepcion.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class PercepcionesControl
    ''' <summary>
    ''' CellValidating, the combo's SelectedIndexChanged handler and filtrarPercepcionesEmpresa do
    ''' nothing while this is True. Every fill must reset it to False afterwards, or the grid stops
    ''' validating and filtering.
    ''' </summary>
    Public _estaLlenando As Boolean = False
    Public Generar As Boolean = False
    ' Company whose rows the grid is showing after the last filter that completed.
    Private _empresaFiltrada As Object = Nothing
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Assigning the same instance again returns early, so OnCommandsChanged runs only on a
            ' real change.
            If value Is Me._Commands Then Return
            Dim oldValue As MetroBillCommands = Me._Commands
            Me._Commands = value
            Me.OnCommandsChanged(oldValue, value)
        End Set
    End Property
    ''' <summary>
    ''' Binds the save and cancel buttons to the percepciones commands of the new set, or unbinds
    ''' both when the set is cleared.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            saveButton.Command = newValue.PercepcionesCommands.Save
            cancelButton.Command = newValue.PercepcionesCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        _estaLlenando = True
        InitializeComponent()
        _estaLlenando = False
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms and the save leaves mensajeDeError empty. A cancel,
    ''' an exception or an error message all leave the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            Dim percepcion As New clsPercepcion
            Try
                For Each p As DataGridViewRow In dgvPercepciones.Rows
                    ' Rows of other companies are hidden and keep their own ID. Rows with an empty
                    ' company cell are left visible by the filter, so rows the user has just added
                    ' are assigned to the selected company here.
                    If p.Visible = True Then
                        p.Cells("rep_empresaID").Value = cbxEmpresa.SelectedValue.ToString
                    End If
                Next

                ' The whole bound table is passed, so the rows of every company, hidden or not,
                ' are saved together.
                percepcion.actualiza_percepciones(DirectCast(dgvPercepciones.DataSource, DataTable))
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On an exception the helper is disposed here and Exit Function returns False,
                ' skipping the Dispose below.
                percepcion.Dispose()
                Exit Function
            End Try
            If (percepcion.mensajeDeError <> "") Then
                MessageBoxes.Show("Ocurrió un error guardar" & vbCrLf & percepcion.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Guardar = True
                GC.Collect()
            End If
            percepcion.Dispose()
        End If

    End Function

    Private Sub PercepcionesControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oPercepcion As New clsPercepcion
        Dim oEmpleados As New clsEmpleados
        Try
            oEmpleados.colocar_percepciones_SAT(rep_codigo)
        Finally
            ' The employee helper is disposed whether or not the call on rep_codigo throws.
            If (oEmpleados IsNot Nothing) Then
                oEmpleados.Dispose()
            End If
        End Try

        _estaLlenando = True
        dgvPercepciones.DataSource = oPercepcion.obtener_percepciones

        _estaLlenando = False

        Dim oEmpresa As New clsEmpresas
        Try
            _estaLlenando = True
            ' Filling the combo raises SelectedIndexChanged. With the flag set, that handler
            ' neither filters nor reloads a company, so the filter is applied once below, after
            ' the flag is cleared.
            oEmpresa.colocar_empresas(cbxEmpresa)

            _estaLlenando = False
            If cbxEmpresa.SelectedValue IsNot Nothing Then
                filtrarPercepcionesEmpresa(cbxEmpresa.SelectedValue.ToString)
            End If
        Finally
            If (oEmpresa IsNot Nothing) Then
                oEmpresa.Dispose()
            End If
        End Try

        ' A query error is reported only after the grid and combo have been filled, and only as a
        ' message.
        If (oPercepcion.mensajeDeError <> "") Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbCrLf & _
                         "Contacte a soporte técnico" & vbCrLf & oPercepcion.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        oPercepcion.Dispose()
        GC.Collect()
        Me.Refresh()
    End Sub
    Private Sub dgvPercepciones_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPercepciones.CellValidating
        If (Not _estaLlenando) Then
            ' The cell being validated is in the current row. The new-row placeholder is exempt,
            ' so the user can leave it blank.
            If (Not dgvPercepciones.CurrentRow.IsNewRow) Then
                If (dgvPercepciones.CurrentRow.Cells("rep_descripcion").ColumnIndex = e.ColumnIndex) Then
                    If (e.FormattedValue.ToString = "") Then
                        ' Cancelling keeps the user in the cell until the description is not
                        ' empty.
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La descripción de la percepción es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If
                End If
                If (dgvPercepciones.CurrentRow.Cells("rep_clave").ColumnIndex = e.ColumnIndex) Then
                    ' The check runs on the formatted text: "12" passes, while "" or "A1" cancels
                    ' the edit.
                    If (Not IsNumeric(e.FormattedValue.ToString)) Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbCrLf & "La clave de la percepción es obligatoria de tipo numérica.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
                    End If
                End If

            End If
        End If
    End Sub
    Private Sub EliminarRenglon()
        ' RowCount includes the new-row placeholder. With one data row the count is 2 and deletion
        ' proceeds; with only the placeholder nothing happens.
        If (dgvPercepciones.RowCount > 1) Then
            If (Not dgvPercepciones.CurrentRow.IsNewRow) Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                    ' The removal goes through the binding into the DataTable that Guardar later
                    ' sends to actualiza_percepciones.
                    dgvPercepciones.Rows.RemoveAt(dgvPercepciones.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    Private Sub dgvPercepciones_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPercepciones.CellClick
        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        With dgvPercepciones.Rows(e.RowIndex)
            Dim colName = e.ColumnIndex
            Select Case colName
                ' The clicked column is matched against the Eliminar column's index; any other
                ' column falls through without action.
                Case .Cells("Eliminar").ColumnIndex
                    Call Me.EliminarRenglon()
            End Select
        End With
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        If cbxEmpresa.SelectedIndex > -1 And _estaLlenando = False Then
            ' The filter runs first. If it fails, it puts the combo back on the previous company,
            ' so the reload below then loads that previous company.
            filtrarPercepcionesEmpresa(cbxEmpresa.SelectedValue.ToString)
            '************************************************
            '**        RECARGAR DATOS DE LA EMPRESA        **
            '************************************************


            Using oEmpresa As New clsEmpresas
                ' Below 4, the company is reloaded only when ListaRFC has rows, and the flag is
                ' set during the reload. From 4 upward it reloads unconditionally and without the
                ' flag.
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            _estaLlenando = True
                            oEmpresa.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                            _estaLlenando = False
                            Me.ParentForm.Refresh()
                        End If
                    End If
                Else
                    oEmpresa.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                    Me.ParentForm.Refresh()
                End If

            End Using
        End If
    End Sub

    Public Sub filtrarPercepcionesEmpresa(empresaID As String)
        ' The combo must have a value. Load's direct call passes this guard only because the flag
        ' has already been cleared.
        If Not _estaLlenando And cbxEmpresa.SelectedValue IsNot Nothing Then
            Try


                ' The grid cannot hide the row at its binding position (the current row), so the
                ' current cell moves first to the company's first row, or to the new row if none.
                Dim destino As DataGridViewRow = dgvPercepciones.Rows(dgvPercepciones.NewRowIndex)
                For Each row As DataGridViewRow In dgvPercepciones.Rows
                    If Not row.IsNewRow AndAlso row.Cells("rep_empresaID").FormattedValue.ToString = empresaID Then
                        destino = row
                        Exit For
                    End If
                Next
                destino.Visible = True
                dgvPercepciones.CurrentCell = destino.Cells("rep_clave")
                ' Rows whose company cell is empty, such as the placeholder or unsaved rows, keep
                ' their current visibility.
                For Each renglon As DataGridViewRow In dgvPercepciones.Rows
                    If (renglon.Cells("rep_empresaID").FormattedValue.ToString <> "") Then
                        If (renglon.Cells("rep_empresaID").FormattedValue.ToString <> empresaID) Then
                            renglon.Visible = False
                        Else
                            renglon.Visible = True
                        End If
                    End If

                Next
                ' This is recorded only after every row has been updated, so a pass that throws
                ' leaves the previous company here for the Catch to restore.
                _empresaFiltrada = cbxEmpresa.SelectedValue
            Catch ex As Exception
                ' The rows shown still belong to the previous company, so the combo goes back to it.
                If _empresaFiltrada IsNot Nothing Then
                    _estaLlenando = True
                    ' The flag is raised so that this assignment does not re-enter
                    ' SelectedIndexChanged and filter or reload again.
                    cbxEmpresa.SelectedValue = _empresaFiltrada
                    _estaLlenando = False
                End If
                ToastNotification.Show(Me, "No se pudo cambiar de empresa." & vbCrLf & "Corrija el registro actual antes de continuar.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Having a handler, even an empty one, stops the grid from showing its default dialog for
    ''' formatting and commit errors.
    ''' </summary>
    Private Sub dgvPercepciones_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvPercepciones.DataError

    End Sub
End Class
End Namespace
