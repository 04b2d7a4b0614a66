' Declares the child controls and private state of a Windows Forms user control laid out as a
' DotNetBar ribbon. Its tabs cover general company data, CFDI certificate data, the fiscal
' domicile and a manifest, with save and cancel buttons beside them. Fields marked WithEvents can
' be bound to event handlers through Handles clauses, while the plain Private fields can only be
' wired with AddHandler. The class-level variables at the end hold mutable state for the control,
' and each starts at its type's default value until code assigns it.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Validator
Imports System.Data.OleDb

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms

#Region "Declaracion de propiedades de dotNetBar y propias"
    ''' <summary>
    ''' These three fields lack WithEvents, so a Handles clause cannot name them; their Click events
    ''' must be attached with AddHandler if a handler is needed.
    ''' </summary>
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The ribbon control hosts the RibbonPanel fields below, and selecting a RibbonTabItem brings
    ''' its paired panel to the front.
    ''' </summary>
    Friend WithEvents rbcPestanas As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents rbpEmpresa As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rbpCertificados As DevComponents.DotNetBar.RibbonPanel
    ''' <summary>
    ''' Each tab item here is paired with one RibbonPanel field, for example tabDatosGenerales with
    ''' rbpEmpresa and tabDatosCFDI with rbpCertificados; renaming one side without the other breaks
    ''' that pairing in the designer code.
    ''' </summary>
    Friend WithEvents tabDatosGenerales As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents tabDatosCFDI As DevComponents.DotNetBar.RibbonTabItem
    ''' <summary>
    ''' The label items, item containers and numbered button items are DotNetBar ribbon items; their
    ''' role comes only from the text and containers assigned to them at design time.
    ''' </summary>
    Friend WithEvents labelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents itemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents buttonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents labelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents itemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents buttonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents labelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents itemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents buttonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents labelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents itemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents buttonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem14 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem15 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem18 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem19 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem20 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem21 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem22 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem23 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem24 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents buttonItem25 As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Each text box has a matching label field, for example txtRFC with lblRFC, and the labels
    ''' carry only captions.
    ''' </summary>
    Friend WithEvents lblNombreComercial As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblRFC As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblRazonSocial As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSucursal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblSucursal As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCURP As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPagina As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTelefono As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCURP As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPagina As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtTelefono As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNombreComercial As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRazonSocial As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' The numbered LabelX fields are captions whose meaning depends only on the Text set at design
    ''' time.
    ''' </summary>
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblContrasena As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCertificado As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' These text boxes hold certificate details: the certificate number, the file path, the
    ''' password with its confirmation, and a validity range.
    ''' </summary>
    Friend WithEvents txtNoCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtArchivoCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtConfirmar As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtContrasena As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' txtHasta and txtDesde are plain text boxes rather than date pickers, so any date they hold
    ''' arrives as a String and must be parsed before use.
    ''' </summary>
    Friend WithEvents txtHasta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtDesde As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnECertificado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rbpDomicilio As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents tabDomicilioFiscal As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents LabelX44 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' SuperTabItem and SuperTabControlPanel come from the DotNetBar SuperTabControl, where each
    ''' item shows the panel attached to it.
    ''' </summary>
    Friend WithEvents stiDireccionSuc As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tabSucLogo As DevComponents.DotNetBar.SuperTabControlPanel
    ''' <summary>
    ''' The PictureBox and the path text box are a pair: the path is text, and the image shown is
    ''' whatever was last loaded into the box.
    ''' </summary>
    Friend WithEvents pibLogoSuc As System.Windows.Forms.PictureBox
    Friend WithEvents btnLogoSuc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtRutaLogoSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents stiLogoSuc As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblTipoSello As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnVerificarRFC As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The PanelEx fields group related controls into sections so that each section can be shown,
    ''' hidden or styled as a unit.
    ''' </summary>
    Friend WithEvents pexEmpresa As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexSerie As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexPagare As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexAlmacenamiento As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexCertificados As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexSucursales As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pexDomicilio As DevComponents.DotNetBar.PanelEx
    Friend WithEvents rbpManifiesto As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents tabManifiesto As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents pexManifiesto As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pxTitulo As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' This panel groups the FIEL inputs: a certificate path, a key path and a password, each with
    ''' its own browse button or label.
    ''' </summary>
    Friend WithEvents pxFiel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbxContrasenaFIEL As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnLlaveFIEL As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCerFIEL As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtContrasenaFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtLlaveFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCerFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX59 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX60 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX61 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnFirmar As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' A WebBrowser control renders HTML, so whatever manifest content it holds is shown as a web
    ''' page rather than as plain text.
    ''' </summary>
    Friend WithEvents wbManifiesto As System.Windows.Forms.WebBrowser
    Friend WithEvents LabelX62 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblSeries As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' This is a ribbon ButtonItem rather than a ButtonX, so it lives inside an item container and
    ''' raises Click like the other ribbon items.
    ''' </summary>
    Friend WithEvents btnRecuperarDatosFenix As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Despite the txt prefix, both of these fields are LabelX, so their Text is display-only and
    ''' cannot be typed by the user.
    ''' </summary>
    Friend WithEvents txtContrasenaCuenta As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtUsuarioCuenta As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The DotNetBar Highlighter draws a colored border around the controls it is told to mark, and
    ''' it is a common way to flag a field that failed a check.
    ''' </summary>
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents chbLogoSuc As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbLogo As DevComponents.DotNetBar.Controls.CheckBoxX
    ''' <summary>
    ''' These are DataGridView column definitions; a column field only takes effect once it has been
    ''' added to a grid's Columns collection.
    ''' </summary>
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnInicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnUltimo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column takes its cell values from its Items or DataSource, and a value outside
    ''' that list raises the grid's DataError event.
    ''' </summary>
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnVigente As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Friend WithEvents idRegimen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REGIMEN As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region

#Region "Variables"
    ''' <summary>
    ''' Dim at class level is Private in Visual Basic; both flags start as False until code sets
    ''' them.
    ''' </summary>
    Dim _estaLlenando As Boolean
    Dim _esPrimeraVez As Boolean
    ''' <summary>
    ''' cursorX and CursorY start at 0 and Dragging starts at False; together they can record a
    ''' mouse position across MouseDown and MouseMove while a drag is in progress.
    ''' </summary>
    Dim cursorX As Integer
    Dim CursorY As Integer
    Dim Dragging As Boolean
    ''' <summary>
    ''' _Commands is Nothing until it is assigned, so any member access on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim _Commands As MetroBillCommands
#End Region
End Class
End Namespace
