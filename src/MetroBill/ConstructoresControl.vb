' Declares the designer-side half of a Windows Forms user control. A Dispose override releases the
' designer's component container before the base control cleans up. Fields declare the
' DevComponents DotNetBar panel, buttons, text boxes, labels, check boxes, combo box, rich text
' box and grid columns. A string, a Boolean flag and a MetroBillCommands reference are kept as
' instance state for the class's other members.
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Data.SqlClient
Imports System.Web
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Web.Mail
Imports RVCFDI


Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, when disposing is True, and
        ' only if the container was created, since it stays Nothing when nothing was added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both the disposing and finalizer paths so the UserControl still
        ' releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to these two controls; handlers
    ''' for them would need AddHandler.
    ''' </summary>
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' WithEvents lets methods of this class attach with Handles clauses, and Friend exposes each
    ''' control to the rest of the assembly.
    ''' </summary>
    Friend WithEvents txtTotalOtrosGastos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvOtrosGastos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents ColQuitar As DataGridViewImageColumn
    Friend WithEvents ColID As DataGridViewTextBoxColumn
    Friend WithEvents ColImpuesto As DataGridViewTextBoxColumn
    Friend WithEvents ColTasa As DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColTipoImpuesto As DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColGastos As DataGridViewTextBoxColumn
    Friend WithEvents ColImporteGastos As DataGridViewTextBoxColumn
    Friend WithEvents lbSaldoAPagar As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblSaldoAPagar As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbIVA As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtImporteIVA As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUnidad As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblDeducciones As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbMenosDeducciones As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSubtotal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lbSubtotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbAnticipoSinIVA As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblOtrosGastos As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbOtrosGastos As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxSucursales As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbSucursal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbEnviarCorreoElectronico As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtInformacion As RichTextBox
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents chbAfectaTotal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblmporteEstimacion As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbSubtotalPDF As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbIncluirDedSubtotal As DevComponents.DotNetBar.Controls.CheckBoxX

    'declaracion de los colores, para los controles requeridos

    Dim _ID_obra As String

    Dim _estaLlenando As Boolean
    ''' <summary>
    ''' Reference field that starts as Nothing, so any member reading it must run after it has been
    ''' assigned.
    ''' </summary>
    Private _Commands As MetroBillCommands
End Class

End Namespace
