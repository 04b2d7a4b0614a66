Partial Class frmConfiguracion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracion))
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtTasaIEPS = New System.Windows.Forms.TextBox()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtTasaIVA = New System.Windows.Forms.TextBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.dgvImpLocales = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.loc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_usar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtTasaIVARetFletes = New System.Windows.Forms.TextBox()
        Me.txtTasaISRRet = New System.Windows.Forms.TextBox()
        Me.txtTasaIVARet = New System.Windows.Forms.TextBox()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TabItemConfImpuestos = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chbTotalesEditablesConst = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMostrarOrdenCompra = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMostrarPropinas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMostrarDias = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbISHIncluido = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbIEPSIncluido = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtDigitos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.chbIVAIncluido = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chbTicketViejo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbAutenticacion = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbTicket = New System.Windows.Forms.RadioButton()
        Me.rbPapel = New System.Windows.Forms.RadioButton()
        Me.chbAutoImprimir = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbAutoGenerarPDF = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbAutoEnviarCorreo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TabGenerales = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.lblNombreRespaldo = New DevComponents.DotNetBar.LabelX()
        Me.rdbNuevoRespaldo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnRutaCrearRespaldo = New DevComponents.DotNetBar.ButtonX()
        Me.rdbRutaRespaldo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnRespaldar = New DevComponents.DotNetBar.ButtonX()
        Me.txtRutaNuevoRespaldo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lbxRespaldos = New System.Windows.Forms.ListBox()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.rdbCargarRespaldo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnRutaCargarRespaldo = New DevComponents.DotNetBar.ButtonX()
        Me.rdbRutaCargarRespaldo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnCargarRespaldo = New DevComponents.DotNetBar.ButtonX()
        Me.txtRutaCargarRespaldo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tabRespaldos = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.btnRestart = New System.Windows.Forms.Button()
        Me.lblRecord = New DevComponents.DotNetBar.LabelX()
        Me.lblTitClicks = New DevComponents.DotNetBar.LabelX()
        Me.lblClicks = New DevComponents.DotNetBar.LabelX()
        Me.lblTitSeg = New DevComponents.DotNetBar.LabelX()
        Me.lblSegundos = New DevComponents.DotNetBar.LabelX()
        Me.lblInstrucciones = New DevComponents.DotNetBar.LabelX()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.lblAcecade = New DevComponents.DotNetBar.LabelX()
        Me.tabAcecaDe = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.lblHerramientas = New DevComponents.DotNetBar.LabelX()
        Me.lblDescrHerramientas = New DevComponents.DotNetBar.LabelX()
        Me.btnRepararBD = New DevComponents.DotNetBar.ButtonX()
        Me.btnProbarConexion = New DevComponents.DotNetBar.ButtonX()
        Me.btnActualizar = New DevComponents.DotNetBar.ButtonX()
        Me.TabHerramientas = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.btnGuardar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnRestablecer = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.dgvImpLocales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Controls.Add(Me.TabControlPanel6)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.ForeColor = System.Drawing.Color.Black
        Me.TabControl1.Location = New System.Drawing.Point(1, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(582, 298)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.Metro
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItemConfImpuestos)
        Me.TabControl1.Tabs.Add(Me.TabGenerales)
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.tabRespaldos)
        Me.TabControl1.Tabs.Add(Me.TabHerramientas)
        Me.TabControl1.Tabs.Add(Me.tabAcecaDe)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.AutoScroll = True
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel2)
        Me.TabControlPanel2.Controls.Add(Me.GroupPanel1)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 0
        Me.TabControlPanel2.TabItem = Me.TabItemConfImpuestos
        '
        'GroupPanel3
        '
        Me.GroupPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.LabelX8)
        Me.GroupPanel3.Controls.Add(Me.txtTasaIEPS)
        Me.GroupPanel3.Controls.Add(Me.LabelX10)
        Me.GroupPanel3.Controls.Add(Me.txtTasaIVA)
        Me.GroupPanel3.Controls.Add(Me.LabelX4)
        Me.GroupPanel3.Controls.Add(Me.LabelX3)
        Me.GroupPanel3.Location = New System.Drawing.Point(7, 7)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(552, 82)
        '
        '
        '
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.TabIndex = 27
        Me.GroupPanel3.Text = "IMPUESTOS TRASLADADOS"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(2, 30)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(96, 23)
        Me.LabelX8.TabIndex = 3
        Me.LabelX8.Text = "IEPS %:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTasaIEPS
        '
        Me.txtTasaIEPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTasaIEPS.ForeColor = System.Drawing.Color.Black
        Me.txtTasaIEPS.Location = New System.Drawing.Point(104, 31)
        Me.txtTasaIEPS.Name = "txtTasaIEPS"
        Me.txtTasaIEPS.Size = New System.Drawing.Size(53, 22)
        Me.txtTasaIEPS.TabIndex = 4
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(2, 3)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(96, 23)
        Me.LabelX10.TabIndex = 0
        Me.LabelX10.Text = "IVA %:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTasaIVA
        '
        Me.txtTasaIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTasaIVA.ForeColor = System.Drawing.Color.Black
        Me.txtTasaIVA.Location = New System.Drawing.Point(104, 4)
        Me.txtTasaIVA.Name = "txtTasaIVA"
        Me.txtTasaIVA.Size = New System.Drawing.Size(53, 22)
        Me.txtTasaIVA.TabIndex = 1
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(163, 31)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(330, 23)
        Me.LabelX4.TabIndex = 5
        Me.LabelX4.Text = "Impuesto Especial sobre Producción y Servicios."
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(163, 4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(330, 23)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "Impuesto al Valor Agregado."
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel2.AutoScroll = True
        Me.GroupPanel2.AutoScrollMinSize = New System.Drawing.Size(0, 20)
        Me.GroupPanel2.AutoSize = True
        Me.GroupPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.dgvImpLocales)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.LabelX23)
        Me.GroupPanel2.Controls.Add(Me.LabelX21)
        Me.GroupPanel2.Controls.Add(Me.LabelX12)
        Me.GroupPanel2.Location = New System.Drawing.Point(7, 209)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(554, 162)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 1
        Me.GroupPanel2.Text = "IMPUESTOS LOCALES"
        '
        'dgvImpLocales
        '
        Me.dgvImpLocales.AllowUserToAddRows = False
        Me.dgvImpLocales.AllowUserToDeleteRows = False
        Me.dgvImpLocales.AllowUserToResizeColumns = False
        Me.dgvImpLocales.AllowUserToResizeRows = False
        Me.dgvImpLocales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvImpLocales.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvImpLocales.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpLocales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvImpLocales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImpLocales.ColumnHeadersVisible = False
        Me.dgvImpLocales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.loc_ID, Me.loc_nombre, Me.loc_tasa, Me.loc_tipo, Me.loc_usar})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvImpLocales.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvImpLocales.EnableHeadersVisualStyles = False
        Me.dgvImpLocales.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvImpLocales.HighlightSelectedColumnHeaders = False
        Me.dgvImpLocales.Location = New System.Drawing.Point(7, 43)
        Me.dgvImpLocales.Name = "dgvImpLocales"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpLocales.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvImpLocales.RowHeadersVisible = False
        Me.dgvImpLocales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvImpLocales.Size = New System.Drawing.Size(522, 90)
        Me.dgvImpLocales.TabIndex = 0
        '
        'loc_ID
        '
        Me.loc_ID.DataPropertyName = "loc_ID"
        Me.loc_ID.HeaderText = "loc_ID"
        Me.loc_ID.Name = "loc_ID"
        Me.loc_ID.ReadOnly = True
        Me.loc_ID.Visible = False
        '
        'loc_nombre
        '
        Me.loc_nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.loc_nombre.DataPropertyName = "loc_nombre"
        Me.loc_nombre.HeaderText = "loc_nombre"
        Me.loc_nombre.Name = "loc_nombre"
        Me.loc_nombre.ReadOnly = True
        '
        'loc_tasa
        '
        Me.loc_tasa.DataPropertyName = "loc_tasa"
        Me.loc_tasa.HeaderText = "loc_tasa"
        Me.loc_tasa.Name = "loc_tasa"
        Me.loc_tasa.ReadOnly = True
        Me.loc_tasa.Width = 30
        '
        'loc_tipo
        '
        Me.loc_tipo.DataPropertyName = "loc_tipoimpuestoID"
        Me.loc_tipo.HeaderText = "loc_tipo"
        Me.loc_tipo.Name = "loc_tipo"
        Me.loc_tipo.ReadOnly = True
        Me.loc_tipo.Visible = False
        '
        'loc_usar
        '
        Me.loc_usar.DataPropertyName = "loc_usar"
        Me.loc_usar.HeaderText = "loc_usar"
        Me.loc_usar.Name = "loc_usar"
        Me.loc_usar.Width = 30
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(1, -2)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(512, 23)
        Me.LabelX11.TabIndex = 0
        Me.LabelX11.Text = "Seleccione los impuestos locales que siempre se cargarán en sus comprobantes CFDI" & _
            "."
        '
        'LabelX23
        '
        Me.LabelX23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.ForeColor = System.Drawing.Color.Black
        Me.LabelX23.Location = New System.Drawing.Point(493, 20)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(45, 19)
        Me.LabelX23.TabIndex = 3
        Me.LabelX23.Text = "Agregar"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX21
        '
        Me.LabelX21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.ForeColor = System.Drawing.Color.Black
        Me.LabelX21.Location = New System.Drawing.Point(463, 20)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(34, 19)
        Me.LabelX21.TabIndex = 2
        Me.LabelX21.Text = "Tasa"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX12
        '
        Me.LabelX12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(1, 20)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(424, 19)
        Me.LabelX12.TabIndex = 1
        Me.LabelX12.Text = "Impuestos locales"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.LabelX25)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.txtTasaIVARetFletes)
        Me.GroupPanel1.Controls.Add(Me.txtTasaISRRet)
        Me.GroupPanel1.Controls.Add(Me.txtTasaIVARet)
        Me.GroupPanel1.Controls.Add(Me.LabelX24)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX9)
        Me.GroupPanel1.Location = New System.Drawing.Point(7, 95)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(552, 108)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.Text = "IMPUESTOS RETENIDOS"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(2, 56)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(96, 23)
        Me.LabelX7.TabIndex = 6
        Me.LabelX7.Text = "ISR Ret %:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX25
        '
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX25.ForeColor = System.Drawing.Color.Black
        Me.LabelX25.Location = New System.Drawing.Point(2, 28)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(96, 23)
        Me.LabelX25.TabIndex = 3
        Me.LabelX25.Text = "IVA Ret Fletes %:"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(2, 1)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(96, 23)
        Me.LabelX6.TabIndex = 0
        Me.LabelX6.Text = "IVA Ret %:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTasaIVARetFletes
        '
        Me.txtTasaIVARetFletes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTasaIVARetFletes.ForeColor = System.Drawing.Color.Black
        Me.txtTasaIVARetFletes.Location = New System.Drawing.Point(104, 30)
        Me.txtTasaIVARetFletes.Name = "txtTasaIVARetFletes"
        Me.txtTasaIVARetFletes.Size = New System.Drawing.Size(53, 22)
        Me.txtTasaIVARetFletes.TabIndex = 4
        '
        'txtTasaISRRet
        '
        Me.txtTasaISRRet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTasaISRRet.ForeColor = System.Drawing.Color.Black
        Me.txtTasaISRRet.Location = New System.Drawing.Point(104, 58)
        Me.txtTasaISRRet.Name = "txtTasaISRRet"
        Me.txtTasaISRRet.Size = New System.Drawing.Size(53, 22)
        Me.txtTasaISRRet.TabIndex = 7
        '
        'txtTasaIVARet
        '
        Me.txtTasaIVARet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTasaIVARet.ForeColor = System.Drawing.Color.Black
        Me.txtTasaIVARet.Location = New System.Drawing.Point(104, 2)
        Me.txtTasaIVARet.Name = "txtTasaIVARet"
        Me.txtTasaIVARet.Size = New System.Drawing.Size(53, 22)
        Me.txtTasaIVARet.TabIndex = 1
        '
        'LabelX24
        '
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.ForeColor = System.Drawing.Color.Black
        Me.LabelX24.Location = New System.Drawing.Point(163, 30)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(330, 23)
        Me.LabelX24.TabIndex = 5
        Me.LabelX24.Text = "Impuesto al Valor Agregado Retenido para Fletes (Carta porte)."
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(163, 58)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(330, 23)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "Impuesto Sobre la Renta Retenido."
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(163, 2)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(330, 23)
        Me.LabelX9.TabIndex = 2
        Me.LabelX9.Text = "Impuesto al Valor Agregado Retenido."
        '
        'TabItemConfImpuestos
        '
        Me.TabItemConfImpuestos.AttachedControl = Me.TabControlPanel2
        Me.TabItemConfImpuestos.Name = "TabItemConfImpuestos"
        Me.TabItemConfImpuestos.Text = "Impuestos predeterminados"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.GroupPanel4)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TabItem1
        '
        'GroupPanel4
        '
        Me.GroupPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.chbTotalesEditablesConst)
        Me.GroupPanel4.Controls.Add(Me.chbMostrarOrdenCompra)
        Me.GroupPanel4.Controls.Add(Me.chbMostrarPropinas)
        Me.GroupPanel4.Controls.Add(Me.chbMostrarDias)
        Me.GroupPanel4.Controls.Add(Me.chbISHIncluido)
        Me.GroupPanel4.Controls.Add(Me.chbIEPSIncluido)
        Me.GroupPanel4.Controls.Add(Me.LabelX15)
        Me.GroupPanel4.Controls.Add(Me.txtDigitos)
        Me.GroupPanel4.Controls.Add(Me.LabelX16)
        Me.GroupPanel4.Controls.Add(Me.LabelX14)
        Me.GroupPanel4.Controls.Add(Me.chbIVAIncluido)
        Me.GroupPanel4.Location = New System.Drawing.Point(11, 4)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(560, 252)
        '
        '
        '
        Me.GroupPanel4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel4.Style.BackColorGradientAngle = 90
        Me.GroupPanel4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderBottomWidth = 1
        Me.GroupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderLeftWidth = 1
        Me.GroupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderRightWidth = 1
        Me.GroupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderTopWidth = 1
        Me.GroupPanel4.Style.CornerDiameter = 4
        Me.GroupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel4.TabIndex = 0
        Me.GroupPanel4.Text = "Cálculo de Totales"
        '
        'chbTotalesEditablesConst
        '
        Me.chbTotalesEditablesConst.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbTotalesEditablesConst.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbTotalesEditablesConst.ForeColor = System.Drawing.Color.Black
        Me.chbTotalesEditablesConst.Location = New System.Drawing.Point(311, 104)
        Me.chbTotalesEditablesConst.Name = "chbTotalesEditablesConst"
        Me.chbTotalesEditablesConst.Size = New System.Drawing.Size(246, 23)
        Me.chbTotalesEditablesConst.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SuperTooltip1.SetSuperTooltip(Me.chbTotalesEditablesConst, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar propinas", "", "Permite agregar a su factura impresa un concepto de propinas. El cual no es deduc" & _
                    "ible de impuestos ni es reflejado en el total del formato XML.", My.Resources.Resources.coins_in_hand, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.chbTotalesEditablesConst.TabIndex = 8
        Me.chbTotalesEditablesConst.Text = "Permitir editar los totales (Mod.Constructores)"
        '
        'chbMostrarOrdenCompra
        '
        Me.chbMostrarOrdenCompra.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbMostrarOrdenCompra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbMostrarOrdenCompra.ForeColor = System.Drawing.Color.Black
        Me.chbMostrarOrdenCompra.Location = New System.Drawing.Point(311, 81)
        Me.chbMostrarOrdenCompra.Name = "chbMostrarOrdenCompra"
        Me.chbMostrarOrdenCompra.Size = New System.Drawing.Size(239, 23)
        Me.chbMostrarOrdenCompra.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbMostrarOrdenCompra.TabIndex = 7
        Me.chbMostrarOrdenCompra.Text = "Mostrar No. proveedor y orden de compra."
        '
        'chbMostrarPropinas
        '
        Me.chbMostrarPropinas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbMostrarPropinas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbMostrarPropinas.ForeColor = System.Drawing.Color.Black
        Me.chbMostrarPropinas.Location = New System.Drawing.Point(311, 58)
        Me.chbMostrarPropinas.Name = "chbMostrarPropinas"
        Me.chbMostrarPropinas.Size = New System.Drawing.Size(239, 23)
        Me.chbMostrarPropinas.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SuperTooltip1.SetSuperTooltip(Me.chbMostrarPropinas, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar propinas", "", "Permite agregar a su factura impresa un concepto de propinas. El cual no es deduc" & _
                    "ible de impuestos ni es reflejado en el total del formato XML.", My.Resources.Resources.coins_in_hand, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.chbMostrarPropinas.TabIndex = 7
        Me.chbMostrarPropinas.Text = "Mostrar propinas"
        '
        'chbMostrarDias
        '
        Me.chbMostrarDias.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbMostrarDias.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbMostrarDias.ForeColor = System.Drawing.Color.Black
        Me.chbMostrarDias.Location = New System.Drawing.Point(311, 35)
        Me.chbMostrarDias.Name = "chbMostrarDias"
        Me.chbMostrarDias.Size = New System.Drawing.Size(239, 23)
        Me.chbMostrarDias.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbMostrarDias.TabIndex = 7
        Me.chbMostrarDias.Text = "Mostrar columna días"
        '
        'chbISHIncluido
        '
        Me.chbISHIncluido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbISHIncluido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbISHIncluido.ForeColor = System.Drawing.Color.Black
        Me.chbISHIncluido.Location = New System.Drawing.Point(3, 58)
        Me.chbISHIncluido.Name = "chbISHIncluido"
        Me.chbISHIncluido.Size = New System.Drawing.Size(275, 23)
        Me.chbISHIncluido.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbISHIncluido.TabIndex = 6
        Me.chbISHIncluido.Text = "Calcular precio con  ISH incluido"
        '
        'chbIEPSIncluido
        '
        Me.chbIEPSIncluido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbIEPSIncluido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbIEPSIncluido.ForeColor = System.Drawing.Color.Black
        Me.chbIEPSIncluido.Location = New System.Drawing.Point(3, 35)
        Me.chbIEPSIncluido.Name = "chbIEPSIncluido"
        Me.chbIEPSIncluido.Size = New System.Drawing.Size(275, 23)
        Me.chbIEPSIncluido.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbIEPSIncluido.TabIndex = 5
        Me.chbIEPSIncluido.Text = "Calcular precio con  IEPS incluido"
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(474, 12)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(76, 23)
        Me.LabelX15.TabIndex = 3
        Me.LabelX15.Text = "decimales."
        '
        'txtDigitos
        '
        Me.txtDigitos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDigitos.Border.Class = "TextBoxBorder"
        Me.txtDigitos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDigitos.ForeColor = System.Drawing.Color.Black
        Me.txtDigitos.Location = New System.Drawing.Point(442, 12)
        Me.txtDigitos.MaxLength = 1
        Me.txtDigitos.Name = "txtDigitos"
        Me.txtDigitos.Size = New System.Drawing.Size(26, 22)
        Me.txtDigitos.TabIndex = 2
        Me.txtDigitos.Text = "2"
        '
        'LabelX16
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.ForeColor = System.Drawing.Color.Black
        Me.LabelX16.Location = New System.Drawing.Point(3, 81)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(299, 34)
        Me.LabelX16.TabIndex = 1
        Me.LabelX16.Text = "(Para calcular ISH es necesario agregar el impuesto local " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a su comprobante)"
        '
        'LabelX14
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.ForeColor = System.Drawing.Color.Black
        Me.LabelX14.Location = New System.Drawing.Point(255, 12)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(181, 23)
        Me.LabelX14.TabIndex = 1
        Me.LabelX14.Text = "Redondear cantidades a :"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chbIVAIncluido
        '
        Me.chbIVAIncluido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbIVAIncluido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbIVAIncluido.ForeColor = System.Drawing.Color.Black
        Me.chbIVAIncluido.Location = New System.Drawing.Point(3, 12)
        Me.chbIVAIncluido.Name = "chbIVAIncluido"
        Me.chbIVAIncluido.Size = New System.Drawing.Size(275, 23)
        Me.chbIVAIncluido.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbIVAIncluido.TabIndex = 0
        Me.chbIVAIncluido.Text = "Calcular precio con  IVA incluido"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel3
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "Cálculos"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.TableLayoutPanel1)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TabGenerales
        Me.TabControlPanel5.Tag = "582"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupPanel6, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupPanel5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 269.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(580, 269)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'GroupPanel6
        '
        Me.GroupPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel6.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.chbTicketViejo)
        Me.GroupPanel6.Controls.Add(Me.chbAutenticacion)
        Me.GroupPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel6.Location = New System.Drawing.Point(295, 3)
        Me.GroupPanel6.Margin = New System.Windows.Forms.Padding(5, 3, 10, 10)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(275, 256)
        '
        '
        '
        Me.GroupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel6.Style.BackColorGradientAngle = 90
        Me.GroupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderBottomWidth = 1
        Me.GroupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderLeftWidth = 1
        Me.GroupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderRightWidth = 1
        Me.GroupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderTopWidth = 1
        Me.GroupPanel6.Style.CornerDiameter = 4
        Me.GroupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel6.TabIndex = 7
        Me.GroupPanel6.Text = "Acciones predeterminadas al iniciar programa"
        '
        'chbTicketViejo
        '
        Me.chbTicketViejo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbTicketViejo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbTicketViejo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbTicketViejo.ForeColor = System.Drawing.Color.Black
        Me.chbTicketViejo.Location = New System.Drawing.Point(12, 35)
        Me.chbTicketViejo.Name = "chbTicketViejo"
        Me.chbTicketViejo.Size = New System.Drawing.Size(255, 23)
        Me.chbTicketViejo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbTicketViejo.TabIndex = 1
        Me.chbTicketViejo.Text = "Imprimir ticket compatibilidad tiqueteras."
        '
        'chbAutenticacion
        '
        Me.chbAutenticacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbAutenticacion.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbAutenticacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutenticacion.ForeColor = System.Drawing.Color.Black
        Me.chbAutenticacion.Location = New System.Drawing.Point(12, 6)
        Me.chbAutenticacion.Name = "chbAutenticacion"
        Me.chbAutenticacion.Size = New System.Drawing.Size(255, 23)
        Me.chbAutenticacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbAutenticacion.TabIndex = 1
        Me.chbAutenticacion.Text = "Pedir contraseña al iniciar programa."
        '
        'GroupPanel5
        '
        Me.GroupPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel5.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.rbTicket)
        Me.GroupPanel5.Controls.Add(Me.rbPapel)
        Me.GroupPanel5.Controls.Add(Me.chbAutoImprimir)
        Me.GroupPanel5.Controls.Add(Me.cbxImpresora)
        Me.GroupPanel5.Controls.Add(Me.chbAutoGenerarPDF)
        Me.GroupPanel5.Controls.Add(Me.chbAutoEnviarCorreo)
        Me.GroupPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel5.Location = New System.Drawing.Point(10, 3)
        Me.GroupPanel5.Margin = New System.Windows.Forms.Padding(10, 3, 5, 10)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(275, 256)
        '
        '
        '
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel5.TabIndex = 6
        Me.GroupPanel5.Text = "Acciones predeterminadas al generar CFDI"
        '
        'rbTicket
        '
        Me.rbTicket.AutoSize = True
        Me.rbTicket.BackColor = System.Drawing.Color.Transparent
        Me.rbTicket.Enabled = False
        Me.rbTicket.ForeColor = System.Drawing.Color.Black
        Me.rbTicket.Location = New System.Drawing.Point(128, 9)
        Me.rbTicket.Name = "rbTicket"
        Me.rbTicket.Size = New System.Drawing.Size(54, 17)
        Me.rbTicket.TabIndex = 19
        Me.rbTicket.Text = "Ticket"
        Me.rbTicket.UseVisualStyleBackColor = False
        '
        'rbPapel
        '
        Me.rbPapel.AutoSize = True
        Me.rbPapel.BackColor = System.Drawing.Color.Transparent
        Me.rbPapel.Checked = True
        Me.rbPapel.Enabled = False
        Me.rbPapel.ForeColor = System.Drawing.Color.Black
        Me.rbPapel.Location = New System.Drawing.Point(185, 9)
        Me.rbPapel.Name = "rbPapel"
        Me.rbPapel.Size = New System.Drawing.Size(62, 17)
        Me.rbPapel.TabIndex = 20
        Me.rbPapel.TabStop = True
        Me.rbPapel.Text = "Normal"
        Me.rbPapel.UseVisualStyleBackColor = False
        '
        'chbAutoImprimir
        '
        Me.chbAutoImprimir.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbAutoImprimir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutoImprimir.ForeColor = System.Drawing.Color.Black
        Me.chbAutoImprimir.Location = New System.Drawing.Point(12, 6)
        Me.chbAutoImprimir.Name = "chbAutoImprimir"
        Me.chbAutoImprimir.Size = New System.Drawing.Size(185, 23)
        Me.chbAutoImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbAutoImprimir.TabIndex = 1
        Me.chbAutoImprimir.Text = "Imprimir en..."
        '
        'cbxImpresora
        '
        Me.cbxImpresora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxImpresora.DisplayMember = "Text"
        Me.cbxImpresora.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.Enabled = False
        Me.cbxImpresora.ForeColor = System.Drawing.Color.Black
        Me.cbxImpresora.FormattingEnabled = True
        Me.cbxImpresora.ItemHeight = 16
        Me.cbxImpresora.Location = New System.Drawing.Point(12, 35)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(239, 22)
        Me.cbxImpresora.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxImpresora.TabIndex = 18
        '
        'chbAutoGenerarPDF
        '
        Me.chbAutoGenerarPDF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbAutoGenerarPDF.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbAutoGenerarPDF.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutoGenerarPDF.ForeColor = System.Drawing.Color.Black
        Me.chbAutoGenerarPDF.Location = New System.Drawing.Point(12, 71)
        Me.chbAutoGenerarPDF.Name = "chbAutoGenerarPDF"
        Me.chbAutoGenerarPDF.Size = New System.Drawing.Size(192, 23)
        Me.chbAutoGenerarPDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbAutoGenerarPDF.TabIndex = 1
        Me.chbAutoGenerarPDF.Text = "Generar PDF."
        '
        'chbAutoEnviarCorreo
        '
        Me.chbAutoEnviarCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbAutoEnviarCorreo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbAutoEnviarCorreo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutoEnviarCorreo.ForeColor = System.Drawing.Color.Black
        Me.chbAutoEnviarCorreo.Location = New System.Drawing.Point(12, 100)
        Me.chbAutoEnviarCorreo.Name = "chbAutoEnviarCorreo"
        Me.chbAutoEnviarCorreo.Size = New System.Drawing.Size(224, 23)
        Me.chbAutoEnviarCorreo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbAutoEnviarCorreo.TabIndex = 1
        Me.chbAutoEnviarCorreo.Text = "Enviar correo electrónico al cliente."
        '
        'TabGenerales
        '
        Me.TabGenerales.AttachedControl = Me.TabControlPanel5
        Me.TabGenerales.Name = "TabGenerales"
        Me.TabGenerales.Text = "Generales"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.TableLayoutPanel2)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 6
        Me.TabControlPanel6.TabItem = Me.tabRespaldos
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupPanel7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupPanel8, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.ForeColor = System.Drawing.Color.Black
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 269.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(580, 269)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'GroupPanel7
        '
        Me.GroupPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel7.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.LabelX26)
        Me.GroupPanel7.Controls.Add(Me.lblNombreRespaldo)
        Me.GroupPanel7.Controls.Add(Me.rdbNuevoRespaldo)
        Me.GroupPanel7.Controls.Add(Me.btnRutaCrearRespaldo)
        Me.GroupPanel7.Controls.Add(Me.rdbRutaRespaldo)
        Me.GroupPanel7.Controls.Add(Me.btnRespaldar)
        Me.GroupPanel7.Controls.Add(Me.txtRutaNuevoRespaldo)
        Me.GroupPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel7.Location = New System.Drawing.Point(10, 3)
        Me.GroupPanel7.Margin = New System.Windows.Forms.Padding(10, 3, 5, 10)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(275, 256)
        '
        '
        '
        Me.GroupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel7.Style.BackColorGradientAngle = 90
        Me.GroupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderBottomWidth = 1
        Me.GroupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderLeftWidth = 1
        Me.GroupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderRightWidth = 1
        Me.GroupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderTopWidth = 1
        Me.GroupPanel7.Style.CornerDiameter = 4
        Me.GroupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel7.TabIndex = 0
        Me.GroupPanel7.Text = "Crear nuevo respaldo"
        '
        'LabelX26
        '
        Me.LabelX26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.ForeColor = System.Drawing.Color.Black
        Me.LabelX26.Location = New System.Drawing.Point(5, 3)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(261, 44)
        Me.LabelX26.TabIndex = 0
        Me.LabelX26.Text = "Respalde toda la información de su sistema para migrarse a otra PC o crear una co" & _
            "pia de seguridad.           "
        Me.LabelX26.WordWrap = True
        '
        'lblNombreRespaldo
        '
        Me.lblNombreRespaldo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombreRespaldo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblNombreRespaldo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombreRespaldo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreRespaldo.ForeColor = System.Drawing.Color.Black
        Me.lblNombreRespaldo.Location = New System.Drawing.Point(5, 127)
        Me.lblNombreRespaldo.Name = "lblNombreRespaldo"
        Me.lblNombreRespaldo.Size = New System.Drawing.Size(258, 47)
        Me.lblNombreRespaldo.TabIndex = 5
        Me.lblNombreRespaldo.Text = " "
        Me.lblNombreRespaldo.WordWrap = True
        '
        'rdbNuevoRespaldo
        '
        Me.rdbNuevoRespaldo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rdbNuevoRespaldo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rdbNuevoRespaldo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rdbNuevoRespaldo.Checked = True
        Me.rdbNuevoRespaldo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rdbNuevoRespaldo.CheckValue = "Y"
        Me.rdbNuevoRespaldo.ForeColor = System.Drawing.Color.Black
        Me.rdbNuevoRespaldo.Location = New System.Drawing.Point(5, 53)
        Me.rdbNuevoRespaldo.Name = "rdbNuevoRespaldo"
        Me.rdbNuevoRespaldo.Size = New System.Drawing.Size(163, 18)
        Me.rdbNuevoRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rdbNuevoRespaldo.TabIndex = 1
        Me.rdbNuevoRespaldo.Text = "Crear nuevo respaldo"
        '
        'btnRutaCrearRespaldo
        '
        Me.btnRutaCrearRespaldo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRutaCrearRespaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRutaCrearRespaldo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRutaCrearRespaldo.Enabled = False
        Me.btnRutaCrearRespaldo.Image = Global.My.Resources.Resources.folder
        Me.btnRutaCrearRespaldo.Location = New System.Drawing.Point(191, 76)
        Me.btnRutaCrearRespaldo.Name = "btnRutaCrearRespaldo"
        Me.btnRutaCrearRespaldo.Size = New System.Drawing.Size(74, 23)
        Me.btnRutaCrearRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnRutaCrearRespaldo.TabIndex = 3
        Me.btnRutaCrearRespaldo.Text = "Buscar"
        '
        'rdbRutaRespaldo
        '
        Me.rdbRutaRespaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbRutaRespaldo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rdbRutaRespaldo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rdbRutaRespaldo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rdbRutaRespaldo.ForeColor = System.Drawing.Color.Black
        Me.rdbRutaRespaldo.Location = New System.Drawing.Point(5, 77)
        Me.rdbRutaRespaldo.Name = "rdbRutaRespaldo"
        Me.rdbRutaRespaldo.Size = New System.Drawing.Size(180, 18)
        Me.rdbRutaRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rdbRutaRespaldo.TabIndex = 2
        Me.rdbRutaRespaldo.Text = "Crear nuevo respaldo en..."
        '
        'btnRespaldar
        '
        Me.btnRespaldar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRespaldar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRespaldar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRespaldar.Image = Global.My.Resources.Resources.database_save
        Me.btnRespaldar.Location = New System.Drawing.Point(152, 191)
        Me.btnRespaldar.Name = "btnRespaldar"
        Me.btnRespaldar.Size = New System.Drawing.Size(110, 37)
        Me.btnRespaldar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnRespaldar.TabIndex = 6
        Me.btnRespaldar.Text = "Respaldar"
        '
        'txtRutaNuevoRespaldo
        '
        Me.txtRutaNuevoRespaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRutaNuevoRespaldo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRutaNuevoRespaldo.Border.Class = "TextBoxBorder"
        Me.txtRutaNuevoRespaldo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRutaNuevoRespaldo.Enabled = False
        Me.txtRutaNuevoRespaldo.ForeColor = System.Drawing.Color.Black
        Me.txtRutaNuevoRespaldo.Location = New System.Drawing.Point(5, 101)
        Me.txtRutaNuevoRespaldo.Name = "txtRutaNuevoRespaldo"
        Me.txtRutaNuevoRespaldo.ReadOnly = True
        Me.txtRutaNuevoRespaldo.Size = New System.Drawing.Size(260, 22)
        Me.txtRutaNuevoRespaldo.TabIndex = 4
        '
        'GroupPanel8
        '
        Me.GroupPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.GroupPanel8.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel8.Controls.Add(Me.lbxRespaldos)
        Me.GroupPanel8.Controls.Add(Me.LabelX27)
        Me.GroupPanel8.Controls.Add(Me.rdbCargarRespaldo)
        Me.GroupPanel8.Controls.Add(Me.btnRutaCargarRespaldo)
        Me.GroupPanel8.Controls.Add(Me.rdbRutaCargarRespaldo)
        Me.GroupPanel8.Controls.Add(Me.btnCargarRespaldo)
        Me.GroupPanel8.Controls.Add(Me.txtRutaCargarRespaldo)
        Me.GroupPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel8.Location = New System.Drawing.Point(295, 3)
        Me.GroupPanel8.Margin = New System.Windows.Forms.Padding(5, 3, 10, 10)
        Me.GroupPanel8.Name = "GroupPanel8"
        Me.GroupPanel8.Size = New System.Drawing.Size(275, 256)
        '
        '
        '
        Me.GroupPanel8.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel8.Style.BackColorGradientAngle = 90
        Me.GroupPanel8.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel8.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderBottomWidth = 1
        Me.GroupPanel8.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel8.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderLeftWidth = 1
        Me.GroupPanel8.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderRightWidth = 1
        Me.GroupPanel8.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderTopWidth = 1
        Me.GroupPanel8.Style.CornerDiameter = 4
        Me.GroupPanel8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel8.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel8.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel8.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel8.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel8.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel8.TabIndex = 1
        Me.GroupPanel8.Text = "Cargar respaldo anterior"
        '
        'lbxRespaldos
        '
        Me.lbxRespaldos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxRespaldos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbxRespaldos.ForeColor = System.Drawing.Color.Black
        Me.lbxRespaldos.FormattingEnabled = True
        Me.lbxRespaldos.Location = New System.Drawing.Point(5, 76)
        Me.lbxRespaldos.Name = "lbxRespaldos"
        Me.lbxRespaldos.Size = New System.Drawing.Size(261, 56)
        Me.lbxRespaldos.TabIndex = 2
        '
        'LabelX27
        '
        Me.LabelX27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.ForeColor = System.Drawing.Color.Black
        Me.LabelX27.Location = New System.Drawing.Point(5, 3)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(261, 44)
        Me.LabelX27.TabIndex = 0
        Me.LabelX27.Text = "Respalde toda la información de su sistema para migrarse a otra PC o crear una co" & _
            "pia de seguridad.           "
        Me.LabelX27.WordWrap = True
        '
        'rdbCargarRespaldo
        '
        Me.rdbCargarRespaldo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rdbCargarRespaldo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rdbCargarRespaldo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rdbCargarRespaldo.Checked = True
        Me.rdbCargarRespaldo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rdbCargarRespaldo.CheckValue = "Y"
        Me.rdbCargarRespaldo.ForeColor = System.Drawing.Color.Black
        Me.rdbCargarRespaldo.Location = New System.Drawing.Point(5, 53)
        Me.rdbCargarRespaldo.Name = "rdbCargarRespaldo"
        Me.rdbCargarRespaldo.Size = New System.Drawing.Size(163, 18)
        Me.rdbCargarRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rdbCargarRespaldo.TabIndex = 1
        Me.rdbCargarRespaldo.Text = "Cargar desde respaldos"
        '
        'btnRutaCargarRespaldo
        '
        Me.btnRutaCargarRespaldo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRutaCargarRespaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRutaCargarRespaldo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRutaCargarRespaldo.Enabled = False
        Me.btnRutaCargarRespaldo.Image = Global.My.Resources.Resources.folder
        Me.btnRutaCargarRespaldo.Location = New System.Drawing.Point(192, 137)
        Me.btnRutaCargarRespaldo.Name = "btnRutaCargarRespaldo"
        Me.btnRutaCargarRespaldo.Size = New System.Drawing.Size(74, 23)
        Me.btnRutaCargarRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnRutaCargarRespaldo.TabIndex = 4
        Me.btnRutaCargarRespaldo.Text = "Buscar"
        '
        'rdbRutaCargarRespaldo
        '
        Me.rdbRutaCargarRespaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbRutaCargarRespaldo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rdbRutaCargarRespaldo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rdbRutaCargarRespaldo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rdbRutaCargarRespaldo.ForeColor = System.Drawing.Color.Black
        Me.rdbRutaCargarRespaldo.Location = New System.Drawing.Point(5, 139)
        Me.rdbRutaCargarRespaldo.Name = "rdbRutaCargarRespaldo"
        Me.rdbRutaCargarRespaldo.Size = New System.Drawing.Size(182, 18)
        Me.rdbRutaCargarRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rdbRutaCargarRespaldo.TabIndex = 3
        Me.rdbRutaCargarRespaldo.Text = "Cargar desde respaldo desde:"
        '
        'btnCargarRespaldo
        '
        Me.btnCargarRespaldo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCargarRespaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCargarRespaldo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCargarRespaldo.Enabled = False
        Me.btnCargarRespaldo.Image = Global.My.Resources.Resources.database_go
        Me.btnCargarRespaldo.Location = New System.Drawing.Point(156, 193)
        Me.btnCargarRespaldo.Name = "btnCargarRespaldo"
        Me.btnCargarRespaldo.Size = New System.Drawing.Size(110, 37)
        Me.btnCargarRespaldo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnCargarRespaldo.TabIndex = 6
        Me.btnCargarRespaldo.Text = "Cargar"
        '
        'txtRutaCargarRespaldo
        '
        Me.txtRutaCargarRespaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRutaCargarRespaldo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRutaCargarRespaldo.Border.Class = "TextBoxBorder"
        Me.txtRutaCargarRespaldo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRutaCargarRespaldo.Enabled = False
        Me.txtRutaCargarRespaldo.ForeColor = System.Drawing.Color.Black
        Me.txtRutaCargarRespaldo.Location = New System.Drawing.Point(5, 163)
        Me.txtRutaCargarRespaldo.Name = "txtRutaCargarRespaldo"
        Me.txtRutaCargarRespaldo.ReadOnly = True
        Me.txtRutaCargarRespaldo.Size = New System.Drawing.Size(261, 22)
        Me.txtRutaCargarRespaldo.TabIndex = 5
        '
        'tabRespaldos
        '
        Me.tabRespaldos.AttachedControl = Me.TabControlPanel6
        Me.tabRespaldos.Name = "tabRespaldos"
        Me.tabRespaldos.Text = "Respaldos"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.btnRestart)
        Me.TabControlPanel4.Controls.Add(Me.lblRecord)
        Me.TabControlPanel4.Controls.Add(Me.lblTitClicks)
        Me.TabControlPanel4.Controls.Add(Me.lblClicks)
        Me.TabControlPanel4.Controls.Add(Me.lblTitSeg)
        Me.TabControlPanel4.Controls.Add(Me.lblSegundos)
        Me.TabControlPanel4.Controls.Add(Me.lblInstrucciones)
        Me.TabControlPanel4.Controls.Add(Me.ReflectionImage1)
        Me.TabControlPanel4.Controls.Add(Me.lblAcecade)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.tabAcecaDe
        '
        'btnRestart
        '
        Me.btnRestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRestart.ForeColor = System.Drawing.Color.Black
        Me.btnRestart.Location = New System.Drawing.Point(188, 216)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(77, 36)
        Me.btnRestart.TabIndex = 4
        Me.btnRestart.Text = "Reiniciar"
        Me.btnRestart.UseVisualStyleBackColor = False
        Me.btnRestart.Visible = False
        '
        'lblRecord
        '
        Me.lblRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblRecord.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRecord.ForeColor = System.Drawing.Color.Black
        Me.lblRecord.Location = New System.Drawing.Point(173, 189)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(107, 20)
        Me.lblRecord.TabIndex = 4
        Me.lblRecord.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblRecord.Visible = False
        '
        'lblTitClicks
        '
        Me.lblTitClicks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTitClicks.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblTitClicks.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitClicks.ForeColor = System.Drawing.Color.Black
        Me.lblTitClicks.Location = New System.Drawing.Point(92, 188)
        Me.lblTitClicks.Name = "lblTitClicks"
        Me.lblTitClicks.Size = New System.Drawing.Size(75, 23)
        Me.lblTitClicks.TabIndex = 3
        Me.lblTitClicks.Text = "Clicks"
        Me.lblTitClicks.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblTitClicks.Visible = False
        '
        'lblClicks
        '
        Me.lblClicks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblClicks.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblClicks.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblClicks.Font = New System.Drawing.Font("Stencil", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClicks.ForeColor = System.Drawing.Color.Black
        Me.lblClicks.Location = New System.Drawing.Point(92, 211)
        Me.lblClicks.Name = "lblClicks"
        Me.lblClicks.Size = New System.Drawing.Size(75, 49)
        Me.lblClicks.TabIndex = 6
        Me.lblClicks.Text = "0"
        Me.lblClicks.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblClicks.Visible = False
        Me.lblClicks.WordWrap = True
        '
        'lblTitSeg
        '
        Me.lblTitSeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTitSeg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblTitSeg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitSeg.ForeColor = System.Drawing.Color.Black
        Me.lblTitSeg.Location = New System.Drawing.Point(11, 188)
        Me.lblTitSeg.Name = "lblTitSeg"
        Me.lblTitSeg.Size = New System.Drawing.Size(75, 23)
        Me.lblTitSeg.TabIndex = 2
        Me.lblTitSeg.Text = "Segundos"
        Me.lblTitSeg.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblTitSeg.Visible = False
        '
        'lblSegundos
        '
        Me.lblSegundos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSegundos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblSegundos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSegundos.Font = New System.Drawing.Font("Stencil", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegundos.ForeColor = System.Drawing.Color.Black
        Me.lblSegundos.Location = New System.Drawing.Point(11, 211)
        Me.lblSegundos.Name = "lblSegundos"
        Me.lblSegundos.Size = New System.Drawing.Size(75, 49)
        Me.lblSegundos.TabIndex = 5
        Me.lblSegundos.Text = "10"
        Me.lblSegundos.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblSegundos.Visible = False
        Me.lblSegundos.WordWrap = True
        '
        'lblInstrucciones
        '
        Me.lblInstrucciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInstrucciones.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblInstrucciones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblInstrucciones.ForeColor = System.Drawing.Color.Black
        Me.lblInstrucciones.Location = New System.Drawing.Point(11, 129)
        Me.lblInstrucciones.Name = "lblInstrucciones"
        Me.lblInstrucciones.Size = New System.Drawing.Size(218, 49)
        Me.lblInstrucciones.TabIndex = 1
        Me.lblInstrucciones.Text = "Pulse sobre el Logotipo para inciar a dar todos los clicks que pueda en 10 segund" & _
            "os. Suerte!!!"
        Me.lblInstrucciones.Visible = False
        Me.lblInstrucciones.WordWrap = True
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.ForeColor = System.Drawing.Color.Black
        Me.ReflectionImage1.Image = Global.My.Resources.Resources.logo
        Me.ReflectionImage1.Location = New System.Drawing.Point(372, 12)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(200, 259)
        Me.ReflectionImage1.TabIndex = 0
        '
        'lblAcecade
        '
        Me.lblAcecade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAcecade.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblAcecade.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAcecade.ForeColor = System.Drawing.Color.Black
        Me.lblAcecade.Location = New System.Drawing.Point(11, 12)
        Me.lblAcecade.Name = "lblAcecade"
        Me.lblAcecade.Size = New System.Drawing.Size(355, 114)
        Me.lblAcecade.TabIndex = 0
        Me.lblAcecade.Text = "Copyright ©  2014 [PRODUCTO] [VERSION]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Base de datos: [BASEDEDATOS] [BDVERSION]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version de motor CFD: [GENERACFD]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Versión de motor Timbra" & _
            "do: [TIMBRADORV]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Directorio de instalación: [DIR]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblAcecade.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.lblAcecade.WordWrap = True
        '
        'tabAcecaDe
        '
        Me.tabAcecaDe.AttachedControl = Me.TabControlPanel4
        Me.tabAcecaDe.Name = "tabAcecaDe"
        Me.tabAcecaDe.Text = "Acerca de..."
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.lblHerramientas)
        Me.TabControlPanel1.Controls.Add(Me.lblDescrHerramientas)
        Me.TabControlPanel1.Controls.Add(Me.btnRepararBD)
        Me.TabControlPanel1.Controls.Add(Me.btnProbarConexion)
        Me.TabControlPanel1.Controls.Add(Me.btnActualizar)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(582, 271)
        '
        '
        '
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 7
        Me.TabControlPanel1.TabItem = Me.TabHerramientas
        '
        'lblHerramientas
        '
        Me.lblHerramientas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHerramientas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblHerramientas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHerramientas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHerramientas.ForeColor = System.Drawing.Color.Black
        Me.lblHerramientas.Location = New System.Drawing.Point(185, 52)
        Me.lblHerramientas.Name = "lblHerramientas"
        Me.lblHerramientas.Size = New System.Drawing.Size(358, 198)
        Me.lblHerramientas.TabIndex = 1
        Me.lblHerramientas.Text = "Situé el puntero sobre el botón para obtener más información."
        Me.lblHerramientas.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblHerramientas.WordWrap = True
        '
        'lblDescrHerramientas
        '
        Me.lblDescrHerramientas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescrHerramientas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblDescrHerramientas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDescrHerramientas.ForeColor = System.Drawing.Color.Black
        Me.lblDescrHerramientas.Location = New System.Drawing.Point(11, 6)
        Me.lblDescrHerramientas.Name = "lblDescrHerramientas"
        Me.lblDescrHerramientas.Size = New System.Drawing.Size(560, 40)
        Me.lblDescrHerramientas.TabIndex = 6
        Me.lblDescrHerramientas.Text = "Utilice estas herramientas de sistema para solucionar algunos de los principales " & _
            "problemas de su programa de facturación [PRODUCTO]."
        Me.lblDescrHerramientas.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.lblDescrHerramientas.WordWrap = True
        '
        'btnRepararBD
        '
        Me.btnRepararBD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRepararBD.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRepararBD.Image = Global.My.Resources.Resources.database_gear
        Me.btnRepararBD.Location = New System.Drawing.Point(11, 138)
        Me.btnRepararBD.Name = "btnRepararBD"
        Me.btnRepararBD.Size = New System.Drawing.Size(139, 37)
        Me.btnRepararBD.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnRepararBD.TabIndex = 5
        Me.btnRepararBD.Tag = "Ejecute algunas reparaciones y actualizaciones a su base de datos que pueden corr" & _
            "egir ciertos problemas generales en su sistema."
        Me.btnRepararBD.Text = "Reparar Base de Datos"
        '
        'btnProbarConexion
        '
        Me.btnProbarConexion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnProbarConexion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnProbarConexion.Image = Global.My.Resources.Resources.world_go
        Me.btnProbarConexion.Location = New System.Drawing.Point(11, 95)
        Me.btnProbarConexion.Name = "btnProbarConexion"
        Me.btnProbarConexion.Size = New System.Drawing.Size(139, 37)
        Me.btnProbarConexion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnProbarConexion.TabIndex = 2
        Me.btnProbarConexion.Tag = "Realice una prueba de conexión a internet para diagnosticar problemas de envío de" & _
            " facturas, consulta y demás servicios que requieren acceso a internet."
        Me.btnProbarConexion.Text = "Probar conexión a Internet"
        '
        'btnActualizar
        '
        Me.btnActualizar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnActualizar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnActualizar.Image = Global.My.Resources.Resources.arrow_refresh_small
        Me.btnActualizar.Location = New System.Drawing.Point(11, 52)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(139, 37)
        Me.btnActualizar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnActualizar.TabIndex = 0
        Me.btnActualizar.Tag = resources.GetString("btnActualizar.Tag")
        Me.btnActualizar.Text = "Actualizar sistema"
        '
        'TabHerramientas
        '
        Me.TabHerramientas.AttachedControl = Me.TabControlPanel1
        Me.TabHerramientas.Name = "TabHerramientas"
        Me.TabHerramientas.Text = "Herramientas"
        '
        'btnGuardar
        '
        Me.btnGuardar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnGuardar.Image = Global.My.Resources.Resources.Guardar32
        Me.btnGuardar.Location = New System.Drawing.Point(328, 313)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(119, 37)
        Me.btnGuardar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnGuardar.TabIndex = 2
        Me.btnGuardar.Text = "Guardar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Cancelar32
        Me.btnCancelar.Location = New System.Drawing.Point(453, 313)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(119, 37)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnRestablecer
        '
        Me.btnRestablecer.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRestablecer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestablecer.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRestablecer.Image = Global.My.Resources.Resources.update
        Me.btnRestablecer.Location = New System.Drawing.Point(12, 313)
        Me.btnRestablecer.Name = "btnRestablecer"
        Me.btnRestablecer.Size = New System.Drawing.Size(119, 37)
        Me.btnRestablecer.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnRestablecer.TabIndex = 1
        Me.btnRestablecer.Text = "Restablecer"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        Me.Timer1.Tag = ""
        '
        'frmConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnRestablecer)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConfiguracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración avanzada"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.dgvImpLocales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.GroupPanel4.ResumeLayout(False)
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.TabControlPanel6.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel8.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
