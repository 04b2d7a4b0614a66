' Declares the state of the application's main window, a DotNetBar Metro application form. This
' includes designer-created controls (bubble bars with their tabs and buttons, grid columns,
' filter inputs and labels), private settings and view state, public counters and a thread, one
' field per feature user control, and a Win32 SendMessage import. No field has an initializer, so
' references begin as Nothing, integers as 0 and Booleans as False until something assigns them.
' Fields declared WithEvents can be bound to handlers through Handles clauses, and assigning a new
' object to such a field moves those bindings to it.
Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Private and declared without WithEvents, so no Handles clause can bind to this panel and
    ''' only frmPrincipal's own members can reach it; events on it need AddHandler.
    ''' </summary>
    Private PanelClientes As DevComponents.DotNetBar.Metro.MetroTabPanel
    Private colorThemeButton As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Friend WithEvents makes the button visible to the whole assembly and lets Handles clauses
    ''' bind to it; setting the field to Nothing detaches those handlers, and assigning another
    ''' button attaches them to that one.
    ''' </summary>
    Friend WithEvents bbClienteBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton8 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbClienteBloquear As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab4 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents bbClienteEditar As DevComponents.DotNetBar.BubbleButton
    ''' <summary>
    ''' A DotNetBar BubbleBar shows its buttons grouped in BubbleBarTab items, each tab holding
    ''' BubbleButton items; the Productos and Empleados bars use the same types.
    ''' </summary>
    Friend WithEvents BubbleBarEmpresas As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab5 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents bbEmpresaBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton9 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEmpresaEditar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab6 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton12 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton13 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarProductos As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab7 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents bbProductoBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProductoEditar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProductoBloquear As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab8 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleBarEmpleados As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab9 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents bbEmpleadoBuscar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton14 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEmpleadoEditar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEmpleadoBloquear As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleBarTab10 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton21 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton22 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaAdjuntarPago As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaVerPago As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbFacturaVisualizar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbClienteExportarExcel As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProductosExportarExcel As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton6 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton7 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton11 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbClientesImportarExcel As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbProductosImportarExcel As DevComponents.DotNetBar.BubbleButton
    ''' <summary>
    ''' DoWork handlers run on a thread-pool thread and must not touch the form's controls directly.
    ''' ProgressChanged and RunWorkerCompleted are raised back on the thread that called
    ''' RunWorkerAsync when that thread has a Windows Forms synchronization context.
    ''' </summary>
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents bbEmpresaNueva As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bbEmpresaEliminar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton10 As DevComponents.DotNetBar.BubbleButton
    ''' <summary>
    ''' Plain text columns: the grid shows each cell value as text, so number and date formatting
    ''' comes from the cell style, not from the column type.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VERSION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SERIE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODCLI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RFCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombree As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxImpresoraEnt As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The start and end date inputs are independent, so nothing in their types keeps the start at
    ''' or before the end; code building a range from them has to order or check the pair itself.
    ''' </summary>
    Friend WithEvents dtpFechaFinEnt As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chbRangoEnt As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpFechaInicioEnt As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRFCEnt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chbRFCEnt As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cbxEmpresaEnt As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents IDEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpresaEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents serieEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents folioEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rfceEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreeEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaeEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecheREnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totalEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clasificacionEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MetodoDePagoEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Standard Windows Forms check box column, unlike pagoEnt; cell values come back as Object, so
    ''' readers must allow for Nothing or DBNull as well as Boolean.
    ''' </summary>
    Friend WithEvents estatusEnt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents xmlEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents uuidEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Uses DotNetBar's own check box column type rather than the standard one used by estatusEnt
    ''' and BORRPRV, so these cells are drawn and edited by DotNetBar.
    ''' </summary>
    Friend WithEvents pagoEnt As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Friend WithEvents archivopagoEnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prv_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODIGOPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBREPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RFCPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORREOPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CALLEPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOEXTPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOINTPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTADOPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MUNICIPIOPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLONIAPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOCALIDADPRV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BORRPRV As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblEspacio As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cbxEmpresaCli As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbEmpresaCli As DevComponents.DotNetBar.Controls.CheckBoxX
    ''' <summary>
    ''' A DotNetBar Highlighter is a component, not a visible control. It draws a colored border
    ''' around the controls assigned to it and takes no space on the form.
    ''' </summary>
    Friend WithEvents resaltador As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents CheckBoxX1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents bbClienteCopiar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents lblEsp2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblFolios1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblFoliosResumen1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxEmpresaEmp As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents CheckBoxX2 As DevComponents.DotNetBar.Controls.CheckBoxX

    Private _StartControl As InicioControl
    Private _Commands As MetroBillCommands
    Private _strConn As String
    Private _intTipoConexion As Integer
    Private _impresionAutomatica As Boolean
    Private _carpetaXML As String
    Private _carpetaPDF As String
    Private _carpetaPago As String
    ''' <summary>
    ''' Both control names start as Nothing, and the two integers below start at 0, so a width or
    ''' height read before any assignment is 0.
    ''' </summary>
    Private _controlActual As String
    Private _controlAnterior As String
    Private _withAnterior As Integer
    Private _heightAnterior As Integer
    ''' <summary>
    ''' Starts False and is private, so only frmPrincipal's own members can set or clear it.
    ''' </summary>
    Private _estaLlenando As Boolean
    ''' <summary>
    ''' Public fields with no property around them, so any code holding the form can read or
    ''' overwrite these counters unchecked. Visual Basic checks integer overflow by default, so
    ''' adding past Integer.MaxValue (2,147,483,647) throws OverflowException unless the project
    ''' turns those checks off.
    ''' </summary>
    Public _intEmitidos As Integer
    Public _intContratados As Integer
    Public _intCancelados As Integer

    ''' <summary>
    ''' A Thread object can be started only once; calling Start again throws ThreadStateException,
    ''' so each run needs a new Thread. Being Public, any caller can replace or start it.
    ''' </summary>
    Public hilo As Threading.Thread

