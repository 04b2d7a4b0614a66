Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetodoDePago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTATUS As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents XML As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clasificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pago As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Friend WithEvents archivoPago As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents bbFacturaAcuse As DevComponents.DotNetBar.BubbleButton

    Friend WithEvents bbFacturaCorroborarCFDI As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtCodigoProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCodigoProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCorreoProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCorreoProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtNombreProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbNombreProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRFCProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbRFCProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BubbleBar1 As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab11 As DevComponents.DotNetBar.BubbleBarTab
    Private WithEvents bbProveedorNuevo As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProveedorBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton17 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProveedorExportarExcel As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProveedorImportarExcel As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProveedorEditar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProveedorBloquear As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab12 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleBar2 As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab13 As DevComponents.DotNetBar.BubbleBarTab
    Private WithEvents bbEntradasNueva As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton18 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasVisualizar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasImprimir As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasExportarPDF As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasGenerarXML As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasEnviarCorreo As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEntradasEliminar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab14 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton28 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton29 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton30 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton31 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxSerieEnt As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbSerieEnt As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCorreoEnt As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
