Namespace MetroBill
''' <summary>
''' Lets users view, edit, delete and save user records in the grid dgvUsuarios, with passwords
''' shown as asterisks. On load the grid is filled from clsUsuario for the profile in usr_perfilID.
''' Guardar sends the grid's DataSource back through a new clsUsuario after the user confirms.
''' Setting Commands links saveButton and cancelButton to the UsersCommands Save and Cancel
''' commands. Clearing Commands unlinks both buttons.
''' </summary>
Public Class UsuariosControl

  '''<summary>
  ''' Gets or sets the Commands controlled by this control.
  '''</summary>
  Public Property Commands() As MetroBillCommands
    Get
      Return _Commands
    End Get
    Set(ByVal value As MetroBillCommands)
      ' The reference check means assigning the same object again does not re-run the hook-up in
      ' OnCommandsChanged.
      If value IsNot _Commands Then
        Dim oldValue As MetroBillCommands = _Commands
        _Commands = value
        OnCommandsChanged(oldValue, value)
      End If
    End Set
  End Property
  Private _Commands As MetroBillCommands

  '''<summary>
  ''' Called when the Commands property value is changed.
  '''</summary>
  Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
    ' A non-null value replaces any earlier hook-up directly, so oldValue is not needed to unhook.
    If newValue IsNot Nothing Then
      'Hook up controls to commands
      Me.saveButton.Command = newValue.UsersCommands.Save
      Me.cancelButton.Command = newValue.UsersCommands.Cancel
    Else
      'Unhook all commands
      Me.saveButton.Command = Nothing
      Me.cancelButton.Command = Nothing
    End If
  End Sub


  Public Sub New()
    ' This call is required by the Windows Form Designer.
    Me.InitializeComponent()

  End Sub

  Public Function Guardar() As Boolean
    Dim resultado As Boolean

    ' Any answer other than OK skips saving entirely.
    If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

      Dim cls As New clsUsuario

      cls.actualizar_usuarios(dgvUsuarios.DataSource)

      ' Success is judged only by mensajeDeError being empty after actualizar_usuarios returns.
      If cls.mensajeDeError = "" Then
        MessageBoxes.Show("Se guardó con éxito la información", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        resultado = True
      Else
        MessageBoxes.Show("Hubo un error al guardar la información" & vbCrLf & cls.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        resultado = False
      End If

      cls.Dispose()
      GC.Collect()

    End If

    ' On cancel, resultado keeps its Boolean default, so the caller gets False just as for a
    ' failed save.
    Return resultado

  End Function


  Private Sub UsuariosControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    Dim clsU As New clsUsuario
    With clsU
      ' The profile must be set before obtener_usuarios is called, because the list is fetched
      ' right after it.
      .colocar_tipo_usuario(usr_perfilID)
      dgvUsuarios.DataSource = .obtener_usuarios()
    End With
    clsU.Dispose()
    GC.Collect()

  End Sub

  Private Sub dgvUsuarios_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvUsuarios.CellFormatting
    With Me.dgvUsuarios
      ' The column index is read from CurrentRow, so the masking depends on the grid having a
      ' current row.
      If Not .Rows(e.RowIndex).IsNewRow Then
        If e.ColumnIndex = .CurrentRow.Cells("usr_clave").ColumnIndex Then
          If Not e.Value Is Nothing Then
            ' Only the displayed text changes, and it keeps its length, so "abc" shows as "***"
            ' while the bound value stays "abc".
            e.Value = New String("*"c, e.Value.ToString.Length)
          End If
        End If
      End If
    End With
  End Sub

  Private Sub dgvUsuarios_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvUsuarios.EditingControlShowing
    With Me.dgvUsuarios
      ' The password column masks typing with "*". Other text editors get their mask cleared,
      ' because the grid may reuse one editing control for several columns.
      If .CurrentCell.ColumnIndex = .CurrentRow.Cells("usr_clave").ColumnIndex Then
        CType(e.Control, TextBox).PasswordChar = "*"
      Else
        If TypeOf e.Control Is TextBox Then CType(e.Control, TextBox).PasswordChar = ""
      End If
    End With
  End Sub

  Private Sub dgvUsuarios_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvUsuarios.RowValidating
    With Me.dgvUsuarios
      ' All three checks run on every validation, so one row can raise up to three messages before
      ' the cancel keeps focus on it.
      If "".Equals(.Rows(e.RowIndex).Cells("usr_perfilID").FormattedValue) And .CurrentRow.IsNewRow = False Then
        MessageBoxes.Show("Favor de seleccionar el tipo de usuario", "Seleccione el tipo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        e.Cancel = True
      End If

      If "".Equals(.Rows(e.RowIndex).Cells("usr_clave").FormattedValue) And .CurrentRow.IsNewRow = False Then
        MessageBoxes.Show("Favor de ingresar una contraseña", "Ingrese contraseña", MessageBoxButtons.OK, MessageBoxIcon.Information)
        e.Cancel = True
      End If

      If "".Equals(.Rows(e.RowIndex).Cells("usr_usuario").FormattedValue) And .CurrentRow.IsNewRow = False Then
        MessageBoxes.Show("Favor de ingresar un nombre de usuario", "Ingrese nombre usuario", MessageBoxButtons.OK, MessageBoxIcon.Information)
        e.Cancel = True
      End If

    End With
  End Sub

  Private Sub EliminarRenglon()
    With Me.dgvUsuarios
      ' With only one row in the grid, nothing is removed. The new-row placeholder is never
      ' offered for deletion.
      If .RowCount > 1 Then
        If Not .CurrentRow.IsNewRow Then
          If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            .Rows.RemoveAt(.CurrentRow.Index)
          End If
        End If
      End If
    End With
  End Sub

  Private Sub dgvUsuarios_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsuarios.CellClick
    If e.RowIndex >= 0 Then
      With Me.dgvUsuarios.Rows(e.RowIndex)
        Select Case e.ColumnIndex
          ' Only clicks in the "eliminar" column act. Clicks on header cells (row -1) are filtered
          ' out above.
          Case .Cells("eliminar").ColumnIndex
            EliminarRenglon()
        End Select
      End With
    End If
  End Sub

  ''' <summary>
  ''' Handling the event with an empty body stops the grid from showing its default data-error
  ''' dialog.
  ''' </summary>
  Private Sub dgvUsuarios_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvUsuarios.DataError

  End Sub
End Class
End Namespace
