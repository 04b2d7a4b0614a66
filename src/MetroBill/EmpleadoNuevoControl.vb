' A partial Windows Forms user control that declares designer-managed fields for a data-entry form
' (a panel, save and cancel buttons, combo boxes, labels and a tooltip) and private members for a
' payment method, an account value and a command object. Its Dispose override frees the designer's
' component container before handing off to the base class.
Imports MetroBill.MetroBillLogic
Imports DevComponents.Editors
Imports MetroBill.MetroBillControls
Imports MetroBill.XMLs
Imports RVSDK.SAT
Imports DevComponents.DotNetBar


Namespace MetroBill
Partial Public Class EmpleadoNuevoControl
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three are Private without WithEvents, so Handles clauses cannot bind to them and any
    ''' handlers must be attached with AddHandler.
    ''' </summary>
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ComboItem42 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem43 As DevComponents.Editors.ComboItem
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxSindicalizado As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxEntidadFed As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX43 As DevComponents.DotNetBar.LabelX

#Region "Miembros"
    Private _intMetodoPago As Integer
    Private _strNumCtaPago As Integer
    Private _Commands As MetroBillCommands
#End Region

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), and is skipped
        ' when the designer never created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base control still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
