' Declares the designer-side half of a user control: its child controls and grid columns as
' WithEvents fields, a components container that Dispose releases, and private state for a
' frmDestinatarioBusqueda dialog, two Double rates and a MetroBillCommands object. Event handlers
' elsewhere in the class can bind to these controls through Handles clauses because the fields are
' declared WithEvents.
Imports System.Data
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base class cleanup run even if disposing the components
        ' container throws.
        Try
            ' Components are released only when disposing is True. The container can be Nothing,
            ' so it is checked first to avoid a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal must run on every path, including when disposing is False, so the
            ' control's own resources are always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields rewire their Handles subscriptions whenever the field is reassigned.
    ''' Replacing a control instance therefore moves its event handlers to the new object.
    ''' </summary>
    Friend WithEvents btnVistaPreeliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCorreo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtDireccion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDestino As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Several DataGridViewButtonXColumn fields are declared here. Each one is a separate column
    ''' object, so a column cannot be reused across two grids.
    ''' </summary>
    Friend WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewButtonXColumn2 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnEliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColConcepto As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewButtonXColumn3 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Embalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contenido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Peso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents M3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pesto_Estimado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetroStatusBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents lblEstatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents pbFactura As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents chbImprimir As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnDestinatario As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbxSucursales As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbSucursal As DevComponents.DotNetBar.Controls.CheckBoxX

#Region "Campos"

    'Formularios dependientes
    Private _dialogoBusquedaDestinatario As frmDestinatarioBusqueda

    'Valor del IVA
    Private _tasaIva As Double
    ''' <summary>
    ''' Both rates are Doubles that start at 0 until assigned. Any calculation run before they are
    ''' set therefore yields zero tax.
    ''' </summary>
    Private _tasaIvaRet As Double

    'Data tables de la empresa para usar a lo largo del formulario
    Private _Commands As MetroBill.MetroBillCommands

#End Region

End Class
