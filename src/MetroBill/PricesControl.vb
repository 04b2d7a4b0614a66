' A user control for searching and editing product prices in a grid. Search and save both go
' through clsPrecios, and a non-empty mensajeDeError on it means the call failed. Grid handlers
' validate the edited cells and keep COSTO and PRECIO recalculated from PRECIOLISTA, DESCUENTO and
' MARGEN. The Commands property connects the save and cancel buttons to externally supplied
' commands.
Namespace MetroBill
Public Class PricesControl
    ''' <summary>
    ''' True while the value-change handler is writing cells itself, so the CellValueChanged events
    ''' those writes raise are ignored.
    ''' </summary>
    Private estaLlenando As Boolean
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' The hook runs only when a different instance is assigned; setting the same reference
            ' again does nothing.
            If Not value Is _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' A null commands object unbinds both buttons instead of leaving them on the old commands.
        If (Not newValue Is Nothing) Then
            saveButton.Command = newValue.PricesCommands.Save
            cancelButton.Command = newValue.PricesCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub
    Public Function Guardar() As Boolean
        ' On cancel the function returns Nothing, which converts to False, the same result as a
        ' failed save.
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Return Nothing
        Dim obj As New clsPrecios()
        ' The whole grid data source is handed over, so every row currently bound is submitted,
        ' not only edited ones.
        obj.actualizar_precios(dgvPrecios.DataSource)
        If obj.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al guardar la información" & vbNewLine & obj.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Guardar = False
        Else
            MessageBoxes.Show("Se guardó al información con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Guardar = True
        End If
        obj.Dispose()
        GC.Collect()
    End Function
    Private Sub Buscar() Handles btnBuscar.Click
        Dim obj As New clsPrecios
        dgvPrecios.DataSource = obj.obtener_precios(txtCodigo.Text, txtDescripcion.Text)
        If obj.mensajeDeError <> "" Then MessageBoxes.Show("Hubo un error al realizar la búsqueda" & vbNewLine & obj.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        obj.Dispose()
        GC.Collect()
    End Sub
    Private Sub PricesControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.F5
                Buscar()
        End Select
    End Sub

    Private Sub dgvPrecios_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPrecios.CellValidating
        If dgvPrecios.RowCount > 0 Then
            Dim drActual As DataGridViewRow = dgvPrecios.CurrentRow
            ' MARGEN and DESCUENTO are percentages, so anything from 100 upward is rejected; below
            ' 100 keeps the price formula's denominator above zero.
            If e.ColumnIndex = drActual.Cells("MARGEN").ColumnIndex Or e.ColumnIndex = drActual.Cells("DESCUENTO").ColumnIndex Then
                If "".Equals(e.FormattedValue) Then
                    ' Exiting early keeps CDbl from being applied to an empty or non-numeric
                    ' entry.
                    e.Cancel = True : Exit Sub
                End If

                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True : Exit Sub
                End If
                If CDbl(e.FormattedValue) >= 100.0 Then
                    e.Cancel = True
                End If

            End If
            ' These columns must only be non-empty and numeric; there is no upper limit.
            If e.ColumnIndex = drActual.Cells("PRECIOLISTA").ColumnIndex Or e.ColumnIndex = drActual.Cells("PRECIO").ColumnIndex Or e.ColumnIndex = drActual.Cells("COSTO").ColumnIndex Then
                If "".Equals(e.FormattedValue) Then
                    e.Cancel = True
                End If

                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                End If
            End If

            If e.Cancel = True Then
                ' One toast, shown for 5000 ms, covers every rejected cell and names the column by
                ' its header text.
                DevComponents.DotNetBar.ToastNotification.Show(Me, "El valor introducido en la celda actual no es válido." & vbNewLine & "Por favor introduzca un valor adecuado para la columna """ & dgvPrecios.Columns(e.ColumnIndex).HeaderText & """.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            End If
            drActual = Nothing
        End If
    End Sub

    Private Sub dgvPrecios_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPrecios.CellValueChanged
        If dgvPrecios.RowCount > 0 Then
            Dim drActual As DataGridViewRow = dgvPrecios.CurrentRow
            If (e.ColumnIndex = drActual.Cells("PRECIOLISTA").ColumnIndex Or e.ColumnIndex = drActual.Cells("COSTO").ColumnIndex Or e.ColumnIndex = drActual.Cells("DESCUENTO").ColumnIndex Or e.ColumnIndex = drActual.Cells("MARGEN").ColumnIndex) And _
                estaLlenando = False Then
                ' Setting the flag before writing cells stops the writes below from re-entering
                ' this handler.
                estaLlenando = True

                ' Empty cells become 0 first so the CDbl conversions below get a number.
                If "".Equals(drActual.Cells("PRECIOLISTA").FormattedValue) Then drActual.Cells("PRECIOLISTA").Value = 0
                If "".Equals(drActual.Cells("DESCUENTO").FormattedValue) Then drActual.Cells("DESCUENTO").Value = 0
                If "".Equals(drActual.Cells("COSTO").FormattedValue) Then drActual.Cells("COSTO").Value = 0
                If "".Equals(drActual.Cells("MARGEN").FormattedValue) Then drActual.Cells("MARGEN").Value = 0
                ' Cost comes first because the price line reads it back; e.g. list 200 with
                ' discount 10 gives 200 * 0.9 = 180.
                drActual.Cells("COSTO").Value = CDbl(drActual.Cells("PRECIOLISTA").FormattedValue) * (1 - CDbl(drActual.Cells("DESCUENTO").FormattedValue) / 100)
                ' Margin is taken on the selling price: cost 180 with margin 25 gives 180 / 0.75 =
                ' 240.
                drActual.Cells("PRECIO").Value = CDbl(drActual.Cells("COSTO").FormattedValue) / (1 - CDbl(drActual.Cells("MARGEN").FormattedValue) / 100)

                estaLlenando = False
            End If
            drActual = Nothing
        End If
    End Sub

    Private Sub PricesControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The description box gets focus when the control loads.
        txtDescripcion.Focus()
    End Sub
End Class
End Namespace
