Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.metroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.pgbFolios = New System.Windows.Forms.ProgressBar()
        Me.lbl1 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.lbl2 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.lbl3 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.lbl4 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.lblFolios = New DevComponents.DotNetBar.LabelItem()
        Me.lblEsp1 = New DevComponents.DotNetBar.LabelItem()
        Me.lblFoliosResumen = New DevComponents.DotNetBar.LabelItem()
        Me.lblEsp2 = New DevComponents.DotNetBar.LabelItem()
        Me.metroShell1 = New DevComponents.DotNetBar.Metro.MetroShell()
        Me.PanelEmpresas = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBarEmpresas = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab5 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbEmpresaNueva = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpresaBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton9 = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpresaEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpresaEliminar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab6 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton12 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton13 = New DevComponents.DotNetBar.BubbleButton()
        Me.dgvEmpresa = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.CODSUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rfcEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRESUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRECORTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFC_EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAGINA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelCFDI = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.btnEncinas = New DevComponents.DotNetBar.ButtonX()
        Me.toolbarCFDI = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.XMLButton = New DevComponents.DotNetBar.ButtonItem()
        Me.stampButton = New DevComponents.DotNetBar.ButtonItem()
        Me.deleteButton = New DevComponents.DotNetBar.ButtonItem()
        Me.payArchiveButton = New DevComponents.DotNetBar.ButtonItem()
        Me.showPayButton = New DevComponents.DotNetBar.ButtonItem()
        Me.AcuseButton = New DevComponents.DotNetBar.ButtonItem()
        Me.editInvoiceButton = New DevComponents.DotNetBar.ButtonItem()
        Me.newInvoiceButton = New DevComponents.DotNetBar.ButtonItem()
        Me.findButton = New DevComponents.DotNetBar.ButtonItem()
        Me.printInvoiceButton = New DevComponents.DotNetBar.ButtonItem()
        Me.PDFButton = New DevComponents.DotNetBar.ButtonItem()
        Me.mailButton = New DevComponents.DotNetBar.ButtonItem()
        Me.lblAvanzadas = New DevComponents.DotNetBar.LabelX()
        Me.BubbleBarFacturas = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab1 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbFacturaNueva = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaBusqueda = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaVisualizar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaImprimir = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaExportarPDF = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaGenerarXML = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaEnviarCorreo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaTimbrar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaCancelar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab2 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbFacturaAdjuntarPago = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaVerPago = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaCorroborarCFDI = New DevComponents.DotNetBar.BubbleButton()
        Me.bbFacturaAcuse = New DevComponents.DotNetBar.BubbleButton()
        Me.dgvComprobantes = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VERSION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SERIE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODCLI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetodoDePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTATUS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.XML = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clasificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pago = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.archivoPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSerie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.rbtPapelBond = New System.Windows.Forms.RadioButton()
        Me.rbtTicket = New System.Windows.Forms.RadioButton()
        Me.lblDesde = New DevComponents.DotNetBar.LabelX()
        Me.dtpFechaFin = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chbRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFechaInicio = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbNombre = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbRFC = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.MetroTabPanel2 = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBarEmpleados = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab9 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbEmpleadoNuevo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpleadoBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton14 = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpleadoEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpleadoCopiar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEmpleadoBloquear = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab10 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton21 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton22 = New DevComponents.DotNetBar.BubbleButton()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxEmpresaEmp = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.CheckBoxX2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbEmpresaEmp = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtNumeroEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbNumeroEmpleado = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCURPEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCURP = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtNombreEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbNombreEmpleado = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRFCEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbRFCEmpleado = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.toolBarEmpleados = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.bloquearEmpleadoButton = New DevComponents.DotNetBar.ButtonItem()
        Me.agregarEmpleadoButton = New DevComponents.DotNetBar.ButtonItem()
        Me.buscarEmpleadoButton = New DevComponents.DotNetBar.ButtonItem()
        Me.editarEmpeadoButton = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvEmpleados = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.CLIENTEID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresaEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CURP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColBloqEmp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColBloqEmp2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PanelProductos = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBarProductos = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab7 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbProductoNuevo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProductoBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProductosExportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProductosImportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProductoEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProductoBloquear = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab8 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.txtPrecioMaximo = New DevComponents.Editors.DoubleInput()
        Me.txtPrecioMinimo = New DevComponents.Editors.DoubleInput()
        Me.txtCodigoProducto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCodigoProducto = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMaximo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMinimo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtDescripcionProducto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbDescripcionProducto = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dgvProductos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.CODPROD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCRIPCION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOPROD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TASA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVARet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BORRA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PanelClientes = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBarClientes = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab3 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbClienteNuevo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClienteBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton8 = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClienteExportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClientesImportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClienteCopiar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClienteEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbClienteBloquear = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab4 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxEmpresaCli = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbEmpresaCli = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCodigoCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCodigoCliente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCorreoCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCorreoCliente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtNombreCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbNombreCliente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRFCCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbRFCCliente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dgvClientes = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cli_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CliEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTelefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORREO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REFERENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOEXT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOINT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MUNICIPIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOCALIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BORR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BORR2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PanelProveedores = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBar1 = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab11 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbProveedorNuevo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProveedorBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton17 = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProveedorExportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProveedorImportarExcel = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProveedorEditar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbProveedorBloquear = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab12 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.txtCodigoProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCodigoProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCorreoProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbCorreoProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtNombreProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbNombreProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRFCProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbRFCProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dgvProveedor = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.prv_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGOPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBREPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFCPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORREOPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CALLEPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOEXTPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOINTPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTADOPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MUNICIPIOPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLONIAPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOCALIDADPRV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BORRPRV = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MetroTabPanel1 = New DevComponents.DotNetBar.Metro.MetroTabPanel()
        Me.BubbleBar2 = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab13 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.bbEntradasNueva = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasBuscar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton18 = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasVisualizar = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasImprimir = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasExportarPDF = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasGenerarXML = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasEnviarCorreo = New DevComponents.DotNetBar.BubbleButton()
        Me.bbEntradasEliminar = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab14 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton28 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton29 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton30 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton31 = New DevComponents.DotNetBar.BubbleButton()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSerieEnt = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSerieEnt = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCorreoEnt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cbxImpresoraEnt = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFechaFinEnt = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chbRangoEnt = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFechaInicioEnt = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRFCEnt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbRFCEnt = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxEmpresaEnt = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.dgvComprobantesEnt = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.IDEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmpresaEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serieEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.folioEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rfceEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreeEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaeEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecheREnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.totalEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clasificacionEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetodoDePagoEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estatusEnt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.xmlEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uuidEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pagoEnt = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.archivopagoEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabCFDI = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabClientes = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabEmpresas = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabProductos = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabEntradas = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabProveedores = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.tabEmpleados = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.colorThemeButton = New DevComponents.DotNetBar.ButtonItem()
        Me.btnProbarInternet = New DevComponents.DotNetBar.ButtonItem()
        Me.lblEspacio = New DevComponents.DotNetBar.LabelItem()
        Me.lblRegresar = New DevComponents.DotNetBar.LabelX()
        Me.MetroToolbar5 = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle()
        Me.stmPrincipal = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofdArchivoPago = New System.Windows.Forms.OpenFileDialog()
        Me.BubbleButton2 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton3 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton4 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton5 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton1 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton6 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton7 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton11 = New DevComponents.DotNetBar.BubbleButton()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BubbleButton10 = New DevComponents.DotNetBar.BubbleButton()
        Me.MetroTabItem1 = New DevComponents.DotNetBar.Metro.MetroTabItem()
        Me.resaltador = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.lblFolios1 = New DevComponents.DotNetBar.LabelX()
        Me.lblFoliosResumen1 = New DevComponents.DotNetBar.LabelX()
        Me.metroStatusBar1.SuspendLayout()
        Me.metroShell1.SuspendLayout()
        Me.PanelEmpresas.SuspendLayout()
        CType(Me.BubbleBarEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCFDI.SuspendLayout()
        CType(Me.BubbleBarFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComprobantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.dtpFechaFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFechaInicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroTabPanel2.SuspendLayout()
        CType(Me.BubbleBarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProductos.SuspendLayout()
        CType(Me.BubbleBarProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.txtPrecioMaximo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrecioMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelClientes.SuspendLayout()
        CType(Me.BubbleBarClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.dgvClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProveedores.SuspendLayout()
        CType(Me.BubbleBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx6.SuspendLayout()
        CType(Me.dgvProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroTabPanel1.SuspendLayout()
        CType(Me.BubbleBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        CType(Me.dtpFechaFinEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFechaInicioEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComprobantesEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'metroStatusBar1
        '
        Me.metroStatusBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.metroStatusBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.metroStatusBar1.ContainerControlProcessDialogKey = True
        Me.metroStatusBar1.Controls.Add(Me.pgbFolios)
        Me.metroStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.metroStatusBar1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.metroStatusBar1.ForeColor = System.Drawing.Color.Black
        Me.metroStatusBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lbl1, Me.LabelItem1, Me.lbl2, Me.LabelItem3, Me.lbl3, Me.LabelItem5, Me.lbl4, Me.LabelItem7, Me.lblFolios, Me.lblEsp1, Me.lblFoliosResumen, Me.lblEsp2})
        Me.metroStatusBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.metroStatusBar1.Location = New System.Drawing.Point(0, 577)
        Me.metroStatusBar1.Name = "metroStatusBar1"
        Me.metroStatusBar1.Size = New System.Drawing.Size(899, 22)
        Me.metroStatusBar1.TabIndex = 0
        Me.metroStatusBar1.Text = "metroStatusBar1"
        '
        'pgbFolios
        '
        Me.pgbFolios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbFolios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pgbFolios.ForeColor = System.Drawing.Color.Black
        Me.pgbFolios.Location = New System.Drawing.Point(535, 2)
        Me.pgbFolios.Name = "pgbFolios"
        Me.pgbFolios.Size = New System.Drawing.Size(200, 18)
        Me.pgbFolios.TabIndex = 0
        '
        'lbl1
        '
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Text = "   "
        '
        'LabelItem1
        '
        Me.LabelItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem1.ForeColor = System.Drawing.Color.White
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "Timbrado"
        '
        'lbl2
        '
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Text = "   "
        '
        'LabelItem3
        '
        Me.LabelItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem3.ForeColor = System.Drawing.Color.White
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "Sin Timbrar"
        '
        'lbl3
        '
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Text = "   "
        '
        'LabelItem5
        '
        Me.LabelItem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem5.ForeColor = System.Drawing.Color.White
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Text = "Cancelado"
        '
        'lbl4
        '
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Text = "   "
        '
        'LabelItem7
        '
        Me.LabelItem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem7.ForeColor = System.Drawing.Color.White
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.Text = "Seleccionado"
        '
        'lblFolios
        '
        Me.lblFolios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolios.ForeColor = System.Drawing.Color.White
        Me.lblFolios.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblFolios.Name = "lblFolios"
        Me.lblFolios.Text = "Folios"
        Me.lblFolios.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblFolios.Visible = False
        '
        'lblEsp1
        '
        Me.lblEsp1.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblEsp1.Name = "lblEsp1"
        Me.lblEsp1.Text = "                                                                  "
        Me.lblEsp1.Width = 200
        '
        'lblFoliosResumen
        '
        Me.lblFoliosResumen.ForeColor = System.Drawing.Color.White
        Me.lblFoliosResumen.Name = "lblFoliosResumen"
        Me.lblFoliosResumen.Visible = False
        '
        'lblEsp2
        '
        Me.lblEsp2.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblEsp2.Name = "lblEsp2"
        Me.lblEsp2.Tag = "150"
        Me.lblEsp2.Width = 150
        '
        'metroShell1
        '
        Me.metroShell1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.metroShell1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.metroShell1.CanCustomize = False
        Me.metroShell1.CaptionVisible = True
        Me.metroShell1.Controls.Add(Me.PanelCFDI)
        Me.metroShell1.Controls.Add(Me.PanelEmpresas)
        Me.metroShell1.Controls.Add(Me.MetroTabPanel2)
        Me.metroShell1.Controls.Add(Me.PanelProductos)
        Me.metroShell1.Controls.Add(Me.PanelClientes)
        Me.metroShell1.Controls.Add(Me.PanelProveedores)
        Me.metroShell1.Controls.Add(Me.MetroTabPanel1)
        Me.metroShell1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.metroShell1.ForeColor = System.Drawing.Color.Black
        Me.metroShell1.HelpButtonText = "Soporte técnico"
        Me.metroShell1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabCFDI, Me.tabClientes, Me.tabEmpresas, Me.tabProductos, Me.tabEntradas, Me.tabProveedores, Me.tabEmpleados})
        Me.metroShell1.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.metroShell1.Location = New System.Drawing.Point(0, 1)
        Me.metroShell1.Name = "metroShell1"
        Me.metroShell1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.colorThemeButton, Me.btnProbarInternet, Me.lblEspacio})
        Me.metroShell1.SettingsButtonText = "Configuraciones avanzadas"
        Me.metroShell1.Size = New System.Drawing.Size(899, 576)
        Me.metroShell1.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.metroShell1.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.metroShell1.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.metroShell1.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.metroShell1.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.metroShell1.SystemText.QatDialogAddButton = "&Add >>"
        Me.metroShell1.SystemText.QatDialogCancelButton = "Cancel"
        Me.metroShell1.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.metroShell1.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.metroShell1.SystemText.QatDialogOkButton = "OK"
        Me.metroShell1.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.metroShell1.SystemText.QatDialogRemoveButton = "&Remove"
        Me.metroShell1.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.metroShell1.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.metroShell1.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.metroShell1.TabIndex = 0
        Me.metroShell1.TabStripFont = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.metroShell1.Text = "metroShell1"
        '
        'PanelEmpresas
        '
        Me.PanelEmpresas.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEmpresas.Controls.Add(Me.BubbleBarEmpresas)
        Me.PanelEmpresas.Controls.Add(Me.dgvEmpresa)
        Me.PanelEmpresas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEmpresas.Location = New System.Drawing.Point(0, 51)
        Me.PanelEmpresas.Name = "PanelEmpresas"
        Me.PanelEmpresas.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.PanelEmpresas.Size = New System.Drawing.Size(899, 525)
        Me.PanelEmpresas.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEmpresas.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEmpresas.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelEmpresas.TabIndex = 3
        Me.PanelEmpresas.Visible = False
        '
        'BubbleBarEmpresas
        '
        Me.BubbleBarEmpresas.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBarEmpresas.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBarEmpresas.AntiAlias = True
        Me.BubbleBarEmpresas.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBarEmpresas.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBarEmpresas.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpresas.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBarEmpresas.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBarEmpresas.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBarEmpresas.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpresas.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBarEmpresas.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpresas.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBarEmpresas.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpresas.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBarEmpresas.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBarEmpresas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBarEmpresas.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBarEmpresas.ForeColor = System.Drawing.Color.Black
        Me.BubbleBarEmpresas.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBarEmpresas.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBarEmpresas.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBarEmpresas.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBarEmpresas.Name = "BubbleBarEmpresas"
        Me.BubbleBarEmpresas.SelectedTab = Me.BubbleBarTab5
        Me.BubbleBarEmpresas.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBarEmpresas.Size = New System.Drawing.Size(542, 39)
        Me.BubbleBarEmpresas.TabIndex = 8
        Me.BubbleBarEmpresas.Tabs.Add(Me.BubbleBarTab5)
        Me.BubbleBarEmpresas.Tabs.Add(Me.BubbleBarTab6)
        Me.BubbleBarEmpresas.Text = "BubbleBar3"
        '
        'BubbleBarTab5
        '
        Me.BubbleBarTab5.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab5.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbEmpresaNueva, Me.bbEmpresaBuscar, Me.BubbleButton9, Me.bbEmpresaEditar, Me.bbEmpresaEliminar})
        Me.BubbleBarTab5.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab5.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab5.Name = "BubbleBarTab5"
        Me.BubbleBarTab5.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab5.Text = "Básicos"
        Me.BubbleBarTab5.TextColor = System.Drawing.Color.Black
        '
        'bbEmpresaNueva
        '
        Me.bbEmpresaNueva.Image = Global.My.Resources.Resources.Agregar32
        Me.bbEmpresaNueva.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbEmpresaNueva.Name = "bbEmpresaNueva"
        Me.bbEmpresaNueva.Tag = "True"
        Me.bbEmpresaNueva.TagString = "True"
        Me.bbEmpresaNueva.TooltipText = "Agregar empresa"
        '
        'bbEmpresaBuscar
        '
        Me.bbEmpresaBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbEmpresaBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbEmpresaBuscar.Name = "bbEmpresaBuscar"
        Me.bbEmpresaBuscar.Tag = "True"
        Me.bbEmpresaBuscar.TagString = "True"
        Me.bbEmpresaBuscar.TooltipText = "Actualizar empresas"
        '
        'BubbleButton9
        '
        Me.BubbleButton9.Name = "BubbleButton9"
        Me.BubbleButton9.TooltipText = "Editar Factura"
        Me.BubbleButton9.Visible = False
        '
        'bbEmpresaEditar
        '
        Me.bbEmpresaEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbEmpresaEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbEmpresaEditar.Name = "bbEmpresaEditar"
        Me.bbEmpresaEditar.Tag = "True"
        Me.bbEmpresaEditar.TagString = "True"
        Me.bbEmpresaEditar.TooltipText = "Editar empresa"
        '
        'bbEmpresaEliminar
        '
        Me.bbEmpresaEliminar.Image = Global.My.Resources.Resources.Cancelar32
        Me.bbEmpresaEliminar.ImageLarge = Global.My.Resources.Resources.Cancelar32
        Me.bbEmpresaEliminar.Name = "bbEmpresaEliminar"
        Me.bbEmpresaEliminar.Tag = "True"
        Me.bbEmpresaEliminar.TagString = "True"
        Me.bbEmpresaEliminar.TooltipText = "Eliminar empresa"
        '
        'BubbleBarTab6
        '
        Me.BubbleBarTab6.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab6.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton12, Me.BubbleButton13})
        Me.BubbleBarTab6.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab6.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab6.Name = "BubbleBarTab6"
        Me.BubbleBarTab6.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab6.Text = "Avanzadas"
        Me.BubbleBarTab6.TextColor = System.Drawing.Color.Black
        '
        'BubbleButton12
        '
        Me.BubbleButton12.Image = CType(resources.GetObject("BubbleButton12.Image"), System.Drawing.Image)
        Me.BubbleButton12.ImageLarge = CType(resources.GetObject("BubbleButton12.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton12.Name = "BubbleButton12"
        '
        'BubbleButton13
        '
        Me.BubbleButton13.Image = CType(resources.GetObject("BubbleButton13.Image"), System.Drawing.Image)
        Me.BubbleButton13.ImageLarge = CType(resources.GetObject("BubbleButton13.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton13.Name = "BubbleButton13"
        '
        'dgvEmpresa
        '
        Me.dgvEmpresa.AllowUserToAddRows = False
        Me.dgvEmpresa.AllowUserToDeleteRows = False
        Me.dgvEmpresa.AllowUserToResizeRows = False
        Me.dgvEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvEmpresa.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpresa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpresa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpresa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODSUCURSAL, Me.rfcEmpresa, Me.NOMBRESUCURSAL, Me.NOMBRECORTO, Me.RFC_EMPRESA, Me.TELEFONO, Me.PAGINA})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpresa.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEmpresa.EnableHeadersVisualStyles = False
        Me.dgvEmpresa.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvEmpresa.Location = New System.Drawing.Point(16, 3)
        Me.dgvEmpresa.Name = "dgvEmpresa"
        Me.dgvEmpresa.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpresa.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpresa.RowHeadersVisible = False
        Me.dgvEmpresa.RowHeadersWidth = 21
        Me.dgvEmpresa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpresa.Size = New System.Drawing.Size(866, 478)
        Me.dgvEmpresa.TabIndex = 5
        '
        'CODSUCURSAL
        '
        Me.CODSUCURSAL.DataPropertyName = "CODSUCURSAL"
        Me.CODSUCURSAL.HeaderText = "Sucursal"
        Me.CODSUCURSAL.Name = "CODSUCURSAL"
        Me.CODSUCURSAL.ReadOnly = True
        Me.CODSUCURSAL.Width = 55
        '
        'rfcEmpresa
        '
        Me.rfcEmpresa.DataPropertyName = "rfcEmpresa"
        Me.rfcEmpresa.HeaderText = "RFC"
        Me.rfcEmpresa.Name = "rfcEmpresa"
        Me.rfcEmpresa.ReadOnly = True
        Me.rfcEmpresa.Visible = False
        Me.rfcEmpresa.Width = 70
        '
        'NOMBRESUCURSAL
        '
        Me.NOMBRESUCURSAL.DataPropertyName = "nombreemp"
        Me.NOMBRESUCURSAL.HeaderText = "Nombre"
        Me.NOMBRESUCURSAL.MinimumWidth = 50
        Me.NOMBRESUCURSAL.Name = "NOMBRESUCURSAL"
        Me.NOMBRESUCURSAL.ReadOnly = True
        Me.NOMBRESUCURSAL.Width = 269
        '
        'NOMBRECORTO
        '
        Me.NOMBRECORTO.DataPropertyName = "nombrecorto"
        Me.NOMBRECORTO.HeaderText = "Nombre comercial"
        Me.NOMBRECORTO.MinimumWidth = 50
        Me.NOMBRECORTO.Name = "NOMBRECORTO"
        Me.NOMBRECORTO.ReadOnly = True
        Me.NOMBRECORTO.Width = 269
        '
        'RFC_EMPRESA
        '
        Me.RFC_EMPRESA.DataPropertyName = "RFCemp"
        Me.RFC_EMPRESA.HeaderText = "RFC"
        Me.RFC_EMPRESA.Name = "RFC_EMPRESA"
        Me.RFC_EMPRESA.ReadOnly = True
        Me.RFC_EMPRESA.Visible = False
        '
        'TELEFONO
        '
        Me.TELEFONO.DataPropertyName = "telefonoemp"
        Me.TELEFONO.HeaderText = "Teléfono"
        Me.TELEFONO.Name = "TELEFONO"
        Me.TELEFONO.ReadOnly = True
        Me.TELEFONO.Width = 120
        '
        'PAGINA
        '
        Me.PAGINA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PAGINA.DataPropertyName = "paginadeinternetemp"
        Me.PAGINA.HeaderText = "Sitio web"
        Me.PAGINA.Name = "PAGINA"
        Me.PAGINA.ReadOnly = True
        '
        'PanelCFDI
        '
        Me.PanelCFDI.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelCFDI.Controls.Add(Me.btnEncinas)
        Me.PanelCFDI.Controls.Add(Me.toolbarCFDI)
        Me.PanelCFDI.Controls.Add(Me.lblAvanzadas)
        Me.PanelCFDI.Controls.Add(Me.BubbleBarFacturas)
        Me.PanelCFDI.Controls.Add(Me.dgvComprobantes)
        Me.PanelCFDI.Controls.Add(Me.PanelEx1)
        Me.PanelCFDI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCFDI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCFDI.Location = New System.Drawing.Point(0, 51)
        Me.PanelCFDI.Name = "PanelCFDI"
        Me.PanelCFDI.Padding = New System.Windows.Forms.Padding(16, 3, 16, 40)
        Me.PanelCFDI.Size = New System.Drawing.Size(899, 525)
        Me.PanelCFDI.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
End Namespace
