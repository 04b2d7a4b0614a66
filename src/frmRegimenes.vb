''' <summary>
''' Shows the fiscal regimes from cat_RegimenFiscal in a grid, lets the user toggle rows by
''' clicking, and on accept copies the checked rows' ID and combined description into the public
''' _Regimenes table before closing with OK.
''' </summary>
Public Class frmRegimenes
    ''' <summary>
    ''' Starts empty and receives one row per checked grid row only when the accept button is
    ''' pressed.
    ''' </summary>
    Public _Regimenes As DataTable

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        Try
            Using ado As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                ' Each description is shown as clave, a hyphen, then descripcion, so clave 601
                ' with descripcion X gives "601-X"; this combined text is what gets copied out.
                dgvRegimenes.DataSource = ado.consultar_tabla("SELECT reg_ID, reg_clave, reg_clave + '-' + reg_descripcion AS reg_descripcion, reg_fisica, reg_moral FROM cat_RegimenFiscal")
            End Using

            _Regimenes = New DataTable
            ' Column order must match the two values passed to Rows.Add in
            ' btnAgregarRegimen_Click.
            _Regimenes.Columns.Add("reg_ID", Type.GetType("System.String"))
            _Regimenes.Columns.Add("reg_descripcion", Type.GetType("System.String"))
        Catch ex As System.Exception
            MessageBoxes.Show("Ocurrio el siguiente error al cargar los regimenes: " & vbNewLine & ex.Message, "Error al cargar los regímenes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub frmRegimenes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnAgregarRegimen_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregarRegimen.Click
        For Each fila As DataGridViewRow In dgvRegimenes.Rows
            ' A usar cell that was never clicked holds Nothing, which converts to False, so that
            ' row is skipped.
            If fila.Cells("usar").Value Then
                _Regimenes.Rows.Add(fila.Cells("reg_ID").Value, fila.Cells("reg_descripcion").Value)
            End If
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        ' Closing this way adds nothing to _Regimenes.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvRegimenes_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRegimenes.CellClick
        ' RowIndex is -1 for the header, and the new-row placeholder has no data, so neither is
        ' toggled.
        If e.RowIndex >= 0 AndAlso Not Me.dgvRegimenes.Rows(e.RowIndex).IsNewRow Then
            ' FormattedValue reads False for an empty cell, so a row's first click sets usar to
            ' True.
            dgvRegimenes.Rows(e.RowIndex).Cells("usar").Value = Not CBool(dgvRegimenes.Rows(e.RowIndex).Cells("usar").FormattedValue)
        End If
    End Sub

End Class
