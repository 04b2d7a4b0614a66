Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.rbcPestanas = New DevComponents.DotNetBar.RibbonControl()
        Me.rbpEmpresa = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexEmpresa = New DevComponents.DotNetBar.PanelEx()
        Me.btnVerificarRFC = New DevComponents.DotNetBar.ButtonX()
        Me.txtSlogan = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblSlogan = New DevComponents.DotNetBar.LabelX()
        Me.txtCorreoElectronico = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblCorreoElectronico = New DevComponents.DotNetBar.LabelX()
        Me.dgvRegimen = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.idRegimen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REGIMEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnQuitarRegimen = New DevComponents.DotNetBar.ButtonX()
        Me.btnAgregarRegimen = New DevComponents.DotNetBar.ButtonX()
        Me.cbxRegimen = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtContrasenaCuenta = New DevComponents.DotNetBar.LabelX()
        Me.txtUsuarioCuenta = New DevComponents.DotNetBar.LabelX()
        Me.lblRegimen = New DevComponents.DotNetBar.LabelX()
        Me.txtRegistroPatronal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCURP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPagina = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTelefono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombreComercial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRazonSocial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblRegistroPatronal = New DevComponents.DotNetBar.LabelX()
        Me.lblCURP = New DevComponents.DotNetBar.LabelX()
        Me.lblPagina = New DevComponents.DotNetBar.LabelX()
        Me.lblTelefono = New DevComponents.DotNetBar.LabelX()
        Me.lblNombreComercial = New DevComponents.DotNetBar.LabelX()
        Me.lblRFC = New DevComponents.DotNetBar.LabelX()
        Me.lblRazonSocial = New DevComponents.DotNetBar.LabelX()
        Me.txtSucursal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblSucursal = New DevComponents.DotNetBar.LabelX()
        Me.rbpSucursales = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexSucursales = New DevComponents.DotNetBar.PanelEx()
        Me.btnEliminarSuc = New DevComponents.DotNetBar.ButtonX()
        Me.btnGuardarSuc = New DevComponents.DotNetBar.ButtonX()
        Me.btnNuevaSuc = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSucursales = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.stcSucursales = New DevComponents.DotNetBar.SuperTabControl()
        Me.tabSucGenerales = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtCorreoSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX56 = New DevComponents.DotNetBar.LabelX()
        Me.txtPaginaWebSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX57 = New DevComponents.DotNetBar.LabelX()
        Me.txtEsloganSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX55 = New DevComponents.DotNetBar.LabelX()
        Me.txtTelefonoSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX54 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.stiGeneralesSuc = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabSucLogo = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chbLogoSuc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pibLogoSuc = New System.Windows.Forms.PictureBox()
        Me.btnLogoSuc = New DevComponents.DotNetBar.ButtonX()
        Me.txtRutaLogoSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.stiLogoSuc = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabSucDireccion = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.cbxLocalidadSuc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.cbxColoniaSuc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.cbxMunicipioSuc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEstadoSuc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.txtPaisSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoIntSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.txtCalleSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.txtReferenciaSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoExtSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCPSuc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.stiDireccionSuc = New DevComponents.DotNetBar.SuperTabItem()
        Me.rbpDomicilio = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexDomicilio = New DevComponents.DotNetBar.PanelEx()
        Me.cbxLocalidad = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxColonia = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxMunicipio = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxEstado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtPais = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtReferencia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoInt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoExt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCalle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblLocalidad = New DevComponents.DotNetBar.LabelX()
        Me.lblColonia = New DevComponents.DotNetBar.LabelX()
        Me.lblMunicipio = New DevComponents.DotNetBar.LabelX()
        Me.lblEstado = New DevComponents.DotNetBar.LabelX()
        Me.lblPais = New DevComponents.DotNetBar.LabelX()
        Me.lblReferencia = New DevComponents.DotNetBar.LabelX()
        Me.lblCP = New DevComponents.DotNetBar.LabelX()
        Me.lblNoInterior = New DevComponents.DotNetBar.LabelX()
        Me.lblNoExterior = New DevComponents.DotNetBar.LabelX()
        Me.lblCalle = New DevComponents.DotNetBar.LabelX()
        Me.rbpAlmacenamiento = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexAlmacenamiento = New DevComponents.DotNetBar.PanelEx()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chbLogo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pibLogo = New System.Windows.Forms.PictureBox()
        Me.btnLogo = New DevComponents.DotNetBar.ButtonX()
        Me.txtArchivoLogo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnEPagos = New DevComponents.DotNetBar.ButtonX()
        Me.txtCarpetaPagos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblCarpetaPagos = New DevComponents.DotNetBar.LabelX()
        Me.btnEPDF = New DevComponents.DotNetBar.ButtonX()
        Me.txtCarpetaPDF = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblCarpetaPDF = New DevComponents.DotNetBar.LabelX()
        Me.btnEXML = New DevComponents.DotNetBar.ButtonX()
        Me.txtCarpetaXML = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblCarpetaXML = New DevComponents.DotNetBar.LabelX()
        Me.rbpCertificados = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexCertificados = New DevComponents.DotNetBar.PanelEx()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblResultadoAutenticacion = New DevComponents.DotNetBar.LabelX()
        Me.btnELlave = New DevComponents.DotNetBar.ButtonX()
        Me.txtArchivoLlavePrivada = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblLlavePrivada = New DevComponents.DotNetBar.LabelX()
        Me.txtConfirmar = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtContrasena = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.lblContrasena = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblTipoSello = New DevComponents.DotNetBar.LabelX()
        Me.txtRFCCertidicado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.btnECertificado = New DevComponents.DotNetBar.ButtonX()
        Me.txtHasta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDesde = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtArchivoCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lblCertificado = New DevComponents.DotNetBar.LabelX()
        Me.rbpPagare = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexPagare = New DevComponents.DotNetBar.PanelEx()
        Me.txtPagare = New System.Windows.Forms.RichTextBox()
        Me.LabelX49 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX48 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX52 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX51 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX50 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX53 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX47 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX()
        Me.lblPagare = New DevComponents.DotNetBar.LabelX()
        Me.rbpSerie = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexSerie = New DevComponents.DotNetBar.PanelEx()
        Me.lblSeries = New DevComponents.DotNetBar.LabelX()
        Me.dgvSeries = New System.Windows.Forms.DataGridView()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUltimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnVigente = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.rbpManifiesto = New DevComponents.DotNetBar.RibbonPanel()
        Me.pexManifiesto = New DevComponents.DotNetBar.PanelEx()
        Me.pxTitulo = New DevComponents.DotNetBar.PanelEx()
        Me.pxFiel = New DevComponents.DotNetBar.PanelEx()
        Me.lbxContrasenaFIEL = New DevComponents.DotNetBar.LabelX()
        Me.btnLlaveFIEL = New DevComponents.DotNetBar.ButtonX()
        Me.btnCerFIEL = New DevComponents.DotNetBar.ButtonX()
        Me.txtContrasenaFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtLlaveFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCerFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX59 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX60 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX61 = New DevComponents.DotNetBar.LabelX()
        Me.btnFirmar = New DevComponents.DotNetBar.ButtonX()
        Me.wbManifiesto = New System.Windows.Forms.WebBrowser()
        Me.LabelX62 = New DevComponents.DotNetBar.LabelX()
        Me.tabDatosGenerales = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabDomicilioFiscal = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabSucursales = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabDatosCFDI = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabAlmacenamiento = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabPagare = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabSeries = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabManifiesto = New DevComponents.DotNetBar.RibbonTabItem()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.btnSincronizar = New DevComponents.DotNetBar.ButtonX()
        Me.btnRecuperarDatosFenix = New DevComponents.DotNetBar.ButtonItem()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.itemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.labelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.itemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.labelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.itemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.labelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.itemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.DataGridViewButtonXColumn1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.buttonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.panelEx1.SuspendLayout()
        Me.rbcPestanas.SuspendLayout()
        Me.rbpEmpresa.SuspendLayout()
        Me.pexEmpresa.SuspendLayout()
        CType(Me.dgvRegimen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rbpSucursales.SuspendLayout()
        Me.pexSucursales.SuspendLayout()
        CType(Me.stcSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stcSucursales.SuspendLayout()
        Me.tabSucGenerales.SuspendLayout()
        Me.tabSucLogo.SuspendLayout()
        CType(Me.pibLogoSuc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSucDireccion.SuspendLayout()
        Me.rbpDomicilio.SuspendLayout()
        Me.pexDomicilio.SuspendLayout()
        Me.rbpAlmacenamiento.SuspendLayout()
        Me.pexAlmacenamiento.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pibLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.rbpCertificados.SuspendLayout()
        Me.pexCertificados.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.rbpPagare.SuspendLayout()
        Me.pexPagare.SuspendLayout()
        Me.rbpSerie.SuspendLayout()
        Me.pexSerie.SuspendLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rbpManifiesto.SuspendLayout()
        Me.pexManifiesto.SuspendLayout()
        Me.pxFiel.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.rbcPestanas)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.btnSincronizar)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(550, 450)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 11
        '
        'rbcPestanas
        '
        Me.rbcPestanas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbcPestanas.AutoExpand = False
        Me.rbcPestanas.BackColor = System.Drawing.Color.White
        Me.rbcPestanas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbcPestanas.Controls.Add(Me.rbpEmpresa)
        Me.rbcPestanas.Controls.Add(Me.rbpManifiesto)
        Me.rbcPestanas.Controls.Add(Me.rbpSucursales)
        Me.rbcPestanas.Controls.Add(Me.rbpDomicilio)
        Me.rbcPestanas.Controls.Add(Me.rbpAlmacenamiento)
        Me.rbcPestanas.Controls.Add(Me.rbpCertificados)
        Me.rbcPestanas.Controls.Add(Me.rbpPagare)
        Me.rbcPestanas.Controls.Add(Me.rbpSerie)
        Me.rbcPestanas.ForeColor = System.Drawing.Color.Black
        Me.rbcPestanas.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabDatosGenerales, Me.tabDomicilioFiscal, Me.tabSucursales, Me.tabDatosCFDI, Me.tabAlmacenamiento, Me.tabPagare, Me.tabSeries, Me.tabManifiesto})
        Me.rbcPestanas.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.rbcPestanas.Location = New System.Drawing.Point(0, 0)
        Me.rbcPestanas.Name = "rbcPestanas"
        Me.rbcPestanas.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.rbcPestanas.Size = New System.Drawing.Size(550, 394)
        Me.rbcPestanas.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbcPestanas.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.rbcPestanas.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.rbcPestanas.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.rbcPestanas.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.rbcPestanas.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.rbcPestanas.SystemText.QatDialogAddButton = "&Add >>"
        Me.rbcPestanas.SystemText.QatDialogCancelButton = "Cancel"
        Me.rbcPestanas.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.rbcPestanas.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.rbcPestanas.SystemText.QatDialogOkButton = "OK"
        Me.rbcPestanas.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.rbcPestanas.SystemText.QatDialogRemoveButton = "&Remove"
        Me.rbcPestanas.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.rbcPestanas.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.rbcPestanas.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.rbcPestanas.TabGroupHeight = 14
        Me.rbcPestanas.TabIndex = 0
        '
        'rbpEmpresa
        '
        Me.rbpEmpresa.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbpEmpresa.Controls.Add(Me.pexEmpresa)
        Me.rbpEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpEmpresa.Location = New System.Drawing.Point(0, 25)
        Me.rbpEmpresa.Name = "rbpEmpresa"
        Me.rbpEmpresa.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpEmpresa.Size = New System.Drawing.Size(550, 367)
        Me.rbpEmpresa.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpEmpresa.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpEmpresa.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpEmpresa.TabIndex = 0
        '
        'pexEmpresa
        '
        Me.pexEmpresa.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexEmpresa.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pexEmpresa.Controls.Add(Me.btnVerificarRFC)
        Me.pexEmpresa.Controls.Add(Me.txtSlogan)
        Me.pexEmpresa.Controls.Add(Me.lblSlogan)
        Me.pexEmpresa.Controls.Add(Me.txtCorreoElectronico)
        Me.pexEmpresa.Controls.Add(Me.lblCorreoElectronico)
        Me.pexEmpresa.Controls.Add(Me.dgvRegimen)
        Me.pexEmpresa.Controls.Add(Me.btnQuitarRegimen)
        Me.pexEmpresa.Controls.Add(Me.btnAgregarRegimen)
        Me.pexEmpresa.Controls.Add(Me.cbxRegimen)
        Me.pexEmpresa.Controls.Add(Me.txtContrasenaCuenta)
        Me.pexEmpresa.Controls.Add(Me.txtUsuarioCuenta)
        Me.pexEmpresa.Controls.Add(Me.lblRegimen)
        Me.pexEmpresa.Controls.Add(Me.txtRegistroPatronal)
        Me.pexEmpresa.Controls.Add(Me.txtCURP)
        Me.pexEmpresa.Controls.Add(Me.txtPagina)
        Me.pexEmpresa.Controls.Add(Me.txtTelefono)
        Me.pexEmpresa.Controls.Add(Me.txtNombreComercial)
        Me.pexEmpresa.Controls.Add(Me.txtRFC)
        Me.pexEmpresa.Controls.Add(Me.txtRazonSocial)
        Me.pexEmpresa.Controls.Add(Me.lblRegistroPatronal)
        Me.pexEmpresa.Controls.Add(Me.lblCURP)
        Me.pexEmpresa.Controls.Add(Me.lblPagina)
        Me.pexEmpresa.Controls.Add(Me.lblTelefono)
        Me.pexEmpresa.Controls.Add(Me.lblNombreComercial)
        Me.pexEmpresa.Controls.Add(Me.lblRFC)
        Me.pexEmpresa.Controls.Add(Me.lblRazonSocial)
        Me.pexEmpresa.Controls.Add(Me.txtSucursal)
        Me.pexEmpresa.Controls.Add(Me.lblSucursal)
        Me.pexEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexEmpresa.Location = New System.Drawing.Point(3, 0)
        Me.pexEmpresa.Name = "pexEmpresa"
        Me.pexEmpresa.Size = New System.Drawing.Size(544, 364)
        Me.pexEmpresa.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexEmpresa.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexEmpresa.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexEmpresa.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexEmpresa.Style.GradientAngle = 90
        Me.pexEmpresa.TabIndex = 0
        '
        'btnVerificarRFC
        '
        Me.btnVerificarRFC.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVerificarRFC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerificarRFC.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnVerificarRFC.Enabled = False
        Me.Highlighter1.SetHighlightOnFocus(Me.btnVerificarRFC, True)
        Me.btnVerificarRFC.Image = My.Resources.Resources.Aceptar
        Me.btnVerificarRFC.Location = New System.Drawing.Point(494, 23)
        Me.btnVerificarRFC.Name = "btnVerificarRFC"
        Me.btnVerificarRFC.Size = New System.Drawing.Size(31, 22)
        Me.btnVerificarRFC.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnVerificarRFC.TabIndex = 25
        Me.btnVerificarRFC.Tooltip = "Verificar cuentas de RFC"
        Me.btnVerificarRFC.Visible = False
        '
        'txtSlogan
        '
        Me.txtSlogan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlogan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtSlogan.Border.Class = "TextBoxBorder"
        Me.txtSlogan.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSlogan.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtSlogan, True)
        Me.txtSlogan.Location = New System.Drawing.Point(135, 205)
        Me.txtSlogan.MaxLength = 100
        Me.txtSlogan.Name = "txtSlogan"
        Me.txtSlogan.Size = New System.Drawing.Size(390, 22)
        Me.txtSlogan.TabIndex = 17
        '
        'lblSlogan
        '
        Me.lblSlogan.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblSlogan.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSlogan.ImageTextSpacing = 0
        Me.lblSlogan.Location = New System.Drawing.Point(6, 205)
        Me.lblSlogan.Name = "lblSlogan"
        Me.lblSlogan.Size = New System.Drawing.Size(126, 23)
        Me.lblSlogan.TabIndex = 16
        Me.lblSlogan.Text = "Lema publicitario:"
        Me.lblSlogan.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCorreoElectronico
        '
        Me.txtCorreoElectronico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoElectronico.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCorreoElectronico.Border.Class = "TextBoxBorder"
        Me.txtCorreoElectronico.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoElectronico.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreoElectronico.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCorreoElectronico, True)
        Me.txtCorreoElectronico.Location = New System.Drawing.Point(135, 179)
        Me.txtCorreoElectronico.MaxLength = 75
        Me.txtCorreoElectronico.Name = "txtCorreoElectronico"
        Me.txtCorreoElectronico.Size = New System.Drawing.Size(390, 22)
        Me.txtCorreoElectronico.TabIndex = 15
        '
        'lblCorreoElectronico
        '
        Me.lblCorreoElectronico.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCorreoElectronico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCorreoElectronico.ImageTextSpacing = 0
        Me.lblCorreoElectronico.Location = New System.Drawing.Point(6, 179)
        Me.lblCorreoElectronico.Name = "lblCorreoElectronico"
        Me.lblCorreoElectronico.Size = New System.Drawing.Size(126, 23)
        Me.lblCorreoElectronico.TabIndex = 14
        Me.lblCorreoElectronico.Text = "*Correo electrónico:"
        Me.lblCorreoElectronico.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvRegimen
        '
        Me.dgvRegimen.AllowUserToAddRows = False
        Me.dgvRegimen.AllowUserToDeleteRows = False
        Me.dgvRegimen.AllowUserToResizeColumns = False
        Me.dgvRegimen.AllowUserToResizeRows = False
        Me.dgvRegimen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.dgvRegimen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvRegimen.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegimen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRegimen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRegimen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idRegimen, Me.REGIMEN})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegimen.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRegimen.EnableHeadersVisualStyles = False
        Me.dgvRegimen.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvRegimen.Location = New System.Drawing.Point(301, 231)
        Me.dgvRegimen.MultiSelect = False
        Me.dgvRegimen.Name = "dgvRegimen"
        Me.dgvRegimen.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegimen.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRegimen.RowHeadersVisible = False
        Me.dgvRegimen.RowHeadersWidth = 21
        Me.dgvRegimen.Size = New System.Drawing.Size(224, 110)
        Me.dgvRegimen.TabIndex = 24
        '
        'idRegimen
        '
        Me.idRegimen.DataPropertyName = "reg_ID"
        Me.idRegimen.HeaderText = "idRegimen"
        Me.idRegimen.Name = "idRegimen"
        Me.idRegimen.ReadOnly = True
        Me.idRegimen.Visible = False
        '
        'REGIMEN
        '
        Me.REGIMEN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.REGIMEN.DataPropertyName = "reg_descripcion"
        Me.REGIMEN.HeaderText = "Sus regímenes fiscales"
        Me.REGIMEN.Name = "REGIMEN"
        Me.REGIMEN.ReadOnly = True
        '
        'btnQuitarRegimen
        '
        Me.btnQuitarRegimen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnQuitarRegimen.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnQuitarRegimen, True)
        Me.btnQuitarRegimen.Image = My.Resources.Resources.Eliminar
        Me.btnQuitarRegimen.Location = New System.Drawing.Point(181, 283)
        Me.btnQuitarRegimen.Name = "btnQuitarRegimen"
        Me.btnQuitarRegimen.Size = New System.Drawing.Size(40, 23)
        Me.btnQuitarRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnQuitarRegimen.TabIndex = 23
        Me.btnQuitarRegimen.Tooltip = "Quitar régimen de lista"
        '
        'btnAgregarRegimen
        '
        Me.btnAgregarRegimen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregarRegimen.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnAgregarRegimen, True)
        Me.btnAgregarRegimen.Image = My.Resources.Resources.Agregar1
        Me.btnAgregarRegimen.Location = New System.Drawing.Point(135, 283)
        Me.btnAgregarRegimen.Name = "btnAgregarRegimen"
        Me.btnAgregarRegimen.Size = New System.Drawing.Size(40, 23)
        Me.btnAgregarRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAgregarRegimen.TabIndex = 22
        Me.btnAgregarRegimen.Tooltip = "Agregar régimen seleccionado"
        '
        'cbxRegimen
        '
        Me.cbxRegimen.DisplayMember = "Text"
        Me.cbxRegimen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxRegimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRegimen.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxRegimen, True)
        Me.cbxRegimen.ItemHeight = 16
        Me.cbxRegimen.Location = New System.Drawing.Point(135, 257)
        Me.cbxRegimen.Name = "cbxRegimen"
        Me.cbxRegimen.Size = New System.Drawing.Size(155, 22)
        Me.cbxRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxRegimen.TabIndex = 21
        '
        'txtContrasenaCuenta
        '
        Me.txtContrasenaCuenta.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtContrasenaCuenta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasenaCuenta.Location = New System.Drawing.Point(11, 311)
        Me.txtContrasenaCuenta.Name = "txtContrasenaCuenta"
        Me.txtContrasenaCuenta.Size = New System.Drawing.Size(126, 23)
        Me.txtContrasenaCuenta.TabIndex = 20
        Me.txtContrasenaCuenta.TextAlignment = System.Drawing.StringAlignment.Far
        Me.txtContrasenaCuenta.Visible = False
        '
        'txtUsuarioCuenta
        '
        Me.txtUsuarioCuenta.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtUsuarioCuenta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUsuarioCuenta.Location = New System.Drawing.Point(11, 332)
        Me.txtUsuarioCuenta.Name = "txtUsuarioCuenta"
        Me.txtUsuarioCuenta.Size = New System.Drawing.Size(126, 23)
        Me.txtUsuarioCuenta.TabIndex = 20
        Me.txtUsuarioCuenta.TextAlignment = System.Drawing.StringAlignment.Far
        Me.txtUsuarioCuenta.Visible = False
        '
        'lblRegimen
        '
        Me.lblRegimen.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblRegimen.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRegimen.ImageTextSpacing = 0
        Me.lblRegimen.Location = New System.Drawing.Point(6, 257)
        Me.lblRegimen.Name = "lblRegimen"
        Me.lblRegimen.Size = New System.Drawing.Size(126, 23)
        Me.lblRegimen.TabIndex = 20
        Me.lblRegimen.Text = "*Régimen fiscal:"
        Me.lblRegimen.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRegistroPatronal
        '
        Me.txtRegistroPatronal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRegistroPatronal.Border.Class = "TextBoxBorder"
        Me.txtRegistroPatronal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRegistroPatronal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegistroPatronal.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRegistroPatronal, True)
        Me.txtRegistroPatronal.Location = New System.Drawing.Point(135, 231)
        Me.txtRegistroPatronal.MaxLength = 20
        Me.txtRegistroPatronal.Name = "txtRegistroPatronal"
        Me.txtRegistroPatronal.Size = New System.Drawing.Size(155, 22)
        Me.txtRegistroPatronal.TabIndex = 19
        '
        'txtCURP
        '
        Me.txtCURP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCURP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCURP.Border.Class = "TextBoxBorder"
        Me.txtCURP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCURP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURP.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCURP, True)
        Me.txtCURP.Location = New System.Drawing.Point(135, 153)
        Me.txtCURP.MaxLength = 18
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Size = New System.Drawing.Size(155, 22)
        Me.txtCURP.TabIndex = 13
        '
        'txtPagina
        '
        Me.txtPagina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPagina.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtPagina.Border.Class = "TextBoxBorder"
        Me.txtPagina.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPagina.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPagina.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPagina, True)
        Me.txtPagina.Location = New System.Drawing.Point(135, 127)
        Me.txtPagina.MaxLength = 250
        Me.txtPagina.Name = "txtPagina"
        Me.txtPagina.Size = New System.Drawing.Size(390, 22)
        Me.txtPagina.TabIndex = 11
        '
        'txtTelefono
        '
        Me.txtTelefono.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtTelefono.Border.Class = "TextBoxBorder"
        Me.txtTelefono.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefono.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtTelefono, True)
        Me.txtTelefono.Location = New System.Drawing.Point(135, 101)
        Me.txtTelefono.MaxLength = 50
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(155, 22)
        Me.txtTelefono.TabIndex = 9
        '
        'txtNombreComercial
        '
        Me.txtNombreComercial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreComercial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombreComercial.Border.Class = "TextBoxBorder"
        Me.txtNombreComercial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreComercial.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNombreComercial, True)
        Me.txtNombreComercial.Location = New System.Drawing.Point(135, 75)
        Me.txtNombreComercial.MaxLength = 255
        Me.txtNombreComercial.Name = "txtNombreComercial"
        Me.txtNombreComercial.Size = New System.Drawing.Size(390, 22)
        Me.txtNombreComercial.TabIndex = 7
        '
        'txtRFC
        '
        Me.txtRFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRFC, True)
        Me.txtRFC.Location = New System.Drawing.Point(301, 23)
        Me.txtRFC.MaxLength = 13
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(187, 22)
        Me.txtRFC.TabIndex = 3
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRazonSocial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRazonSocial.Border.Class = "TextBoxBorder"
        Me.txtRazonSocial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRazonSocial.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRazonSocial, True)
        Me.txtRazonSocial.Location = New System.Drawing.Point(135, 49)
        Me.txtRazonSocial.MaxLength = 255
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(390, 22)
        Me.txtRazonSocial.TabIndex = 5
        '
        'lblRegistroPatronal
        '
        Me.lblRegistroPatronal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblRegistroPatronal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRegistroPatronal.ImageTextSpacing = 0
        Me.lblRegistroPatronal.Location = New System.Drawing.Point(6, 231)
        Me.lblRegistroPatronal.Name = "lblRegistroPatronal"
        Me.lblRegistroPatronal.Size = New System.Drawing.Size(126, 23)
        Me.lblRegistroPatronal.TabIndex = 18
        Me.lblRegistroPatronal.Text = "Reg.  patronal:"
        Me.lblRegistroPatronal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblCURP
        '
        Me.lblCURP.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCURP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCURP.ImageTextSpacing = 0
        Me.lblCURP.Location = New System.Drawing.Point(6, 153)
        Me.lblCURP.Name = "lblCURP"
        Me.lblCURP.Size = New System.Drawing.Size(126, 23)
        Me.lblCURP.TabIndex = 12
        Me.lblCURP.Text = "CURP:"
        Me.lblCURP.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblPagina
        '
        Me.lblPagina.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblPagina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPagina.ImageTextSpacing = 0
        Me.lblPagina.Location = New System.Drawing.Point(6, 127)
        Me.lblPagina.Name = "lblPagina"
        Me.lblPagina.Size = New System.Drawing.Size(126, 23)
        Me.lblPagina.TabIndex = 10
        Me.lblPagina.Text = "Sitio web:"
        Me.lblPagina.TextAlignment = System.Drawing.StringAlignment.Far
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
