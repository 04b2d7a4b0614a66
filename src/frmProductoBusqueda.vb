' Runs a product search by the description typed in txtDescripcion, shows the matches in
' dgvProducto and returns a choice to the caller through DialogResult. Loading the form clears any
' earlier results and searches at once with an empty description. Double-click, F4 or Enter in the
' grid picks the current product with OK, F3 or the button gives Abort, and Escape closes the
' form.
Imports System.Windows.Forms

Public Class frmProductoBusqueda
    Public esExterno As Boolean
    Public strFilial As String
    Public TablaPrecios As String

    ''' <summary>
    ''' A modal form closes once DialogResult is set, so OK is returned only when the grid has at
    ''' least one row to pick from.
    ''' </summary>
    Private Sub Seleccionar() Handles dgvProducto.DoubleClick
        If dgvProducto.RowCount > 0 Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub BuscarProducto() Handles tsbtnBuscar.Click
        Dim cat As New clsProductos

        Try

            dgvProducto.AutoGenerateColumns = False
            ' Only the description filter is passed to the search; the other three criteria are
            ' always empty strings.
            dgvProducto.DataSource = cat.busqueda_producto_factura("", Me.txtDescripcion.Text, "", "")

            ' The search reports failures through mensajeDeError rather than by throwing, so the
            ' grid is still bound and the row count still shown after an error.
            If cat.mensajeDeError <> "" Then MessageBoxes.Show("Ocurrió un error al realizar la búsqueda" + vbCrLf + cat.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            lblCount.Text = dgvProducto.RowCount.ToString

        Finally
            ' The Finally block disposes the search object even when binding or the message box
            ' throws.
            If Not cat Is Nothing Then cat.Dispose()
        End Try
        GC.Collect()

    End Sub

    Private Sub frmProductoBusqueda_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F3
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case System.Windows.Forms.Keys.F4
                Seleccionar()
            Case System.Windows.Forms.Keys.F5
                BuscarProducto()
            Case System.Windows.Forms.Keys.Tab

                If dgvProducto.RowCount > 0 Then
                    ' This needs a grid column named "CODIGO"; otherwise the cell lookup throws.
                    dgvProducto.CurrentCell = dgvProducto.Rows(0).Cells("CODIGO")
                    dgvProducto.Focus()
                End If

            Case System.Windows.Forms.Keys.Escape
                ' Closing without setting DialogResult leaves the modal result as Cancel, unlike
                ' the Abort from F3.
                Me.Close()
                GC.Collect()
        End Select

    End Sub

    Private Sub txtDescripcion_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                BuscarProducto()
        End Select
    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                BuscarProducto()
        End Select
    End Sub

    Private Sub dgvProducto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProducto.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                Seleccionar()
        End Select
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Returning True stops the grid's own Enter handling and sends a space keystroke in its
        ' place.
        If Me.dgvProducto.Focused Then
            If keyData = Keys.Enter Then
                SendKeys.Send(" ")
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub frmProductoBusqueda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtDescripcion.Focus()
    End Sub

    Private Sub frmProductoBusqueda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtDescripcion.Text = ""
        ' This assumes the grid is bound to a DataTable; any other source type makes the cast
        ' throw.
        If Not dgvProducto.DataSource Is Nothing Then DirectCast(dgvProducto.DataSource, DataTable).Clear()
        BuscarProducto()
    End Sub

    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub
End Class
