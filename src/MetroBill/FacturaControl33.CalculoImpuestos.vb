' Keeps the product grid's tax columns and totals in step with whether IVA and IEPS apply, and
' turns the grid's per-line taxes into the tax data of a GeneraCFDI. VerIEPS and VerIVA set a
' column's default rate, recompute each row with CalculoLinea, then recompute totals with
' CalculoTotales. Calcular_Impuesto collects per-row entries and ISR withholding into a
' clsEvlaFen, then feeds federal totals, withholdings and transfers from its table to the
' generator.
Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    Private Sub VerIEPS(ByVal esVisible As Boolean)
        If esVisible Then
            ColTasaIEPS.DefaultCellStyle.NullValue = _tasaIEPS
        Else
            ' With the tax off, empty rate cells display "0" instead of the configured rate.
            ColTasaIEPS.DefaultCellStyle.NullValue = "0"
        End If

        ColTasaIEPS.Visible = esVisible

        For r As Integer = 0 To dgvProductos.Rows.Count - 1
            ' The line is recalculated first, so the zero written next overrides whatever importe
            ' CalculoLinea stored.
            CalculoLinea(r)
            If Not esVisible Then _
                dgvProductos.Rows(r).Cells("ColImporteIEPS").Value = 0
        Next

        ' Totals run once, after every row holds its final amounts.
        CalculoTotales()
    End Sub

    Private Sub VerIVA(ByVal esVisible As Boolean)
        If esVisible Then
            ColTasaIVA.DefaultCellStyle.NullValue = _tasaIVA
            chbIVA.Text = "Suma IVA"
        Else
            ColTasaIVA.DefaultCellStyle.NullValue = "0"
            chbIVA.Text = "Exento de IVA"
        End If

        ColTasaIVA.Visible = esVisible
        ColImporteIVA.Visible = esVisible

        For r As Integer = 0 To dgvProductos.Rows.Count - 1
            CalculoLinea(r)
            If Not esVisible Then _
                dgvProductos.Rows(r).Cells("ColImporteIVA").Value = 0
        Next

        CalculoTotales()
    End Sub

    Public Function Calcular_Impuesto(ByVal obj As RVCFDI.GeneraCFDI) As clsEvlaFen
        Dim doc = New clsEvlaFen
        For r As Integer = 0 To dgvProductos.RowCount - 1
            Dim fila As DataGridViewRow = dgvProductos.Rows(r)
            If Not fila.IsNewRow Then
                ' Rows whose IVA rate cell is read-only contribute no IVA transfer.
                If ColTasaIVA.Visible And Not fila.Cells("ColTasaIVA").ReadOnly Then _
                    doc.agregar_impuesto_lineal("IVA", 1, fila.Cells("ColTasaIVA").FormattedValue, fila.Cells("ColImporteIVA").FormattedValue)

                If ColTasaIEPS.Visible Then _
                    doc.agregar_impuesto_lineal("IEPS", 1, fila.Cells("ColTasaIEPS").FormattedValue, fila.Cells("ColImporteIEPS").FormattedValue)

                ' Type 2 marks a withholding, so IVA appears twice, as transfer and as
                ' withholding.
                If ColTasaIVARet.Visible Then _
                    doc.agregar_impuesto_lineal("IVA", 2, fila.Cells("ColTasaIVARet").FormattedValue, fila.Cells("ColImporteIVARet").FormattedValue)
            End If
            fila = Nothing
        Next
        ' ISR withholding needs both a positive amount and the checkbox; its rate comes from the
        ' label with "%:" stripped.
        If txtISRRetenido.Text > 0 And chbISRRet.Checked Then _
            doc.agregar_impuesto_lineal("ISR", 2, lblTasaISRRetenido.Text.Replace("%:", ""), txtISRRetenido.Text)

        Dim importes = doc._dtImpuestos
        obj.agregarImpuestos(txtRetencionesFederales.Text, txtTrasladosFederales.Text)

        ' Two passes, so every withholding reaches the generator before any transfer.
        For r As Integer = 0 To importes.Rows.Count - 1
            Dim dr As DataRow = importes.Rows(r)
            If dr("tipo").ToString = "2" Then
                'Retencion
                obj.agregarRetencion(dr("impuesto").ToString, dr("importe"))
            End If
            dr = Nothing
        Next

        For r As Integer = 0 To importes.Rows.Count - 1
            Dim dr As DataRow = importes.Rows(r)
            If dr("tipo").ToString = "1" Then
                'traslado
                obj.agregarTraslado(dr("impuesto").ToString, dr("tasa"), dr("importe"))
            End If
            dr = Nothing
        Next

        Return doc
    End Function

End Class

End Namespace
