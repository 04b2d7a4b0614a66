''' <summary>
''' Dialog that stores a supplier read from an incoming XML (clsEntradas). The caller fills the
''' fields; Guardar inserts the supplier with clsProveedor and returns OK with IDProveedor set.
''' </summary>
Public Class frmProveedorNuevo

    ''' <summary>
    ''' prv_ID of the stored supplier, empty until Guardar succeeds.
    ''' </summary>
    Public Property IDProveedor As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim cliente As New clsCliente
        cliente.colocar_condicion_pago(cbxMetodoPago)
        cliente.Dispose()
        GC.Collect()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim condicion As Integer = 1
        If cbxMetodoPago.SelectedValue IsNot Nothing Then condicion = CInt(cbxMetodoPago.SelectedValue)
        If txtRFC.Text.Trim.Length < 12 Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtRFC.Focus()
        ElseIf txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre del proveedor no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNombre.Focus()
        Else
            Dim proveedor As New clsProveedor
            proveedor.EmpresaID = My.Settings.EmpresaID.ToString
            Dim strID As String = proveedor.insertar_proveedor(txtRFC.Text.Trim, txtNombre.Text.Trim, txtCalle.Text, txtNoExt.Text, txtNoInt.Text, "",
                                                               cbxColonia.Text, cbxLocalidad.Text, cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text,
                                                               "", "", "", "", condicion)
            If proveedor.mensajeDeError = "" Then
                IDProveedor = strID
                txtCodigoProveedor.Text = proveedor.codigoProveedor
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBoxes.Show("Hubo un error al guardar el proveedor" & vbNewLine & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            proveedor.Dispose()
            GC.Collect()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
