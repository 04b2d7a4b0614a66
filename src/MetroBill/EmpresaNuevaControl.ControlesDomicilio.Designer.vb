Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblLocalidad As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblColonia As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblMunicipio As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblEstado As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPais As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblReferencia As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCP As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNoInterior As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNoExterior As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCalle As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxLocalidad As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxColonia As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxMunicipio As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxEstado As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtPais As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtReferencia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCP As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNoInt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNoExt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCalle As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblLlavePrivada As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnELlave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtArchivoLlavePrivada As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents rbpPagare As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents tabPagare As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents lblRegimen As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxRegimen As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnAgregarRegimen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnQuitarRegimen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblPagare As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvRegimen As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents txtCorreoElectronico As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblCorreoElectronico As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSlogan As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblSlogan As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblResultadoAutenticacion As DevComponents.DotNetBar.LabelX
    Friend WithEvents rbpAlmacenamiento As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents btnLogo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtArchivoLogo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnEPDF As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaPDF As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblCarpetaPDF As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnEXML As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaXML As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblCarpetaXML As DevComponents.DotNetBar.LabelX
    Friend WithEvents tabAlmacenamiento As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents btnEPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaPagos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblCarpetaPagos As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRFCCertidicado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRegistroPatronal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblRegistroPatronal As DevComponents.DotNetBar.LabelX
    Friend WithEvents pibLogo As System.Windows.Forms.PictureBox
    Friend WithEvents rbpSerie As DevComponents.DotNetBar.RibbonPanel
End Class
End Namespace
