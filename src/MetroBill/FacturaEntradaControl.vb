' Declares the DotNetBar panel, buttons, labels, text box, combo box with three items, grid
' columns and a MetroBillCommands field for an invoice-entry user control, and disposes its
' designer component container.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, when disposing is True, and
        ' only if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, including when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private txtSubtotal As DevComponents.DotNetBar.LabelX
    Private labelX4 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The WithEvents fields, unlike the Private fields above, can have their events handled
    ''' through Handles clauses elsewhere in the class.
    ''' </summary>
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIEDU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnComplementoIEDU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSerie As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxTipoComprobante As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents itemIngreso As DevComponents.Editors.ComboItem
    Friend WithEvents itemEgreso As DevComponents.Editors.ComboItem
    Friend WithEvents ItemTraslado As DevComponents.Editors.ComboItem
    Friend WithEvents btnLeerXML As DevComponents.DotNetBar.ButtonX

    Private _Commands As MetroBillCommands

End Class


End Namespace
