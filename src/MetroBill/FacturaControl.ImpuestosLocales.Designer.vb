Namespace MetroBill
Partial Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents rmiCedular As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents stiImpLocales As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvImpuestosLocales As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents tabImpLocales As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents lblImpuestosLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTotalImpuestosLocales As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewButtonXColumn4 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents pgbFolios As System.Windows.Forms.ProgressBar
    Friend WithEvents chbIEPS As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbISRRet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblTotalRetencionesLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRetencionesLocales As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbltotalTrasladosLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTrasladosLocales As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRetencionesFederales As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTrasladosFederales As DevComponents.DotNetBar.LabelX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnCIEDU As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnComplementos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chbGenerarPDF As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbPropinasPorcentaje As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnADO As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chbIVA As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents loc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents quitarImpLoc As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents loc_nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents loc_tasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents loc_tipoimpuestoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ric_importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtCodigoCliente As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtObservacion As System.Windows.Forms.RichTextBox
    Friend WithEvents lblFolios1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblFoliosResumen1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ColNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBuscar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnEliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnAgregar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUnidad As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColDias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIvaExento As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Friend WithEvents ColTasaIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporteIVA As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
