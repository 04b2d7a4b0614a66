Namespace MetroBill
Partial Class frmPrincipal

    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private WithEvents metroShell1 As DevComponents.DotNetBar.Metro.MetroShell

    Private WithEvents tabCFDI As DevComponents.DotNetBar.Metro.MetroTabItem

    Private WithEvents tabClientes As DevComponents.DotNetBar.Metro.MetroTabItem

    Friend WithEvents PanelEmpresas As DevComponents.DotNetBar.Metro.MetroTabPanel
    Private WithEvents tabEmpresas As DevComponents.DotNetBar.Metro.MetroTabItem
    Friend WithEvents PanelProveedores As DevComponents.DotNetBar.Metro.MetroTabPanel
    Private WithEvents tabProveedores As DevComponents.DotNetBar.Metro.MetroTabItem
    Friend WithEvents PanelProductos As DevComponents.DotNetBar.Metro.MetroTabPanel
    Friend WithEvents tabProductos As DevComponents.DotNetBar.Metro.MetroTabItem
    Public WithEvents MetroToolbar5 As DevComponents.DotNetBar.Metro.MetroToolbar
    Private WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem13 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents PanelCFDI As DevComponents.DotNetBar.Metro.MetroTabPanel
    Private WithEvents toolbarCFDI As DevComponents.DotNetBar.Metro.MetroToolbar
    Private WithEvents deleteButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents stampButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents newInvoiceButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents printInvoiceButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mailButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents XMLButton As DevComponents.DotNetBar.ButtonItem
    Private WithEvents PDFButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpFechaInicio As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtCliente As DevComponents.DotNetBar.Controls.TextBoxX

    Friend WithEvents chbNombre As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbRFC As DevComponents.DotNetBar.Controls.CheckBoxX

    Private WithEvents findButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cbxSerie As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpFechaFin As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chbRango As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCorreo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxImpresora As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents rbtPapelBond As System.Windows.Forms.RadioButton
    Friend WithEvents rbtTicket As System.Windows.Forms.RadioButton
    Friend WithEvents dgvClientes As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ElementStyle3 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents dgvEmpresa As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
End Namespace
