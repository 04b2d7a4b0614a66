Namespace MetroBill
Partial Class FacturaControl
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
    Friend WithEvents lblTasalIVA As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTasaISRRetenido As DevComponents.DotNetBar.LabelX
    Private WithEvents txtIEPS As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTasaIEPS As DevComponents.DotNetBar.LabelX
    Private WithEvents txtIVA As DevComponents.DotNetBar.LabelX
    Private WithEvents txtISRRetenido As DevComponents.DotNetBar.LabelX
    Private WithEvents txtIVARetenido As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnVistaPreeliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents StateBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents lblEstatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents pbFactura As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents btnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCorreoCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFCCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbImprimir As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbPapel As System.Windows.Forms.RadioButton
    Friend WithEvents rbTicket As System.Windows.Forms.RadioButton
    Friend WithEvents cbxImpresora As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnPago As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDescuento As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chbEnviarCorreo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbIVARet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblTasaIVARet As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNota As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAgregarPropina As DevComponents.DotNetBar.ButtonX
    Private WithEvents lblPropinas As DevComponents.DotNetBar.LabelX
    Private WithEvents txtPropinas As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewButtonXColumn2 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewButtonXColumn3 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents rmiISH As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents rmi5Mill As DevComponents.DotNetBar.RadialMenuItem
End Class
End Namespace
