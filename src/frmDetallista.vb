''' <summary>
''' Detallista (Liverpool) complement. CadenaOriginal holds, once accepted,
''' "tipoDocumento||pedido|fechaPedido|remision|fechaRemision|glnComprador|contactoCompras|glnProveedor|numeroProveedor";
''' the second field is not used by the invoice panels.
''' </summary>
Public Class frmDetallista
    ''' <summary>
    ''' Stays Nothing until the dialog is accepted; Cancel leaves it unchanged, so it keeps Nothing
    ''' or the string built by an earlier OK.
    ''' </summary>
    Dim strcadenaOriginal As String

    Public ReadOnly Property CadenaOriginal() As String
        Get
            Return strcadenaOriginal
        End Get
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        cbxTipoDocumento.Items.AddRange(New Object() {"INVOICE", "DEBIT_NOTE", "CREDIT_NOTE", "LEASE_RECEIPT", "HONORARY_RECEIPT", "PARTIAL_INVOICE", "TRANSPORT_DOCUMENT", "AUTO_INVOICE"})
        ' Selecting the first entry makes INVOICE the default, so the first field of the string
        ' always has a value.
        cbxTipoDocumento.SelectedIndex = 0
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The contact for purchases is not checked, so it may go out as an empty field, and both
        ' dates always have a value from their pickers.
        If txtNumeroPedido.Text.Trim = "" Or txtNumeroRemision.Text.Trim = "" Or txtGLNComprador.Text.Trim = "" Or txtGLNProveedor.Text.Trim = "" Or txtNumeroProveedor.Text.Trim = "" Then
            MessageBoxes.Show("Los campos marcados con un asterisco (*) son obligatorios", "Datos incompletos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' The blank second element gives the double bar, and dates use yyyy-MM-dd whatever the
        ' culture, so with the defaults and order P1 the string starts "INVOICE||P1|".
        strcadenaOriginal = String.Join("|", New String() {cbxTipoDocumento.Text, "", txtNumeroPedido.Text.Trim, dtpFechaPedido.Value.ToString("yyyy-MM-dd"),
                                                            txtNumeroRemision.Text.Trim, dtpFechaRemision.Value.ToString("yyyy-MM-dd"), txtGLNComprador.Text.Trim,
                                                            txtContactoCompras.Text.Trim, txtGLNProveedor.Text.Trim, txtNumeroProveedor.Text.Trim})
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
