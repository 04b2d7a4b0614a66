' A user control for viewing and editing the sellers (vendedores) in a grid, then saving the
' changes or deleting rows. On load it fills ven_serieID through clsSeries and binds dgvVendedores
' to the DataTable returned by clsVendedores. Assigning Commands runs OnCommandsChanged, which
' points the save and cancel buttons at the Vendedores commands. Guardar sends the bound DataTable
' back through clsVendedores. Clicking a cell in the Eliminar column removes the current row after
' the user confirms.
Namespace MetroBill
Public Class VendedoresControl


#Region "Propiedades"

    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Assigning the same reference returns early, so the buttons are not rewired for no
            ' change.
            If value Is Me._Commands Then Return
            Dim oldValue As MetroBillCommands = Me._Commands
            Me._Commands = value
            Me.OnCommandsChanged(oldValue, value)
        End Set
    End Property

#End Region

#Region "Manejo de Eventos"

    ''' <summary>
    ''' A non-null value wires both buttons to its VendedoresCommands, and Nothing detaches them, so
    ''' an old command set never stays attached.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.VendedoresCommands.Save
            Me.cancelButton.Command = newValue.VendedoresCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

#End Region

#Region "Constructores"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


#End Region

#Region "Guardar Cambios"

    ''' <summary>
    ''' Returns True only after a successful save. If the user cancels, Guardar is never assigned,
    ''' so the default False comes back.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim clase_vendedores As clsVendedores

        Dim mensaje As String = "¿Desea guardar la información?"
        If MessageBoxes.Show(mensaje, "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = _
                            Windows.Forms.DialogResult.OK Then
            clase_vendedores = New clsVendedores()
            ' This cast relies on the DataSource being the DataTable bound in Load. Success is
            ' then judged by whether mensajeDeError is empty.
            clase_vendedores.actualizar_vendedores(CType(dgvVendedores.DataSource, DataTable))
            If clase_vendedores.mensajeDeError = "" Then
                MessageBoxes.Show("Se guardó con éxito la información", "Éxito", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
            Else
                MessageBoxes.Show("Hubo un error al guardar la información" & vbNewLine & _
                                  clase_vendedores.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Guardar = False
            End If
            ' The data object is disposed only after its error text has been shown.
            clase_vendedores.Dispose()
            GC.Collect()
        End If

    End Function


#End Region

#Region "Carga de Información"

    Private Sub VendedoresControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each helper is disposed as soon as its data is placed into the control.
        Using tablaSeries As New clsSeries()
            tablaSeries.colocar_series(Me.ven_serieID)
        End Using

        Using tablaVendedores As New clsVendedores()
            dgvVendedores.DataSource = tablaVendedores.obtener_vendedores()
        End Using
    End Sub

#End Region

    Private Sub dgvVendedores_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvVendedores.CellFormatting
    End Sub

    Private Sub dgvVendedores_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvVendedores.EditingControlShowing
    End Sub

    Private Sub dgvVendedores_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvVendedores.RowValidating
    End Sub
    Private Sub EliminarRenglon()

        ' Deletion needs more than one row and a current row that is not the grid's new-row
        ' placeholder.
        If dgvVendedores.RowCount > 1 Then
            If dgvVendedores.CurrentRow.IsNewRow = False Then
                Dim mensaje As String = "¿Desea eliminar este registro?"

                If MessageBoxes.Show(mensaje, "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = _
                                        Windows.Forms.DialogResult.OK Then
                    dgvVendedores.Rows.RemoveAt(dgvVendedores.CurrentRow.Index)
                End If
            End If
        End If

    End Sub

    Private Sub dgvVendedores_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVendedores.CellClick
        ' Header clicks give a RowIndex of -1 and are ignored.
        If e.RowIndex >= 0 Then
            Dim row As DataGridViewRow
            row = dgvVendedores.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                ' The click's column index is matched against the Eliminar column's index, so only
                ' that column triggers a delete.
                Case row.Cells("Eliminar").ColumnIndex
                    EliminarRenglon()
            End Select
            row = Nothing
        End If
    End Sub

End Class
End Namespace
