''' <summary>
''' Client search of the invoice panels. OK means a client was chosen: the caller reads cli_ID from
''' dgvBusqueda.CurrentRow. Abort asks the caller for a new client.
''' </summary>
Public Class frmClienteBusqueda

    ''' <summary>
    ''' Company whose clients are listed; empty lists the clients of every company.
    ''' </summary>
    Public Property EmpresaID As String = ""

    Public Sub BuscarCliente() Handles btnBuscar.Click
        Dim cliente As New clsCliente
        cliente.EmpresaID = EmpresaID
        dgvBusqueda.DataSource = cliente.busqueda_cliente("", txtRFC.Text.Trim, txtNombre.Text.Trim)
        If cliente.mensajeDeError <> "" Then MessageBoxes.Show("Ocurrió un error al realizar la búsqueda" & vbCrLf & cliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        cliente.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' With no rows the dialog stays open; OK is only returned when there is something to pick.
    ''' </summary>
    Private Sub Seleccionar() Handles btnSeleccionar.Click, dgvBusqueda.DoubleClick
        If dgvBusqueda.CurrentRow IsNot Nothing Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtBusqueda_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombre.KeyUp, txtRFC.KeyUp
        If e.KeyCode = Keys.Enter Then BuscarCliente()
    End Sub

    Private Sub frmClienteBusqueda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuscarCliente()
    End Sub

    Private Sub frmClienteBusqueda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtNombre.Focus()
    End Sub
End Class
