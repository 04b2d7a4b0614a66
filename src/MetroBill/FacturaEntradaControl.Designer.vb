Namespace MetroBill
Partial Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FacturaEntradaControl))
        Dim CODIGO_COL_CFDI As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cbxTipoComprobante = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.itemIngreso = New DevComponents.Editors.ComboItem()
        Me.itemEgreso = New DevComponents.Editors.ComboItem()
        Me.txtSerie = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpHora = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.lblHora = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtCorreoProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFCProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnProveedor = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.btnDescuento = New DevComponents.DotNetBar.ButtonX()
        Me.btnPago = New DevComponents.DotNetBar.ButtonX()
        Me.MetroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.lblEstatus = New DevComponents.DotNetBar.LabelItem()
        Me.pbFactura = New DevComponents.DotNetBar.ProgressBarItem()
        Me.btnVistaPreeliminar = New DevComponents.DotNetBar.ButtonX()
        Me.supTotales = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalImpuestos = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotalNeto = New DevComponents.DotNetBar.LabelX()
        Me.txtDescuento = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.labelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotal = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.tabTotales = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtIVARetenido = New DevComponents.DotNetBar.LabelX()
        Me.lblIVARetenido = New DevComponents.DotNetBar.LabelX()
        Me.nuIVAretenido = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtISRRetenido = New DevComponents.DotNetBar.LabelX()
        Me.lblISRRetenido = New DevComponents.DotNetBar.LabelX()
        Me.txtIEPS = New DevComponents.DotNetBar.LabelX()
        Me.lblIEPS = New DevComponents.DotNetBar.LabelX()
        Me.txtImpuestos = New DevComponents.DotNetBar.LabelX()
        Me.nuISRRetenido = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblIVA = New DevComponents.DotNetBar.LabelX()
        Me.tabImpuestos = New DevComponents.DotNetBar.SuperTabItem()
        Me.dgvProductos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColumnBuscar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColumnEliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCRIPCION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VALOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BASE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUBTOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TASA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPUESTOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTEIEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnIEDU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnComplementoIEDU = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.ItemTraslado = New DevComponents.Editors.ComboItem()
        Me.btnLeerXML = New DevComponents.DotNetBar.ButtonX()
        Me.panelEx1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.supTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.supTotales.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.panelEx1.Controls.Add(Me.GroupPanel2)
        Me.panelEx1.Controls.Add(Me.GroupPanel1)
        Me.panelEx1.Controls.Add(Me.btnDescuento)
        Me.panelEx1.Controls.Add(Me.btnPago)
        Me.panelEx1.Controls.Add(Me.MetroStatusBar1)
        Me.panelEx1.Controls.Add(Me.btnVistaPreeliminar)
        Me.panelEx1.Controls.Add(Me.supTotales)
        Me.panelEx1.Controls.Add(Me.dgvProductos)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(774, 500)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.GroupPanel2.Controls.Add(Me.btnLeerXML)
        Me.GroupPanel2.Controls.Add(Me.cbxTipoComprobante)
        Me.GroupPanel2.Controls.Add(Me.txtSerie)
        Me.GroupPanel2.Controls.Add(Me.cbxEmpresa)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.dtpFecha)
        Me.GroupPanel2.Controls.Add(Me.txtDescripcion)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Controls.Add(Me.txtFolio)
        Me.GroupPanel2.Controls.Add(Me.dtpHora)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.lblHora)
        Me.GroupPanel2.Location = New System.Drawing.Point(0, 3)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(771, 90)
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
        Me.GroupPanel2.TabIndex = 0
        Me.GroupPanel2.Text = "Comprobante"
        '
        'cbxTipoComprobante
        '
        Me.cbxTipoComprobante.DisplayMember = "Text"
        Me.cbxTipoComprobante.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoComprobante.FormattingEnabled = True
        Me.cbxTipoComprobante.ItemHeight = 16
        Me.cbxTipoComprobante.Items.AddRange(New Object() {Me.itemEgreso, Me.itemIngreso, Me.ItemTraslado})
        Me.cbxTipoComprobante.Location = New System.Drawing.Point(55, 31)
        Me.cbxTipoComprobante.Name = "cbxTipoComprobante"
        Me.cbxTipoComprobante.Size = New System.Drawing.Size(103, 22)
        Me.cbxTipoComprobante.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxTipoComprobante.TabIndex = 21
        '
        'itemIngreso
        '
        Me.itemIngreso.Text = "ingreso"
        '
        'itemEgreso
        '
        Me.itemEgreso.Text = "egreso"
        '
        'txtSerie
        '
        Me.txtSerie.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSerie.Border.Class = "TextBoxBorder"
        Me.txtSerie.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSerie.ForeColor = System.Drawing.Color.Black
        Me.txtSerie.Location = New System.Drawing.Point(280, 4)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(59, 22)
        Me.txtSerie.TabIndex = 20
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(55, 3)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(177, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEmpresa.TabIndex = 1
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(241, 1)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(33, 23)
        Me.LabelX7.TabIndex = 2
        Me.LabelX7.Text = "Serie:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(4, 2)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(45, 23)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Empresa:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(451, 2)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(40, 23)
        Me.LabelX8.TabIndex = 6
        Me.LabelX8.Text = "Fecha:"
        '
        'dtpFecha
        '
        '
        '
        '
        Me.dtpFecha.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpFecha.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(497, 3)
        '
        '
        '
        Me.dtpFecha.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFecha.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFecha.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpFecha.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.dtpFecha.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFecha.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.TodayButtonVisible = True
        Me.dtpFecha.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(95, 22)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.dtpFecha.TabIndex = 7
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtDescripcion.Border.Class = "TextBoxBorder"
        Me.txtDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Location = New System.Drawing.Point(236, 33)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(427, 22)
        Me.txtDescripcion.TabIndex = 19
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(345, 1)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(33, 23)
        Me.LabelX9.TabIndex = 4
        Me.LabelX9.Text = "Folio:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(164, 32)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(66, 23)
        Me.LabelX2.TabIndex = 18
        Me.LabelX2.Text = "Observación:"
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolio.ForeColor = System.Drawing.Color.Black
        Me.txtFolio.Location = New System.Drawing.Point(384, 2)
        Me.txtFolio.MaxLength = 6
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(53, 22)
        Me.txtFolio.TabIndex = 5
        '
        'dtpHora
        '
        '
        '
        '
        Me.dtpHora.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpHora.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpHora.ButtonDropDown.Visible = True
        Me.dtpHora.Format = DevComponents.Editors.eDateTimePickerFormat.ShortTime
        Me.dtpHora.IsPopupCalendarOpen = False
        Me.dtpHora.Location = New System.Drawing.Point(635, 3)
        '
        '
        '
        Me.dtpHora.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHora.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpHora.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpHora.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpHora.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.dtpHora.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpHora.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.TodayButtonVisible = True
        Me.dtpHora.MonthCalendar.Visible = False
        Me.dtpHora.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpHora.Name = "dtpHora"
        Me.dtpHora.Size = New System.Drawing.Size(86, 22)
        Me.dtpHora.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.dtpHora.TabIndex = 9
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(4, 30)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(45, 23)
        Me.LabelX10.TabIndex = 10
        Me.LabelX10.Text = "Tipo:"
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHora.Location = New System.Drawing.Point(598, 2)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(31, 23)
        Me.lblHora.TabIndex = 8
        Me.lblHora.Text = "Hora:"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.txtCorreoProveedor)
        Me.GroupPanel1.Controls.Add(Me.txtRFCProveedor)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.txtNombreProveedor)
        Me.GroupPanel1.Controls.Add(Me.btnProveedor)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 99)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(771, 58)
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
        Me.GroupPanel1.TabIndex = 1
        Me.GroupPanel1.Text = "Proveedor"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(19, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "RFC"
        '
        'txtCorreoProveedor
        '
        Me.txtCorreoProveedor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoProveedor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCorreoProveedor.Border.Class = "TextBoxBorder"
        Me.txtCorreoProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoProveedor.ForeColor = System.Drawing.Color.Black
        Me.txtCorreoProveedor.Location = New System.Drawing.Point(555, 4)
        Me.txtCorreoProveedor.Name = "txtCorreoProveedor"
        Me.txtCorreoProveedor.ReadOnly = True
        Me.txtCorreoProveedor.Size = New System.Drawing.Size(108, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCorreoProveedor, New DevComponents.DotNetBar.SuperTooltipInfo("Envío por correo automático", "", "En las versiones mas avanzadas, el envío del CFDI se realiza inmediatamente desp" & _
                        "ués del timbrado.", My.Resources.Resources.SendEmail, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtCorreoProveedor.TabIndex = 5
        '
        'txtRFCProveedor
        '
        Me.txtRFCProveedor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRFCProveedor.Border.Class = "TextBoxBorder"
        Me.txtRFCProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCProveedor.ForeColor = System.Drawing.Color.Black
        Me.txtRFCProveedor.Location = New System.Drawing.Point(29, 4)
        Me.txtRFCProveedor.Name = "txtRFCProveedor"
        Me.txtRFCProveedor.ReadOnly = True
        Me.txtRFCProveedor.Size = New System.Drawing.Size(100, 22)
        Me.txtRFCProveedor.TabIndex = 1
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(517, 3)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(41, 23)
        Me.LabelX11.TabIndex = 4
        Me.LabelX11.Text = "Correo:"
        '
        'txtNombreProveedor
        '
        Me.txtNombreProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreProveedor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNombreProveedor.Border.Class = "TextBoxBorder"
        Me.txtNombreProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreProveedor.ForeColor = System.Drawing.Color.Black
        Me.txtNombreProveedor.Location = New System.Drawing.Point(185, 4)
        Me.txtNombreProveedor.Name = "txtNombreProveedor"
        Me.txtNombreProveedor.ReadOnly = True
        Me.txtNombreProveedor.Size = New System.Drawing.Size(328, 22)
        Me.txtNombreProveedor.TabIndex = 3
        '
        'btnProveedor
        '
        Me.btnProveedor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnProveedor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProveedor.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnProveedor.Image = Global.My.Resources.Resources.administrator
        Me.btnProveedor.Location = New System.Drawing.Point(669, 3)
        Me.btnProveedor.Name = "btnProveedor"
        Me.btnProveedor.Size = New System.Drawing.Size(91, 23)
        Me.btnProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnProveedor.TabIndex = 6
        Me.btnProveedor.Text = "Proveedor"
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(139, 3)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(47, 23)
        Me.LabelX6.TabIndex = 2
        Me.LabelX6.Text = "Nombre"
        '
        'btnDescuento
        '
        Me.btnDescuento.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDescuento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDescuento.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnDescuento.Image = Global.My.Resources.Resources.Descuento1
        Me.btnDescuento.Location = New System.Drawing.Point(348, 443)
        Me.btnDescuento.Name = "btnDescuento"
        Me.btnDescuento.Size = New System.Drawing.Size(96, 23)
        Me.btnDescuento.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnDescuento.TabIndex = 4
        Me.btnDescuento.Text = "Descto"
        '
        'btnPago
        '
        Me.btnPago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPago.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnPago.Image = Global.My.Resources.Resources.Pago
        Me.btnPago.Location = New System.Drawing.Point(450, 443)
        Me.btnPago.Name = "btnPago"
        Me.btnPago.Size = New System.Drawing.Size(75, 23)
        Me.btnPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnPago.TabIndex = 5
        Me.btnPago.Text = "Def. pago"
        '
        'MetroStatusBar1
        '
        Me.MetroStatusBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroStatusBar1.ContainerControlProcessDialogKey = True
        Me.MetroStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MetroStatusBar1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroStatusBar1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.MetroStatusBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblEstatus, Me.pbFactura})
        Me.MetroStatusBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MetroStatusBar1.Location = New System.Drawing.Point(0, 478)
        Me.MetroStatusBar1.Name = "MetroStatusBar1"
        Me.MetroStatusBar1.Size = New System.Drawing.Size(774, 22)
        Me.MetroStatusBar1.TabIndex = 9
        Me.MetroStatusBar1.Text = "MetroStatusBar1"
        '
        'lblEstatus
        '
        Me.lblEstatus.ForeColor = System.Drawing.Color.White
        Me.lblEstatus.Name = "lblEstatus"
        Me.lblEstatus.Text = "Progreso del CFDI"
        '
        'pbFactura
        '
        Me.pbFactura.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pbFactura.ChunkGradientAngle = 0.0!
        Me.pbFactura.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.pbFactura.Name = "pbFactura"
        Me.pbFactura.RecentlyUsed = False
        Me.pbFactura.Width = 200
        '
        'btnVistaPreeliminar
        '
        Me.btnVistaPreeliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVistaPreeliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVistaPreeliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnVistaPreeliminar.Location = New System.Drawing.Point(531, 443)
        Me.btnVistaPreeliminar.Name = "btnVistaPreeliminar"
        Me.btnVistaPreeliminar.Size = New System.Drawing.Size(75, 23)
        Me.btnVistaPreeliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnVistaPreeliminar.TabIndex = 6
        Me.btnVistaPreeliminar.Text = "Vista prev."
        '
        'supTotales
        '
        Me.supTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.supTotales.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.supTotales.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.supTotales.ControlBox.MenuBox.Name = ""
        Me.supTotales.ControlBox.Name = ""
        Me.supTotales.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.supTotales.ControlBox.MenuBox, Me.supTotales.ControlBox.CloseBox})
        Me.supTotales.Controls.Add(Me.SuperTabControlPanel1)
        Me.supTotales.Controls.Add(Me.SuperTabControlPanel2)
        Me.supTotales.ForeColor = System.Drawing.Color.Black
        Me.supTotales.Location = New System.Drawing.Point(0, 336)
        Me.supTotales.Name = "supTotales"
        Me.supTotales.ReorderTabsEnabled = True
        Me.supTotales.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.supTotales.SelectedTabIndex = 0
        Me.supTotales.Size = New System.Drawing.Size(245, 136)
        Me.supTotales.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.supTotales.TabIndex = 58
        Me.supTotales.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabTotales, Me.tabImpuestos})
        Me.supTotales.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.WinMediaPlayer12
        Me.supTotales.Text = "Impuestos"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX31)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX35)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotalImpuestos)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX33)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtSubtotalNeto)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtDescuento)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX30)
        Me.SuperTabControlPanel1.Controls.Add(Me.labelX4)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotal)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtSubtotal)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(245, 111)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.tabTotales
        '
        'LabelX31
        '
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.ForeColor = System.Drawing.Color.Black
        Me.LabelX31.Location = New System.Drawing.Point(20, 23)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(88, 20)
        Me.LabelX31.TabIndex = 38
        Me.LabelX31.Text = "Descuento:"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX35
        '
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.ForeColor = System.Drawing.Color.Black
        Me.LabelX35.Location = New System.Drawing.Point(20, 63)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(88, 20)
        Me.LabelX35.TabIndex = 42
        Me.LabelX35.Text = "Impuestos:"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotalImpuestos
        '
        Me.txtTotalImpuestos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTotalImpuestos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalImpuestos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalImpuestos.Location = New System.Drawing.Point(114, 63)
        Me.txtTotalImpuestos.Name = "txtTotalImpuestos"
        Me.txtTotalImpuestos.Size = New System.Drawing.Size(120, 20)
        Me.txtTotalImpuestos.TabIndex = 43
        Me.txtTotalImpuestos.Text = "$0.00"
        Me.txtTotalImpuestos.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX33
        '
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.ForeColor = System.Drawing.Color.Black
        Me.LabelX33.Location = New System.Drawing.Point(20, 43)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(88, 20)
        Me.LabelX33.TabIndex = 40
        Me.LabelX33.Text = "Subtotal Neto:"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSubtotalNeto
        '
        Me.txtSubtotalNeto.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtSubtotalNeto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubtotalNeto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotalNeto.Location = New System.Drawing.Point(115, 43)
        Me.txtSubtotalNeto.Name = "txtSubtotalNeto"
        Me.txtSubtotalNeto.Size = New System.Drawing.Size(120, 20)
        Me.txtSubtotalNeto.TabIndex = 41
        Me.txtSubtotalNeto.Text = "$0.00"
        Me.txtSubtotalNeto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDescuento
        '
        Me.txtDescuento.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtDescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescuento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(115, 23)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(120, 20)
        Me.txtDescuento.TabIndex = 39
        Me.txtDescuento.Text = "$0.00"
        Me.txtDescuento.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX30
        '
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.ForeColor = System.Drawing.Color.Black
        Me.LabelX30.Location = New System.Drawing.Point(20, 3)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(88, 20)
        Me.LabelX30.TabIndex = 36
        Me.LabelX30.Text = "Subtotal:"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'labelX4
        '
        Me.labelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.labelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX4.ForeColor = System.Drawing.Color.Black
        Me.labelX4.Location = New System.Drawing.Point(20, 83)
        Me.labelX4.Name = "labelX4"
        Me.labelX4.Size = New System.Drawing.Size(88, 20)
        Me.labelX4.TabIndex = 36
        Me.labelX4.Text = "TOTAL:"
        Me.labelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(115, 83)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(120, 20)
        Me.txtTotal.TabIndex = 37
        Me.txtTotal.Text = "$0.00"
        Me.txtTotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSubtotal
        '
        Me.txtSubtotal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubtotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotal.Location = New System.Drawing.Point(115, 3)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(120, 20)
        Me.txtSubtotal.TabIndex = 37
        Me.txtSubtotal.Text = "$0.00"
        Me.txtSubtotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'tabTotales
        '
        Me.tabTotales.AttachedControl = Me.SuperTabControlPanel1
        Me.tabTotales.GlobalItem = False
        Me.tabTotales.Name = "tabTotales"
        Me.tabTotales.Text = "Totales"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.txtIVARetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblIVARetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.nuIVAretenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtISRRetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblISRRetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtIEPS)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblIEPS)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtImpuestos)
        Me.SuperTabControlPanel2.Controls.Add(Me.nuISRRetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblIVA)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(245, 136)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabImpuestos
        '
        'txtIVARetenido
        '
        Me.txtIVARetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtIVARetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIVARetenido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVARetenido.Location = New System.Drawing.Point(115, 73)
        Me.txtIVARetenido.Name = "txtIVARetenido"
        Me.txtIVARetenido.Size = New System.Drawing.Size(120, 20)
        Me.txtIVARetenido.TabIndex = 46
        Me.txtIVARetenido.Text = "$0.00"
        Me.txtIVARetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblIVARetenido
        '
        Me.lblIVARetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblIVARetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIVARetenido.Location = New System.Drawing.Point(7, 70)
        Me.lblIVARetenido.Name = "lblIVARetenido"
        Me.lblIVARetenido.Size = New System.Drawing.Size(60, 23)
        Me.lblIVARetenido.TabIndex = 45
        Me.lblIVARetenido.Text = "IVA Ret %:"
        Me.lblIVARetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'nuIVAretenido
        '
        Me.nuIVAretenido.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nuIVAretenido.Border.Class = "TextBoxBorder"
        Me.nuIVAretenido.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.nuIVAretenido.ForeColor = System.Drawing.Color.Black
        Me.nuIVAretenido.Location = New System.Drawing.Point(73, 73)
        Me.nuIVAretenido.Name = "nuIVAretenido"
        Me.nuIVAretenido.ReadOnly = True
        Me.nuIVAretenido.Size = New System.Drawing.Size(38, 22)
        Me.nuIVAretenido.TabIndex = 44
        Me.nuIVAretenido.Text = "10.67"
        Me.nuIVAretenido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtISRRetenido
        '
        Me.txtISRRetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtISRRetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtISRRetenido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISRRetenido.Location = New System.Drawing.Point(114, 45)
        Me.txtISRRetenido.Name = "txtISRRetenido"
        Me.txtISRRetenido.Size = New System.Drawing.Size(120, 20)
        Me.txtISRRetenido.TabIndex = 42
        Me.txtISRRetenido.Text = "$0.00"
        Me.txtISRRetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblISRRetenido
        '
        Me.lblISRRetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblISRRetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblISRRetenido.Location = New System.Drawing.Point(7, 40)
        Me.lblISRRetenido.Name = "lblISRRetenido"
        Me.lblISRRetenido.Size = New System.Drawing.Size(60, 23)
        Me.lblISRRetenido.TabIndex = 41
        Me.lblISRRetenido.Text = "ISR Ret %:"
        Me.lblISRRetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtIEPS
        '
        Me.txtIEPS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtIEPS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIEPS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEPS.Location = New System.Drawing.Point(115, 23)
        Me.txtIEPS.Name = "txtIEPS"
        Me.txtIEPS.Size = New System.Drawing.Size(120, 20)
        Me.txtIEPS.TabIndex = 40
        Me.txtIEPS.Text = "$0.00"
        Me.txtIEPS.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblIEPS
        '
        Me.lblIEPS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblIEPS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIEPS.Location = New System.Drawing.Point(20, 23)
        Me.lblIEPS.Name = "lblIEPS"
        Me.lblIEPS.Size = New System.Drawing.Size(88, 20)
        Me.lblIEPS.TabIndex = 39
        Me.lblIEPS.Text = "Suma IEPS:"
        Me.lblIEPS.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtImpuestos
        '
        Me.txtImpuestos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtImpuestos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtImpuestos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpuestos.Location = New System.Drawing.Point(114, 5)
        Me.txtImpuestos.Name = "txtImpuestos"
        Me.txtImpuestos.Size = New System.Drawing.Size(120, 20)
        Me.txtImpuestos.TabIndex = 38
        Me.txtImpuestos.Text = "$0.00"
        Me.txtImpuestos.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'nuISRRetenido
        '
        Me.nuISRRetenido.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.nuISRRetenido.Border.Class = "TextBoxBorder"
        Me.nuISRRetenido.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.nuISRRetenido.ForeColor = System.Drawing.Color.Black
        Me.nuISRRetenido.Location = New System.Drawing.Point(73, 43)
        Me.nuISRRetenido.Name = "nuISRRetenido"
        Me.nuISRRetenido.ReadOnly = True
        Me.nuISRRetenido.Size = New System.Drawing.Size(38, 22)
        Me.nuISRRetenido.TabIndex = 3
        Me.nuISRRetenido.Text = "10.00"
        Me.nuISRRetenido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIVA
        '
        Me.lblIVA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIVA.Location = New System.Drawing.Point(20, 3)
        Me.lblIVA.Name = "lblIVA"
        Me.lblIVA.Size = New System.Drawing.Size(88, 20)
        Me.lblIVA.TabIndex = 0
        Me.lblIVA.Text = "Suma IVA:"
        Me.lblIVA.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'tabImpuestos
        '
        Me.tabImpuestos.AttachedControl = Me.SuperTabControlPanel2
        Me.tabImpuestos.GlobalItem = False
        Me.tabImpuestos.Name = "tabImpuestos"
        Me.tabImpuestos.Text = "Impuestos"
        '
        'dgvProductos
        '
        Me.dgvProductos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProductos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnBuscar, Me.ColumnEliminar, Me.CODIGO, Me.DESCRIPCION, Me.UNIDAD, Me.CANTIDAD, Me.VALOR, Me.Costo, Me.BASE, Me.DESCUENTO, Me.SUBTOTAL, Me.TASA, Me.IMPUESTOS, Me.IEPS, Me.IMPORTEIEPS, Me.IMPORTE, Me.ColumnIEDU, Me.ColumnComplementoIEDU})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProductos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProductos.EnableHeadersVisualStyles = False
        Me.dgvProductos.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvProductos.Location = New System.Drawing.Point(0, 163)
        Me.dgvProductos.Name = "dgvProductos"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvProductos.RowHeadersWidth = 21
        Me.dgvProductos.Size = New System.Drawing.Size(771, 167)
        Me.dgvProductos.TabIndex = 2
        '
        'ColumnBuscar
        '
        Me.ColumnBuscar.HeaderText = ""
        Me.ColumnBuscar.Image = CType(Resources.GetObject("ColumnBuscar.Image"), System.Drawing.Image)
        Me.ColumnBuscar.Name = "ColumnBuscar"
        Me.ColumnBuscar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnBuscar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnBuscar.Text = Nothing
        Me.ColumnBuscar.Width = 25
        '
        'ColumnEliminar
        '
        Me.ColumnEliminar.HeaderText = ""
        Me.ColumnEliminar.Image = CType(Resources.GetObject("ColumnEliminar.Image"), System.Drawing.Image)
        Me.ColumnEliminar.Name = "ColumnEliminar"
        Me.ColumnEliminar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnEliminar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnEliminar.Text = Nothing
        Me.ColumnEliminar.Width = 25
        '
        'CODIGO
        '
        CODIGO_COL_CFDI.NullValue = " "
        Me.CODIGO.DefaultCellStyle = CODIGO_COL_CFDI
        Me.CODIGO.HeaderText = "No.Ident."
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.Width = 55
        '
        'DESCRIPCION
        '
        Me.DESCRIPCION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.NullValue = " "
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DESCRIPCION.DefaultCellStyle = DataGridViewCellStyle10
        Me.DESCRIPCION.HeaderText = "Descripción"
        Me.DESCRIPCION.MaxInputLength = 150
        Me.DESCRIPCION.Name = "DESCRIPCION"
        '
        'UNIDAD
        '
        DataGridViewCellStyle11.NullValue = " "
        Me.UNIDAD.DefaultCellStyle = DataGridViewCellStyle11
        Me.UNIDAD.DisplayMember = "Text"
        Me.UNIDAD.DropDownHeight = 106
        Me.UNIDAD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIDAD.DropDownWidth = 121
        Me.UNIDAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UNIDAD.HeaderText = "Unidad"
        Me.UNIDAD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UNIDAD.IntegralHeight = False
        Me.UNIDAD.ItemHeight = 15
        Me.UNIDAD.Items.AddRange(New Object() {"Pieza", "Kilogramo", "Litro", "Metro", "Bulto", "Tramo", "M3", "Servicio", "No aplica", "Caja"})
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNIDAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIDAD.Width = 70
        '
        'CANTIDAD
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "1"
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle12
        Me.CANTIDAD.HeaderText = "Cant"
        Me.CANTIDAD.MaxInputLength = 6
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.Width = 35
        '
        'VALOR
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "C2"
        DataGridViewCellStyle13.NullValue = "$1.00"
        Me.VALOR.DefaultCellStyle = DataGridViewCellStyle13
        Me.VALOR.HeaderText = "Precio"
        Me.VALOR.MaxInputLength = 11
        Me.VALOR.Name = "VALOR"
        Me.VALOR.Width = 70
        '
        'Costo
        '
        Me.Costo.HeaderText = "Costo"
        Me.Costo.Name = "Costo"
        Me.Costo.Visible = False
        '
        'BASE
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "C2"
        DataGridViewCellStyle14.NullValue = "1"
        Me.BASE.DefaultCellStyle = DataGridViewCellStyle14
        Me.BASE.HeaderText = "Base"
        Me.BASE.Name = "BASE"
        Me.BASE.ReadOnly = True
        Me.BASE.Visible = False
        '
        'DESCUENTO
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "C2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.DESCUENTO.DefaultCellStyle = DataGridViewCellStyle15
        Me.DESCUENTO.HeaderText = "Dsc$"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.ReadOnly = True
        Me.DESCUENTO.Width = 40
        '
        'SUBTOTAL
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle16.NullValue = "1"
        Me.SUBTOTAL.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUBTOTAL.HeaderText = "Subtotal"
        Me.SUBTOTAL.Name = "SUBTOTAL"
        Me.SUBTOTAL.ReadOnly = True
        Me.SUBTOTAL.Visible = False
        '
        'TASA
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = "16"
        Me.TASA.DefaultCellStyle = DataGridViewCellStyle17
        Me.TASA.HeaderText = "IVA"
        Me.TASA.Name = "TASA"
        Me.TASA.ReadOnly = True
        Me.TASA.Width = 35
        '
        'IMPUESTOS
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle18.Format = "C2"
        DataGridViewCellStyle18.NullValue = "0.16"
        Me.IMPUESTOS.DefaultCellStyle = DataGridViewCellStyle18
        Me.IMPUESTOS.HeaderText = "ImporteIVA"
        Me.IMPUESTOS.Name = "IMPUESTOS"
        Me.IMPUESTOS.ReadOnly = True
        Me.IMPUESTOS.Visible = False
        '
        'IEPS
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = "0"
        Me.IEPS.DefaultCellStyle = DataGridViewCellStyle3
        Me.IEPS.HeaderText = "IEPS"
        Me.IEPS.Name = "IEPS"
        Me.IEPS.ReadOnly = True
        Me.IEPS.Width = 30
        '
        'IMPORTEIEPS
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.NullValue = "0"
        Me.IMPORTEIEPS.DefaultCellStyle = DataGridViewCellStyle4
        Me.IMPORTEIEPS.HeaderText = "ImporteIEPS"
        Me.IMPORTEIEPS.Name = "IMPORTEIEPS"
        Me.IMPORTEIEPS.ReadOnly = True
        Me.IMPORTEIEPS.Visible = False
        '
        'IMPORTE
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = "$1.16"
        Me.IMPORTE.DefaultCellStyle = DataGridViewCellStyle7
        Me.IMPORTE.HeaderText = "Importe"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.ReadOnly = True
        Me.IMPORTE.Width = 80
        '
        'ColumnIEDU
        '
        Me.ColumnIEDU.HeaderText = "ColumnIEDU"
        Me.ColumnIEDU.Name = "ColumnIEDU"
        Me.ColumnIEDU.Visible = False
        '
        'ColumnComplementoIEDU
        '
        Me.ColumnComplementoIEDU.HeaderText = "IEDU"
        Me.ColumnComplementoIEDU.Name = "ColumnComplementoIEDU"
        Me.ColumnComplementoIEDU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnComplementoIEDU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnComplementoIEDU.Visible = False
        Me.ColumnComplementoIEDU.Width = 25
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cancelButton.Image = Global.My.Resources.Resources.Cancelar
        Me.cancelButton.Location = New System.Drawing.Point(693, 443)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(75, 23)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cancelButton.TabIndex = 8
        Me.cancelButton.Text = "&Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.saveButton.Image = Global.My.Resources.Resources.Aceptar
        Me.saveButton.Location = New System.Drawing.Point(612, 443)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(75, 23)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.saveButton.TabIndex = 7
        Me.saveButton.Text = "&Generar"
        '
        'labelX5
        '
        Me.labelX5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(261, 339)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(507, 32)
        Me.labelX5.TabIndex = 3
        Me.labelX5.Text = "Nueva Entrada"
        Me.labelX5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'ItemTraslado
        '
        Me.ItemTraslado.Text = "traslado"
        '
        'btnLeerXML
        '
        Me.btnLeerXML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLeerXML.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnLeerXML.Location = New System.Drawing.Point(669, 33)
        Me.btnLeerXML.Name = "btnLeerXML"
        Me.btnLeerXML.Size = New System.Drawing.Size(75, 23)
        Me.btnLeerXML.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnLeerXML.TabIndex = 22
        Me.btnLeerXML.Text = "Leer XML"
        '
        'InvoiceControlEntradas
        '
        Me.AutoSize = True
        Me.Controls.Add(Me.panelEx1)
        Me.MinimumSize = New System.Drawing.Size(774, 500)
        Me.Name = "InvoiceControlEntradas"
        Me.Size = New System.Drawing.Size(774, 500)
        Me.panelEx1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.supTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.supTotales.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
