Namespace MetroBill
Partial Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents dgvProductos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents supTotales As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabTotales As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabImpuestos As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTotal As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtDescuento As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTotalImpuestos As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtSubtotalNeto As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblIVA As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblISRRetenido As DevComponents.DotNetBar.LabelX
    Private WithEvents txtIEPS As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblIEPS As DevComponents.DotNetBar.LabelX
    Private WithEvents txtImpuestos As DevComponents.DotNetBar.LabelX
    Friend WithEvents nuISRRetenido As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblIVARetenido As DevComponents.DotNetBar.LabelX
    Friend WithEvents nuIVAretenido As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtISRRetenido As DevComponents.DotNetBar.LabelX
    Private WithEvents txtIVARetenido As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnVistaPreeliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents MetroStatusBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents lblEstatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents pbFactura As DevComponents.DotNetBar.ProgressBarItem

    Friend WithEvents btnProveedor As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCorreoProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFCProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpHora As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblHora As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnPago As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDescuento As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel


    Friend WithEvents ColumnBuscar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnEliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCRIPCION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VALOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BASE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUBTOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TASA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPUESTOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTEIEPS As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
