' Declares the FacturaControl33 UserControl: the controls it shows, its grid columns, references
' to helper forms, its working state and counters, and a shared Win32 SendMessage entry point.
' Because the class is Partial, every one of these fields is visible to every part of the class.
' The WithEvents fields can have their events wired with Handles clauses anywhere in the class.
' Dispose releases the designer's component container first and then passes control to the base
' UserControl teardown.
Imports RVCFDI.RVCFDI
Imports RVCFDI.CFDI_3._3.CComplemento
Imports RVCFDI.CFDI_3._3.CComplemento.CGRID
Imports RVCFDI.CFDI_3._3
Imports MetroBill.MisUtilidades
Imports RVCFDI.Utilidades
Imports System.Runtime.InteropServices

Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so components is only touched when it exists. When disposing is
        ' False (the finalizer path), managed objects are left alone because they may already have
        ' been collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components existed, so the control's window handle and
        ' child controls are always released. It comes after the container is cleared, so
        ' contained components go before the control itself.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These six fields lack WithEvents, so Handles clauses cannot target them; any event on them
    ''' must be attached with AddHandler.
    ''' </summary>
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private lblNuevoCFDI As DevComponents.DotNetBar.LabelX
    Private txtSubtotal As DevComponents.DotNetBar.LabelX
    Private labelX4 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' WithEvents moves Handles-clause handlers to a new instance automatically whenever this field
    ''' is reassigned, and detaches them from the old one.
    ''' </summary>
    Private WithEvents dgvProductos As DevComponents.DotNetBar.Controls.DataGridViewX
    Private WithEvents supTotales As DevComponents.DotNetBar.SuperTabControl
    Private WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents tabTotales As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents tabImpuestos As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents lblTasalIVA As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTasaISRRetenido As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTasaIEPS As DevComponents.DotNetBar.LabelX
    Private WithEvents btnVistaPreeliminar As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The status bar hosts lblEstatus and pbFactura as bar items rather than as standalone
    ''' controls.
    ''' </summary>
    Private WithEvents StateBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Private WithEvents lblEstatus As DevComponents.DotNetBar.LabelItem
    Private WithEvents pbFactura As DevComponents.DotNetBar.ProgressBarItem
    Private WithEvents btnCliente As DevComponents.DotNetBar.ButtonX
    Private WithEvents txtCorreoCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNombreCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRFCCliente As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Radio buttons that share a parent container are kept mutually exclusive by Windows Forms, so
    ''' checking one clears the other.
    ''' </summary>
    Private WithEvents rbPapel As System.Windows.Forms.RadioButton
    Private WithEvents rbTicket As System.Windows.Forms.RadioButton
    Private WithEvents cbxImpresora As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents chbIVARet As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents lblTasaIVARet As DevComponents.DotNetBar.LabelX
    Private WithEvents lblNota As DevComponents.DotNetBar.LabelX
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents btnAgregarPropina As DevComponents.DotNetBar.ButtonX
    Private WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents DataGridViewButtonXColumn2 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents DataGridViewButtonXColumn3 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents rmiISH As DevComponents.DotNetBar.RadialMenuItem
    Private WithEvents rmi5Mill As DevComponents.DotNetBar.RadialMenuItem
    Private WithEvents rmiCedular As DevComponents.DotNetBar.RadialMenuItem
    Private WithEvents stiImpLocales As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents dgvImpuestosLocales As DevComponents.DotNetBar.Controls.DataGridViewX
    Private WithEvents tabImpLocales As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents DataGridViewButtonXColumn4 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents chbIEPS As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents chbISRRet As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents lblTotalRetencionesLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents lbltotalTrasladosLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Private WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Private WithEvents btnCIEDU As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnComplementos As DevComponents.DotNetBar.ButtonX
    Private WithEvents chbGenerarPDF As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents btnADO As DevComponents.DotNetBar.ButtonX
    Private WithEvents chbIVA As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents loc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells in an image column show an image rather than editable text; a click on them is
    ''' reported through the grid's cell click events.
    ''' </summary>
    Private WithEvents quitarImpLoc As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents loc_nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents loc_tasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents loc_tipoimpuestoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ric_importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Private WithEvents txtCodigoCliente As DevComponents.DotNetBar.TextBoxItem
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtObservacion As System.Windows.Forms.RichTextBox
    Private WithEvents lblFolios1 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblFoliosResumen1 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Holding each column as a field lets code reach a column by object, through its Index or
    ''' Name, so lookups keep working if columns are reordered in the designer.
    ''' </summary>
    Private WithEvents ColNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColumnBuscar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents ColumnEliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents ColumnAgregar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Private WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In a combo-box column, a cell value that matches none of the column's items makes the grid
    ''' raise DataError when the cell is displayed.
    ''' </summary>
    Private WithEvents ColUnidad As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents ColDias As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column uses the DotNetBar check-box type, while ColIncluyeIEDU uses the standard
    ''' DataGridViewCheckBoxColumn; both hold check-state values in their cells.
    ''' </summary>
    Private WithEvents ColIvaExento As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Private WithEvents ColTasaIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColImporteIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColTasaIEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColImporteIEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColTasaIVARet As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColImporteIVARet As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents colTasaISH As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents colImporteISH As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColIEDU As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ColIncluyeIEDU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents chbSucursal As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents dtpHora As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Private WithEvents cbxSucursales As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents lblHora As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents cbxSerie As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtOrdComp As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Private WithEvents lblOrdComp As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNoProv As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents cbxTipoDeComprobante As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents lblNoProv As DevComponents.DotNetBar.LabelX
    Private WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The Text of a plain TextBox is a String, so any amount typed here must be parsed before it
    ''' is used in arithmetic.
    ''' </summary>
    Private WithEvents txtPropina As System.Windows.Forms.TextBox