#Region "Controles"

    Private _InvoiceControl As FacturaControl
    Private _InvoiceControl33 As FacturaControl33
    Private _LicenseControl As LicenseControl
    Private _ClientControl As ClienteNuevoControl
    Private _ProductControl As ProductoNuevoControl
    Private _ProveedoresControl As ProveedorNuevoControl
    Private _cartaPorte As CartaPorteControl
    Private _ConstructoresControl As ConstructoresControl
    Private _VendedoresControl As VendedoresControl
    Private _SMTPControl As SMTPControl
    Private _PayConditionsControl As CondicionesPagoControl
    Private _EnterpriseControl As EmpresaNuevaControl
    Private _MethodPaymentControl As MetodosPagoControl
    Private _InvoiceControlEntradas As FacturaEntradaControl
    Private _ConnectorControl As ConnectorControl
    Private _PrintersControl As ImpresorasControl
    Private _TypeProductControl As TiposProductoControl
    Private _CorteControl As CorteControl
    Private _LeyendasControl As TiposCFDIControl
    Private _RegimesControl As RegimenesControl
    Private _UnidadesMedidaControl As UnidadesMedidaControl
    Private _GeneraNomina As NominaControl
    Private _EmpleadosControl As EmpleadoNuevoControl
    Private _RegimenEmpleadoControl As RegimenEmpleadosControl
    Private _BancosControl As BancoControl
    Private _PercepcionesControl As PercepcionesControl
    Private _DeduccionesControl As DeduccionesControl
    Private _OtrospagosControl As OtrospagosControl
    Private _IncapacidadesControl As IncapacidadesControl
    Private _DepartamentosControl As DepartamentosControl
    Private _PuestosControl As PuestosControl
    Private _JornadasControl As JornadasControl
    Private _PeriodicidadControl As PeriodicidadControl
    Private _UsersControl As UsuariosControl
    Private _ImportBDControl As ImportacionBDControl
    Private _ImportacionXmlsControl As ImportacionXmlsControl
    Private _PermissionsControl As PermisosControl
    Private _ScriptControl As ScriptControl
    Private _LoginControl As LoginControl
    Private _ProfilesControl As PerfilesControl
    Private _ImpuestosLocalesControl As ImpuestosLocalesControl
    Private _ContabilidadControl As ContabilidadControl
    Private _WizardControl As TutorialControl
    Private _SupportTicket As SoporteControl
    ''' <summary>
    ''' Shared, unlike the instance fields around it, so a single ResourceManager slot serves every
    ''' frmPrincipal instance in the process.
    ''' </summary>
    Private Shared resourceMan As System.Resources.ResourceManager
    Private _PricesControl As PricesControl
#End Region

    ''' <summary>
    ''' Declare Auto lets the runtime pick the ANSI or Unicode entry point for the platform. The
    ''' call blocks until the window procedure owning hWnd has processed msg, then returns that
    ''' procedure's result. Declare members are Shared, so it can be called as
    ''' frmPrincipal.SendMessage without an instance.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
End Namespace
