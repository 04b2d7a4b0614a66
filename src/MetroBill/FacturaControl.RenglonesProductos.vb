Namespace MetroBill
Partial Public Class FacturaControl

    ''' <summary>
    ''' Adding or removing product lines recalculates the invoice totals and renumbers the lines.
    ''' </summary>
    Private Sub dgvProductos_RowsAddedRemoved(sender As Object, e As System.EventArgs) Handles dgvProductos.RowsAdded, dgvProductos.RowsRemoved
        ' The grid also empties while the panel is being disposed; there is nothing to total then.
        If Disposing OrElse IsDisposed Then Return
        CalculoTotales()
        coloca_numeros()
    End Sub

End Class
End Namespace
