' Shows product types in an editable grid, checks tax-rate cells, fills empty rates of new rows
' with zero, deletes rows from a button column, and saves the grid's DataTable back through
' clsProductos. The Load handler binds the data and then clears _estaLlenando, which lets
' RowsAdded run from then on. Setting Commands binds the save and cancel buttons to
' TypeProductCommands, and Guardar does the actual save.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class TiposProductoControl
    Private _Commands As MetroBillCommands
    ''' <summary>
    ''' Stays True until Load has bound the grid, so RowsAdded ignores the rows created by the first
    ''' data binding.
    ''' </summary>
    Private _estaLlenando As Boolean = True

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' Assigning the same instance again does nothing, so OnCommandsChanged runs only on a
            ' real change.
            If (value Is _Commands) Then
                Return
            End If


            Dim oldValue = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)


        End Set
    End Property

    ''' <summary>
    ''' A Nothing value clears both button commands, so the buttons keep no link to the old command
    ''' set.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            saveButton.Command = newValue.TypeProductCommands.Save
            cancelButton.Command = newValue.TypeProductCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub
    Public Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' Returns True only when no grid cell is empty and clsProductos sets no error message.
    ''' DataSource must be a DataTable, because CType fails on any other type.
    ''' </summary>
    Public Function Guardar() As Boolean
        Using fun As New clsFunciones
            If Not fun.CamposVaciosDgv(dgvTipoProductos) Then
                Dim Conexion As New clsProductos
                Conexion.actualiza_tipo_productos(CType(dgvTipoProductos.DataSource, DataTable))
                ' Success is read from the mensajeDeError text, not from a return value or an
                ' exception.
                If Conexion.mensajeDeError = "" Then
                    MessageBoxes.Show("Los datos se han actualizado con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Guardar = True
                Else
                    MessageBoxes.Show("Hubo un error al actualizar los datos" & vbNewLine & Conexion.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Guardar = False
                End If
                Conexion.Dispose()
                GC.Collect()
            Else
                MessageBoxes.Show("No puede guardar campos vacios", "Faltan datos en tabla", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Guardar = False
            End If
        End Using
    End Function


    ''' <summary>
    ''' Binds whatever obtener_tipo_productos returns and shows its error text if there is any. The
    ''' flag is cleared even when the search fails.
    ''' </summary>
    Private Sub TiposProductoControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ProductoTemp As New clsProductos
        dgvTipoProductos.DataSource = ProductoTemp.obtener_tipo_productos()
        If Not ProductoTemp.mensajeDeError = "" Then
            MessageBoxes.Show("Hubo un error al realizar la búsqueda" & vbNewLine & ProductoTemp.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ProductoTemp.Dispose()
        GC.Collect()
        _estaLlenando = False
    End Sub

    ''' <summary>
    ''' Rate columns accept a blank or a number under 100. For example, "16" passes, while "100" and
    ''' "abc" cancel the edit. Other columns are not rejected here, because empty cells are caught
    ''' later by Guardar.
    ''' </summary>
    Private Sub dgvTipoProductos_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
    Handles dgvTipoProductos.CellValidating
        ' comprobamos que el valor no es una nueva fila

        If dgvTipoProductos.Rows(e.RowIndex).IsNewRow Then
            Return
        End If

        ' Comprobación para validar únicamente tasas
        ' Este área de la rutina examina el valor formateado
        ' para saber si todos los caracteres son numéricos
        If e.ColumnIndex = dgvTipoProductos.CurrentRow.Cells("tpp_tasaiva").ColumnIndex Or _
           e.ColumnIndex = dgvTipoProductos.CurrentRow.Cells("tpp_tasaieps").ColumnIndex Or _
           e.ColumnIndex = dgvTipoProductos.CurrentRow.Cells("tpp_tasaivaret").ColumnIndex Then
            ' The second check runs only when the text is numeric, so Convert.ToDecimal never
            ' receives a non-numeric value.
            If Not IsNumeric(e.FormattedValue) And CStr(e.FormattedValue) <> "" Then
                e.Cancel = True
            ElseIf IsNumeric(e.FormattedValue) AndAlso Convert.ToDecimal(e.FormattedValue) >= 100 Then
                e.Cancel = True
            End If
        Else
            If Not dgvTipoProductos.Rows(e.RowIndex).IsNewRow Then
                If e.FormattedValue.ToString().Trim() = "" Then

                Else
                    e.Cancel = False
                End If

            End If

        End If
        ' The toast names the column header of the failing column and stays on screen for 5000 ms.
        If e.Cancel Then
            ToastNotification.Show(Me, "El valor introducido en la celda actual no es válido." & vbCrLf & "Por favor introduzca un valor adecuado para la columna """ & dgvTipoProductos.Columns(e.ColumnIndex).HeaderText & """.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
        End If

    End Sub
    ''' <summary>
    ''' When a row is added, the row just above it gets zeros in its empty rate cells. For example,
    ''' committing the placeholder at index 3 adds a new one at index 4, so e.RowIndex is 4 and row
    ''' 3 is filled. Index 0 is skipped because it has no row above it.
    ''' </summary>
    Private Sub dgvTipoProductos_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvTipoProductos.RowsAdded

        If Not _estaLlenando And e.RowIndex <> 0 Then
            If IsDBNull(dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaiva").Value) Then
                dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaiva").Value = 0
            End If

            If IsDBNull(dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaieps").Value) Then
                dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaieps").Value = 0
            End If

            If IsDBNull(dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaivaret").Value) Then
                dgvTipoProductos.Rows(e.RowIndex - 1).Cells("tpp_tasaivaret").Value = 0
            End If
        End If

    End Sub
    Private Sub EliminarRenglon()
        ' A RowCount of 1 or less leaves nothing to delete apart from the new-row placeholder.
        If Not dgvTipoProductos.RowCount <= 1 Then

            ' The placeholder row cannot be removed, so it is skipped before the user is asked to
            ' confirm.
            If Not dgvTipoProductos.CurrentRow.IsNewRow Then

                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvTipoProductos.Rows.RemoveAt(dgvTipoProductos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub
    Private Sub dgvTipoProductos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTipoProductos.CellClick
        ' Controla los clics en las celdas de botón
        ' Ignora los clics en el encabezado de columna o la columna fila
        ' eliminación de índice (-1)
        If e.RowIndex < 0 Then
            Return
        End If

        ' Se examina el nombre de la columna para saber cuál botón se hizo clic
        With dgvTipoProductos.Rows(e.RowIndex)
            ' Only clicks in the "eliminar" column do anything; clicks in any other column fall
            ' through the Select.
            Select Case e.ColumnIndex
                Case .Cells("eliminar").ColumnIndex
                    EliminarRenglon()

            End Select
        End With
    End Sub


End Class
End Namespace
