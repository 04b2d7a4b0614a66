Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents tabSeries As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents dgvSeries As System.Windows.Forms.DataGridView
    Friend WithEvents rbpSucursales As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents tabSucursales As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents LabelX47 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX46 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX49 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX48 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX52 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX51 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX50 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX53 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPagare As System.Windows.Forms.RichTextBox
    Friend WithEvents stcSucursales As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents tabSucGenerales As DevComponents.DotNetBar.SuperTabControlPanel
    Public WithEvents txtNombreSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX45 As DevComponents.DotNetBar.LabelX
    Friend WithEvents stiGeneralesSuc As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnEliminarSuc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnGuardarSuc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnNuevaSuc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Public WithEvents cbxSucursales As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents txtCorreoSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX56 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtPaginaWebSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX57 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtEsloganSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX55 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtTelefonoSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX54 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tabSucDireccion As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Public WithEvents cbxColoniaSuc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Public WithEvents cbxMunicipioSuc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    Public WithEvents cbxEstadoSuc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX37 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtPaisSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX38 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtNoIntSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX39 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtCalleSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX41 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX42 As DevComponents.DotNetBar.LabelX
    Public WithEvents txtReferenciaSuc As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
