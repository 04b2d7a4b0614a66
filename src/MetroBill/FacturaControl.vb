' Declares the state of a Windows Forms user control: the DevComponents and grid-column controls
' it shows, plus private fields for tax rate text, display flags, dialog references and public
' counters. The container-backed Dispose override frees designer components before the base
' control is released. A user32 SendMessage import lets the class send raw window messages to
' control handles.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.IO.FileInfo
Imports TimbradoRV
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar.Metro
Imports GeneraPDF
Imports System.Data.DataTable
Imports Ionic.Zip
Imports System.Net.Configuration
Imports System.Drawing.Printing
Imports TimbradoMF.Transform
Imports CFDI33
Imports ContabilidadElectronica
Namespace MetroBill
Partial Public Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared Private without WithEvents, so their events cannot be wired with
    ''' Handles clauses and need AddHandler instead.
    ''' </summary>
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private lblNuevoCFDI As DevComponents.DotNetBar.LabelX
    Private txtSubtotal As DevComponents.DotNetBar.LabelX
    Private labelX4 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' WithEvents lets members of this partial class attach handlers to these columns through
    ''' Handles clauses, and Friend exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents ColTasaIEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporteIEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTasaIVARet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporteIVARet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTasaISH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImporteISH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIEDU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIncluyeIEDU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbSucursal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpHora As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents cbxSucursales As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblHora As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxSerie As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtOrdComp As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblOrdComp As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNoProv As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxTipoDeComprobante As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblNoProv As DevComponents.DotNetBar.LabelX
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtPropina As System.Windows.Forms.TextBox

#Region "Declaraciones"
    ''' <summary>
    ''' Dialog references are class fields, so every member of the partial class shares one instance
    ''' of each; they stay Nothing until something assigns them.
    ''' </summary>
    Private _frmCliente As frmClienteNuevo
    Private _frmPago As frmCFDPago
    Private _frmDescuento As frmDescuento
    Private _frmDonatarias As frmCFDIDonatarias
    ''' <summary>
    ''' Dim at class level gives Private fields, and these flags start as False.
    ''' </summary>
    Dim _estaImportandoXML As Boolean
    Dim _estaVisibleDias As Boolean
    Dim _esCFDIsinTimbrar As Boolean
    Private _strAddendas As String
    ''' <summary>
    ''' Rates are kept as text, so any member that computes with them has to parse them into numbers
    ''' first.
    ''' </summary>
    Private _tasaIVA As String
    Private _tasaIVARet As String
    Private _tasaISRRet As String
    Private _tasaIEPS As String
    Private _tasaISH As String
    Dim _verIsrRetenido As Boolean
    Dim _verIvaRetenido As Boolean
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so reading its Length or an element before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim _mostrarImpLocs() As String
    ''' <summary>
    ''' A CurrencyManager keeps the current position of a bound data source in step with the
    ''' controls bound to it.
    ''' </summary>
    Private myCurrencyManager As CurrencyManager
    ''' <summary>
    ''' These counters are Public and start at zero, so code outside the control can read or
    ''' overwrite them directly.
    ''' </summary>
    Public _intEmitidos As Integer
    Public _intDisponibles As Integer
    Public _intContratados As Integer
    Public _intCancelados As Integer

    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' SetLastError:=True lets Marshal.GetLastWin32Error report why a call failed, and CharSet.Auto
    ''' resolves the entry point to the Unicode form on current Windows.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
#End Region

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so managed components are released
        ' there and not from the finalizer; components stays Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run in every case so the control's window handle and child controls
        ' are released too.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
