Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class frmPrincipal

#Region "Entradas"

    ''' <summary>
    ''' "Nueva factura de entrada" opens FacturaEntradaControl through its command, as the other
    ''' "Nuevo" bubble buttons do. The guard is the command's Enabled, not the button's:
    ''' NewInvoiceExecutedEnt and CloseInvoiceDialogEnt switch only the command.
    ''' </summary>
    Private Sub bbEntradasNueva_Click(sender As Object, e As ClickEventArgs) Handles bbEntradasNueva.Click
        If _Commands.InvoiceCommandsEnt.[New].Enabled Then
            _Commands.InvoiceCommandsEnt.[New].Execute()
        End If
    End Sub

#End Region

End Class
End Namespace
