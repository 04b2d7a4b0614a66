' Designer-side part of a MetroForm settings window: it declares the controls laid out on the
' form, releases them on disposal, exposes one public string array and binds two exports of the
' native QRCodeLib.dll. The controls cover path text boxes with browse and load buttons, a list
' box, printer and ticket-or-paper choices, several option check boxes, three action buttons on a
' tab, and labels with a timer and a restart button.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own resources are still released.
        Try
            ' components stays Nothing unless non-visual components were registered in it; the
            ' disposing flag skips managed cleanup when called from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach through Handles
    ''' clauses; assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtRutaNuevoRespaldo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents rdbCargarRespaldo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rdbRutaCargarRespaldo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lbxRespaldos As System.Windows.Forms.ListBox
    Friend WithEvents btnRutaCargarRespaldo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtRutaCargarRespaldo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnCargarRespaldo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chbAutenticacion As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbTicket As System.Windows.Forms.RadioButton
    Friend WithEvents rbPapel As System.Windows.Forms.RadioButton
    Friend WithEvents chbAutoImprimir As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cbxImpresora As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbAutoGenerarPDF As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbAutoEnviarCorreo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chbTicketViejo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents btnRepararBD As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnProbarConexion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnActualizar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabHerramientas As DevComponents.DotNetBar.TabItem
    Friend WithEvents lblDescrHerramientas As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblHerramientas As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitClicks As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblClicks As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitSeg As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblSegundos As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblInstrucciones As DevComponents.DotNetBar.LabelX
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnRestart As System.Windows.Forms.Button
    Friend WithEvents lblRecord As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbTotalesEditablesConst As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbMostrarOrdenCompra As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Public so other code can set or read it; it holds Nothing until assigned.
    ''' </summary>
    Public mostrarImpsLocs As String()

    ''' <summary>
    ''' A Declare without a charset modifier marshals strings as ANSI; the DLL is loaded on the
    ''' first call, which fails if it cannot be found.
    ''' </summary>
    Private Declare Function QRCodeLibVer Lib "QRCodeLib.dll" Alias "QRCodeLibVer" () As String

    ''' <summary>
    ''' A DllImport method must have an empty body; calls go to the FastQRCode export with both
    ''' strings passed as ANSI by default.
    ''' </summary>
    <DllImport("QRCodeLib.dll", EntryPoint:="FastQRCode")> _
    Private Shared Sub FastQRCode(ByVal Texto As String, ByVal FileName As String)
    End Sub

End Class
