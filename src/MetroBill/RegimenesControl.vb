' A user control that loads the rows of cat_RegimenFiscal into a grid where they can be edited,
' deleted and saved back through clsRegimenes. The host supplies a MetroBillCommands set through
' Commands, which binds the save and cancel buttons to its regime commands. Guardar hands the
' grid's bound data source to actualiza_regimenes, so it depends on the load handler having filled
' dgvRegimen first. estaLlenando is set during construction so cell validation stays quiet while
' the designer builds the grid.
Imports ClsRegimenes
Namespace MetroBill
Public Class RegimenesControl
    Inherits System.Windows.Forms.UserControl
    Public estaLlenando As Boolean = False
    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' Compares references, so assigning the same command set again does not rebind the
            ' buttons.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Overridable so derived controls can react to a swap of command sets; a null set unbinds both
    ''' buttons.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            saveButton.Command = newValue.RegimesCommands.Save
            cancelButton.Command = newValue.RegimesCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub

    Public Sub New()
        estaLlenando = True
        ' This call is required by the user control class constructor.
        InitializeComponent()

        ' Add code after Initialize components.
        estaLlenando = False
    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms and the save ends with no exception and an empty
    ''' error message; cancelling or any failure leaves the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim conexion_a_BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim lRegimen = New clsRegimenes
            Try
                ' The grid's DataSource is passed as is, so the rows edited, added or removed in
                ' the grid are what gets saved.
                lRegimen.actualiza_regimenes(dgvRegimen.DataSource)
            Catch ex As Exception
                MessageBoxes.Show("Ocurrió un error al guardar" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                conexion_a_BD.Dispose()
                Exit Function
            End Try

            ' A failure can also come back without an exception, reported only through
            ' mensajeDeError.
            If lRegimen.mensajeDeError <> "" Then
                MessageBoxes.Show("Ocurrió un error al guardar" + vbNewLine + lRegimen.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                conexion_a_BD.Dispose()
            Else
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = True
                conexion_a_BD.Dispose()
                GC.Collect()

            End If
        End If
    End Function


    Private Sub RegimenesControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conexion_a_BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' The whole row is loaded, as actualiza_regimenes needs, so the text the user edits and
        ' saves is the stored description alone. Only the designed columns are shown.
        dgvRegimen.AutoGenerateColumns = False
        dgvRegimen.DataSource = conexion_a_BD.consultar_tabla("SELECT * FROM cat_RegimenFiscal ORDER BY reg_ID ")
        If conexion_a_BD.mensaje_de_error <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & "Contacte a soporte técnico" & vbNewLine & conexion_a_BD.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' With TipoVersion equal to 1 the grid becomes view-only: no new rows, no editing of
        ' descriptions, and the delete column is hidden.
        If My.Settings.TipoVersion = 1 Then
            dgvRegimen.AllowUserToAddRows = False
            dgvRegimen.Columns("DESCRIPCION").ReadOnly = True
            dgvRegimen.Columns("eliminar").Visible = False
        End If
        conexion_a_BD.Dispose()
        GC.Collect()

    End Sub

    Private Sub EliminarRenglon()
        ' RowCount includes the blank new row when adding is allowed, so this requires at least
        ' one other row.
        If dgvRegimen.RowCount > 1 Then
            If Not dgvRegimen.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvRegimen.Rows.RemoveAt(dgvRegimen.CurrentRow.Index)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The header row (index -1) and the blank new row are ignored, so only clicks on a real row's
    ''' delete cell remove it.
    ''' </summary>
    Private Sub dgvRegimen_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRegimen.CellClick
        If e.RowIndex < 0 Then Exit Sub
        If dgvRegimen.Rows(e.RowIndex).IsNewRow Then Exit Sub
        If e.RowIndex >= 0 Then
            With dgvRegimen.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' Select Case matches when the clicked column index equals the index of the
                    ' eliminar column.
                    Case .Cells("eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub


    Private Sub dgvRegimen_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvRegimen.CellValidating
        If estaLlenando = True Then Exit Sub
        ' Edits in the blank new row are not checked, so it can be left without triggering the
        ' warning.
        If dgvRegimen.CurrentRow.IsNewRow Then Exit Sub
        ' Only the DESCRIPCION column is checked; an empty value cancels the edit, keeping focus
        ' in the cell, and shows a five-second warning toast.
        Select Case dgvRegimen.CurrentRow.Cells("DESCRIPCION").ColumnIndex
            Case e.ColumnIndex
                If e.FormattedValue.ToString() = "" Then
                    e.Cancel = True
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Registro incompleto o incorrecto." + vbNewLine + "La descripción del régimen fiscal es obligatoria.", My.Resources.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.TopCenter)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for formatting or binding errors.
    ''' </summary>
    Private Sub dgvRegimen_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvRegimen.DataError

    End Sub
End Class
End Namespace
