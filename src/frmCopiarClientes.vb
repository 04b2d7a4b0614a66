''' <summary>
''' Fills cbxEmpresa with companies through clsEmpresas when the form is built, then reports the
''' user's choice through DialogResult: OK from btnAceptar, Cancel from btnCerrar.
''' </summary>
Public Class frmCopiarClientes

    Public _correo As String
    Public clave As String
    Public _sha1 As String

    Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Add cualquier inicialización después de la llamada a InitializeComponent().
        Using empresas As New clsEmpresas

            empresas.colocar_empresas(cbxEmpresa)
        End Using
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        ' When the form is shown with ShowDialog, setting DialogResult closes it, so no Close call
        ' is needed here.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCopiarClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
