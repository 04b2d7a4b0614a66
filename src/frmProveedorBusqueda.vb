''' <summary>
''' Supplier search of the incoming-invoice panel. OK means a supplier was chosen: the caller reads
''' its code from dgvBusqueda.CurrentRow. Abort asks the caller for a new supplier.
''' </summary>
Public Class frmProveedorBusqueda

    ''' <summary>
    ''' Also handles btnBuscar; only the RFC and name boxes filter, both trimmed, and the code and
    ''' last filter are always empty.
    ''' </summary>
    Public Sub BuscarProveedor() Handles btnBuscar.Click
        Dim proveedor As New clsProveedor
        dgvBusqueda.DataSource = proveedor.busqueda_catalogo("", txtRFC.Text.Trim, txtNombre.Text.Trim, "")
        ' On error the message is shown, but the grid still gets whatever table the search
        ' returned.
        If proveedor.mensajeDeError <> "" Then MessageBoxes.Show("Ocurrió un error al realizar la búsqueda" & vbCrLf & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        proveedor.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Without a current row the result stays None, so the dialog remains open.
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

    ''' <summary>
    ''' Enter in either filter box reruns the search with both filters.
    ''' </summary>
    Private Sub txtBusqueda_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombre.KeyUp, txtRFC.KeyUp
        If e.KeyCode = Keys.Enter Then BuscarProveedor()
    End Sub

    ''' <summary>
    ''' Load fires only on the first showing of an instance, so later showings keep the last results
    ''' rather than reloading the list.
    ''' </summary>
    Private Sub frmProveedorBusqueda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuscarProveedor()
    End Sub
End Class
