Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Friend WithEvents lblAvanzadas As DevComponents.DotNetBar.LabelX
    Friend WithEvents BubbleButton2 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton3 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton4 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton5 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton1 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents lblRegresar As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtNombreCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbNombreCliente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRFCCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbRFCCliente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCorreoCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCorreoCliente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCodigoCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCodigoCliente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtPrecioMaximo As DevComponents.Editors.DoubleInput
    Friend WithEvents txtPrecioMinimo As DevComponents.Editors.DoubleInput
    Friend WithEvents txtCodigoProducto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCodigoProducto As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbMaximo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbMinimo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtDescripcionProducto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbDescripcionProducto As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtNumeroEmpleado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbNumeroEmpleado As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCURPEmpleado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbCURP As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtNombreEmpleado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbNombreEmpleado As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRFCEmpleado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbRFCEmpleado As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BubbleBarClientes As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab3 As DevComponents.DotNetBar.BubbleBarTab
    Private WithEvents bbClienteNuevo As DevComponents.DotNetBar.BubbleButton
End Class
End Namespace
