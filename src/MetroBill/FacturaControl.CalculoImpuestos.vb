' Toggles the IEPS and IVA columns of the product grid and turns the grid's per-line taxes into
' tax entries for the CFDI generator. VerIEPS and VerIVA set a column's default rate, show or hide
' it, rerun CalculoLinea on every row, zero the hidden amount, then refresh totals.
' Calcular_Impuesto gathers visible line taxes and withheld ISR into a clsEvlaFen, then feeds
' federal totals, retentions and transfers to GeneraCFDI in that order.
Imports ContabilidadElectronica
Namespace MetroBill
Partial Public Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub VerIEPS(ByVal esVisible As Boolean)
        If esVisible Then
            ' NullValue is what an empty rate cell shows and formats to, so rows without their own
            ' rate pick up the default.
            ColTasaIEPS.DefaultCellStyle.NullValue = _tasaIEPS
        Else
            ColTasaIEPS.DefaultCellStyle.NullValue = "0"
        End If
        ColTasaIEPS.Visible = esVisible
        For i As Integer = 0 To dgvProductos.Rows.Count - 1
            CalculoLinea(i)
            ' The amount is zeroed after CalculoLinea, so this zero overrides whatever the line
            ' calculation wrote.
            If Not esVisible Then
                dgvProductos.Rows(i).Cells("ColImporteIEPS").Value = 0
            End If
        Next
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
        For i As Integer = 0 To dgvProductos.Rows.Count - 1
            CalculoLinea(i)
            If Not esVisible Then
                dgvProductos.Rows(i).Cells("ColImporteIVA").Value = 0
            End If
        Next
        CalculoTotales()
    End Sub
    Public Function Calcular_Impuesto(ByVal obj As RVCFDI.GeneraCFDI) As clsEvlaFen
        Dim objFactura As New clsEvlaFen
        For r As Integer = 0 To dgvProductos.RowCount - 1
            Dim dr As DataGridViewRow = dgvProductos.Rows(r)
            If Not dr.IsNewRow Then
                ' Read-only IVA rate cells are skipped even when the column is visible.
                If ColTasaIVA.Visible And dr.Cells("ColTasaIVA").ReadOnly = False Then
                    ' Type 1 marks a transfer and 2 a retention, matching the tipo checks in the
                    ' loops below.
                    objFactura.agregar_impuesto_lineal("IVA", 1, CDbl(dr.Cells("ColTasaIVA").FormattedValue), CDbl(dr.Cells("ColImporteIVA").FormattedValue))
                End If
                If ColTasaIEPS.Visible = True Then
                    objFactura.agregar_impuesto_lineal("IEPS", 1, CDbl(dr.Cells("ColTasaIEPS").FormattedValue), CDbl(dr.Cells("ColImporteIEPS").FormattedValue))
                End If
                If ColTasaIVARet.Visible = True Then
                    objFactura.agregar_impuesto_lineal("IVA", 2, CDbl(dr.Cells("ColTasaIVARet").FormattedValue), CDbl(dr.Cells("ColImporteIVARet").FormattedValue))
                End If
            End If
        Next
        ' CDbl throws if the text is not numeric.
        If CDbl(txtISRRetenido.Text) > 0 And chbISRRet.Checked = True Then
            ' The label suffix is stripped, so "10%:" becomes "10".
            objFactura.agregar_impuesto_lineal("ISR", 2, CDbl(lblTasaISRRetenido.Text.Replace("%:", "")), CDbl(txtISRRetenido.Text))
        End If
        Dim dt As DataTable = objFactura._dtImpuestos
        ' Federal totals are registered before any individual retention or transfer.
        obj.agregarImpuestos(CDbl(txtRetencionesFederales.Text), CDbl(txtTrasladosFederales.Text))
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(i)
            If dr("tipo").ToString() = "2" Then
                ' Retentions are passed without their rate, unlike transfers.
                obj.agregarRetencion(dr("impuesto").ToString(), CDbl(dr("importe")))
            End If
        Next

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(i)
            If dr("tipo").ToString() = "1" Then
                obj.agregarTraslado(dr("impuesto").ToString(), CDbl(dr("tasa")), CDbl(dr("importe")))
            End If
        Next

        Return objFactura
    End Function
End Class
End Namespace
