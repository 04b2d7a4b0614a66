Namespace MetroBill
Partial Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents gbxGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents cbxSerie As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dtpHora As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblHora As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxImpresora As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCorreoCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRFCCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnObra As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbxCalculo As System.Windows.Forms.GroupBox
    Friend WithEvents txtEstimacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lbTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTotal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnPago As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnVistaPreeliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pbFactura As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents chbImprimir As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTotalObra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNoObra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreObra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbEstimacionConIVA As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblExtimacionConIVA As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbEstimacion As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents stcConstructores As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents txtTotalDeducciones As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvDeducciones As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents txtAmortizacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents stiDeducciones As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents stiOtrosGastos As DevComponents.DotNetBar.SuperTabItem


End Class
End Namespace
