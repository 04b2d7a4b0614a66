''' <summary>
''' Recipient search of the carta porte panel. Choosing a row shows it in the text boxes, which the
''' caller reads after OK. Abort asks the caller for a new recipient typed on the panel.
''' </summary>
Public Class frmDestinatarioBusqueda

    Public Sub BuscarDestinatario()
        Dim cliente As New clsCliente
        dgvBusqueda.DataSource = cliente.busqueda_destinatario("", "", "")
        If cliente.mensajeDeError <> "" Then MessageBoxes.Show("Ocurrió un error al realizar la búsqueda" & vbCrLf & cliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        cliente.Dispose()
        GC.Collect()
    End Sub

    Private Sub dgvBusqueda_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBusqueda.SelectionChanged
        If dgvBusqueda.CurrentRow IsNot Nothing Then
            With dgvBusqueda.CurrentRow
                txtRFC.Text = .Cells("RFC").Value.ToString
                txtNombreDestinatario.Text = .Cells("NOMBRE").Value.ToString
                txtTelefono.Text = .Cells("TELEFONO").Value.ToString
                txtCalle.Text = .Cells("DIRECCION").Value.ToString
            End With
        End If
    End Sub

    Private Sub Seleccionar() Handles btnSeleccionar.Click, dgvBusqueda.DoubleClick
        If dgvBusqueda.CurrentRow IsNot Nothing Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmDestinatarioBusqueda_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' The panel keeps this dialog, so the list is read again every time it is shown.
        If Me.Visible Then BuscarDestinatario()
    End Sub
End Class
