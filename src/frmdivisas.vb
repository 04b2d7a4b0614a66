''' <summary>
''' Divisas complement: the operation (purchase or sale of currency). _CadenaOrinal holds
''' "version|tipoOperacion" once the dialog is accepted.
''' </summary>
Public Class frmdivisas
    Dim strcadenaOriginal As String

    Public ReadOnly Property _CadenaOrinal() As String
        Get
            Return strcadenaOriginal
        End Get
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        cbxTipoOperacion.Items.AddRange(New Object() {"Compra", "Venta"})
        cbxTipoOperacion.SelectedIndex = 0
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        strcadenaOriginal = "1.0|" & cbxTipoOperacion.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
