''' <summary>
''' Registro fiscal (CFDI folio) complement. _CadenaOriginal holds "version|folio" once the dialog
''' is accepted.
''' </summary>
Public Class frmFolio
    ''' <summary>
    ''' Nothing until OK succeeds; Cancel does not touch it.
    ''' </summary>
    Dim strcadenaOriginal As String

    Public ReadOnly Property _CadenaOriginal() As String
        Get
            Return strcadenaOriginal
        End Get
    End Property

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If txtFolio.Text.Trim = "" Then
            MessageBoxes.Show("El folio no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' The version is fixed and the folio trimmed, so " 123 " becomes "1.0|123".
        strcadenaOriginal = "1.0|" & txtFolio.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