#Region "Variables"

    ''' <summary>
    ''' Each form reference is Nothing until assigned. A form that has been closed and disposed
    ''' stays referenced here until the field is replaced or cleared.
    ''' </summary>
    Private _frmCliente As frmClienteNuevo
    Private _frmPago As frmCFDPago
    Private _frmDescuento As frmDescuento
    Private _frmDonatarias As frmCFDIDonatarias
    ''' <summary>
    ''' Boolean fields start as False, so each of these flags is off until code sets it.
    ''' </summary>
    Private _estaImportandoXML As Boolean
    Private _estaVisibleDias As Boolean

    Private _esCFDIsinTimbrar As Boolean

    Private _strAddendas As String

    ''' <summary>
    ''' The rates are held as text and start as Nothing. Any calculation must convert them to a
    ''' number first, and must handle Nothing and non-numeric text.
    ''' </summary>
    Private _tasaIVA As String

    Private _tasaIVARet As String
    Private _tasaISRRet As String
    Private _tasaIEPS As String
    Private _tasaISH As String

    Private _verIsrRetenido As Boolean
    Private _verIvaRetenido As Boolean

    ''' <summary>
    ''' The array is declared without a size, so it is Nothing until assigned. Code reading it must
    ''' check for Nothing before using Length or an index.
    ''' </summary>
    Private _mostrarImpLocs() As String

    ''' <summary>
    ''' A CurrencyManager tracks the current position in a bound list and raises PositionChanged and
    ''' CurrentChanged as that position moves.
    ''' </summary>
    Private myCurrencyManager As CurrencyManager

    ''' <summary>
    ''' These counters are Public fields, so any code holding the control can read or overwrite them
    ''' directly, with no validation. Their values are limited to the Integer range.
    ''' </summary>
    Public _intEmitidos As Integer
    Public _intDisponibles As Integer
    Public _intContratados As Integer
    Public _intCancelados As Integer
#End Region

    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' The runtime supplies the body of this method by calling SendMessage in user32.dll.
    ''' CharSet.Auto picks the Unicode variant on current Windows. SetLastError lets
    ''' Marshal.GetLastWin32Error read the error code right after the call. Being Shared, the method
    ''' can be called without an instance of the control.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

End Class
End Namespace
