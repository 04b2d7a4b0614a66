Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Friend WithEvents dgvProveedor As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents dgvProductos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents stmPrincipal As DevComponents.DotNetBar.StyleManager
    Friend WithEvents AcuseButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MetroTabPanel1 As DevComponents.DotNetBar.Metro.MetroTabPanel
    Private WithEvents tabEntradas As DevComponents.DotNetBar.Metro.MetroTabItem
    Friend WithEvents dgvComprobantesEnt As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents editInvoiceButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chbSerie As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BubbleBarFacturas As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab1 As DevComponents.DotNetBar.BubbleBarTab
    Private WithEvents bbFacturaNueva As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaBusqueda As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaEditar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaImprimir As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaExportarPDF As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaEnviarCorreo As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaGenerarXML As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaTimbrar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaCancelar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents lbl1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lbl2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lbl3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lbl4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem7 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents dgvComprobantes As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents payArchiveButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ofdArchivoPago As System.Windows.Forms.OpenFileDialog
    Friend WithEvents showPayButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblFolios As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblFoliosResumen As DevComponents.DotNetBar.LabelItem
    Friend WithEvents pgbFolios As System.Windows.Forms.ProgressBar
    Friend WithEvents lblEsp1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents MetroTabPanel2 As DevComponents.DotNetBar.Metro.MetroTabPanel
    Public WithEvents toolBarEmpleados As DevComponents.DotNetBar.Metro.MetroToolbar
    Private WithEvents agregarEmpleadoButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents dgvEmpleados As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents tabEmpleados As DevComponents.DotNetBar.Metro.MetroTabItem
    Private WithEvents bloquearEmpleadoButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buscarEmpleadoButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents editarEmpeadoButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BubbleBarTab2 As DevComponents.DotNetBar.BubbleBarTab
End Class
End Namespace
