Partial Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CartaPorteControl))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtObservacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpHora = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblHora = New DevComponents.DotNetBar.LabelX()
        Me.chbAutoEmail = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtTelefonoRemitente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFCRemitente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreRemitente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxSucursales = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSucursal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbImprimir = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnRemitente = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnDestinatario = New DevComponents.DotNetBar.ButtonX()
        Me.txtDireccion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtTelefonoDestinatario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFCDestinatario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreDestinatario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDestino = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtOperador = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.txtValorDesc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.txtCuotaTonelada = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtClase = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtFracc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtServicio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.dgvConceptos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColumnEliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColConcepto = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvInformacion = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewButtonXColumn3 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Embalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Contenido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Peso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pesto_Estimado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblIVA = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalIVA = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotal = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.lblNuevoCFDI = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.MetroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.lblEstatus = New DevComponents.DotNetBar.LabelItem()
        Me.pbFactura = New DevComponents.DotNetBar.ProgressBarItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblIVARet = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalIVARet = New DevComponents.DotNetBar.LabelX()
        Me.btnPago = New DevComponents.DotNetBar.ButtonX()
        Me.btnVistaPreeliminar = New DevComponents.DotNetBar.ButtonX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.DataGridViewButtonXColumn1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewButtonXColumn2 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvConceptos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxSerie
        '
        Me.cbxSerie.DisplayMember = "Text"
        Me.cbxSerie.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.FormattingEnabled = True
        Me.cbxSerie.ItemHeight = 16
        Me.cbxSerie.Location = New System.Drawing.Point(561, 16)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(79, 22)
        Me.cbxSerie.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxSerie.TabIndex = 5
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(81, 16)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(176, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEmpresa.TabIndex = 1
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(526, 16)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(33, 23)
        Me.LabelX7.TabIndex = 4
        Me.LabelX7.Text = "Serie:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(6, 16)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(67, 23)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Empresa:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(647, 16)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(40, 23)
        Me.LabelX8.TabIndex = 8
        Me.LabelX8.Text = "Fecha:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxImpresora
        '
        Me.cbxImpresora.DisplayMember = "Text"
        Me.cbxImpresora.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.FormattingEnabled = True
        Me.cbxImpresora.ItemHeight = 16
        Me.cbxImpresora.Location = New System.Drawing.Point(81, 78)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(176, 22)
        Me.cbxImpresora.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxImpresora.TabIndex = 15
        Me.cbxImpresora.WatermarkText = "Seleccione impresora"
        '
        'dtpFecha
        '
        Me.dtpFecha.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(689, 17)
        Me.dtpFecha.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.dtpFecha.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFecha.MonthCalendar.ClearButtonVisible = True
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
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.TodayButtonVisible = True
        Me.dtpFecha.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(90, 20)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpFecha.TabIndex = 9
        '
        'txtObservacion
        '
        Me.txtObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacion.BackColor = System.Drawing.SystemColors.Control
        Me.txtObservacion.Border.Class = "TextBoxBorder"
        Me.txtObservacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObservacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtObservacion.Location = New System.Drawing.Point(269, 69)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(510, 31)
        Me.txtObservacion.TabIndex = 17
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(526, 41)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(33, 23)
        Me.LabelX9.TabIndex = 6
        Me.LabelX9.Text = "Folio:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(269, 52)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(98, 12)
        Me.LabelX2.TabIndex = 16
        Me.LabelX2.Text = "Observación:"
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolio.Location = New System.Drawing.Point(561, 42)
        Me.txtFolio.MaxLength = 6
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(79, 20)
        Me.txtFolio.TabIndex = 7
        '
        'dtpHora
        '
        Me.dtpHora.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpHora.ButtonDropDown.Visible = True
        Me.dtpHora.Format = DevComponents.Editors.eDateTimePickerFormat.LongTime
        Me.dtpHora.IsPopupCalendarOpen = False
        Me.dtpHora.Location = New System.Drawing.Point(689, 42)
        Me.dtpHora.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.dtpHora.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpHora.MonthCalendar.ClearButtonVisible = True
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
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpHora.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.TodayButtonVisible = True
        Me.dtpHora.MonthCalendar.Visible = False
        Me.dtpHora.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpHora.Name = "dtpHora"
        Me.dtpHora.Size = New System.Drawing.Size(90, 20)
        Me.dtpHora.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpHora.TabIndex = 11
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        Me.lblHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHora.Location = New System.Drawing.Point(648, 41)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(39, 23)
        Me.lblHora.TabIndex = 10
        Me.lblHora.Text = "Hora:"
        Me.lblHora.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chbAutoEmail
        '
        Me.chbAutoEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbAutoEmail.BackColor = System.Drawing.Color.Transparent
        Me.chbAutoEmail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutoEmail.Location = New System.Drawing.Point(6, 52)
        Me.chbAutoEmail.Name = "chbAutoEmail"
        Me.chbAutoEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbAutoEmail.Size = New System.Drawing.Size(69, 20)
        Me.chbAutoEmail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbAutoEmail.TabIndex = 12
        Me.chbAutoEmail.Text = "Enviar a:"
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(6, 17)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(33, 23)
        Me.LabelX4.TabIndex = 0
        Me.LabelX4.Text = "RFC:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTelefonoRemitente
        '
        Me.txtTelefonoRemitente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefonoRemitente.BackColor = System.Drawing.SystemColors.Control
        Me.txtTelefonoRemitente.Border.Class = "TextBoxBorder"
        Me.txtTelefonoRemitente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefonoRemitente.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtTelefonoRemitente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTelefonoRemitente.Location = New System.Drawing.Point(592, 18)
        Me.txtTelefonoRemitente.Name = "txtTelefonoRemitente"
        Me.txtTelefonoRemitente.Size = New System.Drawing.Size(109, 20)
        Me.txtTelefonoRemitente.TabIndex = 5
        '
        'txtRFCRemitente
        '
        Me.txtRFCRemitente.BackColor = System.Drawing.SystemColors.Control
        Me.txtRFCRemitente.Border.Class = "TextBoxBorder"
        Me.txtRFCRemitente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCRemitente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCRemitente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRFCRemitente.Location = New System.Drawing.Point(41, 18)
        Me.txtRFCRemitente.MaxLength = 13
        Me.txtRFCRemitente.Name = "txtRFCRemitente"
        Me.txtRFCRemitente.Size = New System.Drawing.Size(103, 20)
        Me.txtRFCRemitente.TabIndex = 1
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(534, 17)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(56, 23)
        Me.LabelX11.TabIndex = 4
        Me.LabelX11.Text = "Teléfono:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNombreRemitente
        '
        Me.txtNombreRemitente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreRemitente.BackColor = System.Drawing.SystemColors.Control
        Me.txtNombreRemitente.Border.Class = "TextBoxBorder"
        Me.txtNombreRemitente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreRemitente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombreRemitente.Location = New System.Drawing.Point(203, 18)
        Me.txtNombreRemitente.Name = "txtNombreRemitente"
        Me.txtNombreRemitente.Size = New System.Drawing.Size(326, 20)
        Me.txtNombreRemitente.TabIndex = 3
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(154, 17)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(47, 23)
        Me.LabelX6.TabIndex = 2
        Me.LabelX6.Text = "Nombre:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cbxSucursales)
        Me.GroupBox1.Controls.Add(Me.chbSucursal)
        Me.GroupBox1.Controls.Add(Me.txtCorreo)
        Me.GroupBox1.Controls.Add(Me.cbxEmpresa)
        Me.GroupBox1.Controls.Add(Me.cbxSerie)
        Me.GroupBox1.Controls.Add(Me.lblHora)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.dtpHora)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.txtFolio)
        Me.GroupBox1.Controls.Add(Me.LabelX8)
        Me.GroupBox1.Controls.Add(Me.cbxImpresora)
        Me.GroupBox1.Controls.Add(Me.LabelX9)
        Me.GroupBox1.Controls.Add(Me.dtpFecha)
        Me.GroupBox1.Controls.Add(Me.txtObservacion)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.chbImprimir)
        Me.GroupBox1.Controls.Add(Me.chbAutoEmail)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(785, 106)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Comprobante "
        '
        'cbxSucursales
        '
        Me.cbxSucursales.DisplayMember = "Text"
        Me.cbxSucursales.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSucursales.Enabled = False
        Me.cbxSucursales.FormattingEnabled = True
        Me.cbxSucursales.ItemHeight = 16
        Me.cbxSucursales.Location = New System.Drawing.Point(335, 16)
        Me.cbxSucursales.Name = "cbxSucursales"
        Me.cbxSucursales.Size = New System.Drawing.Size(187, 22)
        Me.cbxSucursales.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxSucursales.TabIndex = 3
        '
        'chbSucursal
        '
        Me.chbSucursal.BackColor = System.Drawing.Color.Transparent
        Me.chbSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbSucursal.Location = New System.Drawing.Point(269, 16)
        Me.chbSucursal.Name = "chbSucursal"
        Me.chbSucursal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbSucursal.Size = New System.Drawing.Size(64, 23)
        Me.chbSucursal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbSucursal.TabIndex = 2
        Me.chbSucursal.Text = "Sucursal:"
        '
        'txtCorreo
        '
        Me.txtCorreo.BackColor = System.Drawing.SystemColors.Control
        Me.txtCorreo.Border.Class = "TextBoxBorder"
        Me.txtCorreo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCorreo.Location = New System.Drawing.Point(81, 52)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.ReadOnly = True
        Me.txtCorreo.Size = New System.Drawing.Size(176, 20)
        Me.txtCorreo.TabIndex = 13
        Me.txtCorreo.WatermarkText = "Correo electrónico del cliente"
        '
        'chbImprimir
        '
        Me.chbImprimir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbImprimir.BackColor = System.Drawing.Color.Transparent
        Me.chbImprimir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbImprimir.Location = New System.Drawing.Point(6, 78)
        Me.chbImprimir.Name = "chbImprimir"
        Me.chbImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbImprimir.Size = New System.Drawing.Size(69, 22)
        Me.chbImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbImprimir.TabIndex = 14
        Me.chbImprimir.Text = "Imprimir:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelX4)
        Me.GroupBox2.Controls.Add(Me.txtTelefonoRemitente)
        Me.GroupBox2.Controls.Add(Me.LabelX6)
        Me.GroupBox2.Controls.Add(Me.txtRFCRemitente)
        Me.GroupBox2.Controls.Add(Me.btnRemitente)
        Me.GroupBox2.Controls.Add(Me.LabelX11)
        Me.GroupBox2.Controls.Add(Me.txtNombreRemitente)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(783, 47)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Remitente"
        '
        'btnRemitente
        '
        Me.btnRemitente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemitente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemitente.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRemitente.Image = Global.My.Resources.Resources.Cliente
        Me.btnRemitente.Location = New System.Drawing.Point(707, 17)
        Me.btnRemitente.Name = "btnRemitente"
        Me.btnRemitente.Size = New System.Drawing.Size(70, 23)
        Me.btnRemitente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRemitente.TabIndex = 6
        Me.btnRemitente.Text = "Agregar"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnDestinatario)
        Me.GroupBox3.Controls.Add(Me.txtDireccion)
        Me.GroupBox3.Controls.Add(Me.LabelX21)
        Me.GroupBox3.Controls.Add(Me.LabelX5)
        Me.GroupBox3.Controls.Add(Me.txtTelefonoDestinatario)
        Me.GroupBox3.Controls.Add(Me.LabelX12)
        Me.GroupBox3.Controls.Add(Me.txtRFCDestinatario)
        Me.GroupBox3.Controls.Add(Me.LabelX13)
        Me.GroupBox3.Controls.Add(Me.txtNombreDestinatario)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(783, 70)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Destinatario"
        '
        'btnDestinatario
        '
        Me.btnDestinatario.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDestinatario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDestinatario.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDestinatario.Image = Global.My.Resources.Resources.user_red1
        Me.btnDestinatario.Location = New System.Drawing.Point(707, 15)
        Me.btnDestinatario.Name = "btnDestinatario"
        Me.btnDestinatario.Size = New System.Drawing.Size(70, 23)
        Me.btnDestinatario.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDestinatario.TabIndex = 8
        Me.btnDestinatario.Text = "Agregar"
        '
        'txtDireccion
        '
        Me.txtDireccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.txtDireccion.Border.Class = "TextBoxBorder"
        Me.txtDireccion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDireccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDireccion.Location = New System.Drawing.Point(66, 42)
        Me.txtDireccion.MaxLength = 255
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(711, 20)
        Me.txtDireccion.TabIndex = 7
        '
        'LabelX21
        '
        Me.LabelX21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(-3, 41)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(64, 23)
        Me.LabelX21.TabIndex = 6
        Me.LabelX21.Text = "Dirección:"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(6, 15)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(33, 23)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "RFC:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTelefonoDestinatario
        '
        Me.txtTelefonoDestinatario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefonoDestinatario.BackColor = System.Drawing.SystemColors.Control
        Me.txtTelefonoDestinatario.Border.Class = "TextBoxBorder"
        Me.txtTelefonoDestinatario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefonoDestinatario.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtTelefonoDestinatario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTelefonoDestinatario.Location = New System.Drawing.Point(591, 15)
        Me.txtTelefonoDestinatario.MaxLength = 12
        Me.txtTelefonoDestinatario.Name = "txtTelefonoDestinatario"
        Me.txtTelefonoDestinatario.Size = New System.Drawing.Size(110, 20)
        Me.txtTelefonoDestinatario.TabIndex = 5
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(154, 15)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(47, 23)
        Me.LabelX12.TabIndex = 2
        Me.LabelX12.Text = "Nombre:"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRFCDestinatario
        '
        Me.txtRFCDestinatario.BackColor = System.Drawing.SystemColors.Control
        Me.txtRFCDestinatario.Border.Class = "TextBoxBorder"
        Me.txtRFCDestinatario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCDestinatario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCDestinatario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRFCDestinatario.Location = New System.Drawing.Point(41, 16)
        Me.txtRFCDestinatario.MaxLength = 13
        Me.txtRFCDestinatario.Name = "txtRFCDestinatario"
        Me.txtRFCDestinatario.Size = New System.Drawing.Size(103, 20)
        Me.txtRFCDestinatario.TabIndex = 1
        '
        'LabelX13
        '
        Me.LabelX13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(540, 14)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(49, 23)
        Me.LabelX13.TabIndex = 4
        Me.LabelX13.Text = "Teléfono:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNombreDestinatario
        '
        Me.txtNombreDestinatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreDestinatario.BackColor = System.Drawing.SystemColors.Control
        Me.txtNombreDestinatario.Border.Class = "TextBoxBorder"
        Me.txtNombreDestinatario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreDestinatario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombreDestinatario.Location = New System.Drawing.Point(203, 16)
        Me.txtNombreDestinatario.MaxLength = 255
        Me.txtNombreDestinatario.Name = "txtNombreDestinatario"
        Me.txtNombreDestinatario.Size = New System.Drawing.Size(326, 20)
        Me.txtNombreDestinatario.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtDestino)
        Me.GroupBox4.Controls.Add(Me.LabelX23)
        Me.GroupBox4.Controls.Add(Me.txtOperador)
        Me.GroupBox4.Controls.Add(Me.LabelX19)
        Me.GroupBox4.Controls.Add(Me.txtValorDesc)
        Me.GroupBox4.Controls.Add(Me.LabelX18)
        Me.GroupBox4.Controls.Add(Me.txtCuotaTonelada)
        Me.GroupBox4.Controls.Add(Me.LabelX17)
        Me.GroupBox4.Controls.Add(Me.txtClase)
        Me.GroupBox4.Controls.Add(Me.LabelX16)
        Me.GroupBox4.Controls.Add(Me.txtFracc)
        Me.GroupBox4.Controls.Add(Me.LabelX15)
        Me.GroupBox4.Controls.Add(Me.txtServicio)
        Me.GroupBox4.Controls.Add(Me.LabelX14)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 232)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(784, 66)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Datos Informativos"
        '
        'txtDestino
        '
        Me.txtDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDestino.BackColor = System.Drawing.SystemColors.Control
        Me.txtDestino.Border.Class = "TextBoxBorder"
        Me.txtDestino.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDestino.Location = New System.Drawing.Point(534, 39)
        Me.txtDestino.MaxLength = 255
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.Size = New System.Drawing.Size(243, 20)
        Me.txtDestino.TabIndex = 13
        '
        'LabelX23
        '
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(480, 38)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(49, 23)
        Me.LabelX23.TabIndex = 12
        Me.LabelX23.Text = "Destino:"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtOperador
        '
        Me.txtOperador.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperador.Border.Class = "TextBoxBorder"
        Me.txtOperador.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOperador.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtOperador.Location = New System.Drawing.Point(271, 39)
        Me.txtOperador.MaxLength = 255
        Me.txtOperador.Name = "txtOperador"
        Me.txtOperador.Size = New System.Drawing.Size(207, 20)
        Me.txtOperador.TabIndex = 11
        '
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(215, 38)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(51, 23)
        Me.LabelX19.TabIndex = 10
        Me.LabelX19.Text = "Operador:"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtValorDesc
        '
        Me.txtValorDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtValorDesc.Border.Class = "TextBoxBorder"
        Me.txtValorDesc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValorDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtValorDesc.Location = New System.Drawing.Point(81, 39)
        Me.txtValorDesc.MaxLength = 25
        Me.txtValorDesc.Name = "txtValorDesc"
        Me.txtValorDesc.Size = New System.Drawing.Size(130, 20)
        Me.txtValorDesc.TabIndex = 9
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(6, 38)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(67, 23)
        Me.LabelX18.TabIndex = 8
        Me.LabelX18.Text = "Valor Desc.:"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCuotaTonelada
        '
        Me.txtCuotaTonelada.BackColor = System.Drawing.SystemColors.Control
        Me.txtCuotaTonelada.Border.Class = "TextBoxBorder"
        Me.txtCuotaTonelada.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCuotaTonelada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCuotaTonelada.Location = New System.Drawing.Point(645, 13)
        Me.txtCuotaTonelada.MaxLength = 25
        Me.txtCuotaTonelada.Name = "txtCuotaTonelada"
        Me.txtCuotaTonelada.Size = New System.Drawing.Size(132, 20)
        Me.txtCuotaTonelada.TabIndex = 7
        '
        'LabelX17
        '
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(595, 11)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(45, 23)
        Me.LabelX17.TabIndex = 6
        Me.LabelX17.Text = "Cuota:"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtClase
        '
        Me.txtClase.BackColor = System.Drawing.SystemColors.Control
        Me.txtClase.Border.Class = "TextBoxBorder"
        Me.txtClase.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtClase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtClase.Location = New System.Drawing.Point(452, 13)
        Me.txtClase.MaxLength = 25
        Me.txtClase.Name = "txtClase"
        Me.txtClase.Size = New System.Drawing.Size(128, 20)
        Me.txtClase.TabIndex = 5
        '
        'LabelX16
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(396, 10)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(51, 23)
        Me.LabelX16.TabIndex = 4
        Me.LabelX16.Text = "Clase:"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtFracc
        '
        Me.txtFracc.BackColor = System.Drawing.SystemColors.Control
        Me.txtFracc.Border.Class = "TextBoxBorder"
        Me.txtFracc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFracc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFracc.Location = New System.Drawing.Point(271, 13)
        Me.txtFracc.MaxLength = 50
        Me.txtFracc.Name = "txtFracc"
        Me.txtFracc.Size = New System.Drawing.Size(119, 20)
        Me.txtFracc.TabIndex = 3
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(217, 11)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(51, 23)
        Me.LabelX15.TabIndex = 2
        Me.LabelX15.Text = "Fracc:"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtServicio
        '
        Me.txtServicio.BackColor = System.Drawing.SystemColors.Control
        Me.txtServicio.Border.Class = "TextBoxBorder"
        Me.txtServicio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtServicio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtServicio.Location = New System.Drawing.Point(81, 13)
        Me.txtServicio.MaxLength = 255
        Me.txtServicio.Name = "txtServicio"
        Me.txtServicio.Size = New System.Drawing.Size(130, 20)
        Me.txtServicio.TabIndex = 1
        '
        'LabelX14
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(6, 12)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(69, 23)
        Me.LabelX14.TabIndex = 0
        Me.LabelX14.Text = "Servicio:"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvConceptos
        '
        Me.dgvConceptos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConceptos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvConceptos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvConceptos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnEliminar, Me.ColConcepto, Me.ColImporte})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConceptos.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvConceptos.EnableHeadersVisualStyles = False
        Me.dgvConceptos.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvConceptos.Location = New System.Drawing.Point(502, 304)
        Me.dgvConceptos.Name = "dgvConceptos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConceptos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvConceptos.RowHeadersVisible = False
        Me.dgvConceptos.RowHeadersWidth = 21
        Me.dgvConceptos.Size = New System.Drawing.Size(291, 139)
        Me.dgvConceptos.TabIndex = 5
        '
        'ColumnEliminar
        '
        Me.ColumnEliminar.HeaderText = ""
        Me.ColumnEliminar.Image = CType(ComponentResourceManager.GetObject("ColumnEliminar.Image"), System.Drawing.Image)
        Me.ColumnEliminar.Name = "ColumnEliminar"
        Me.ColumnEliminar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnEliminar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnEliminar.Text = Nothing
        Me.ColumnEliminar.Width = 25
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.NullValue = " "
        Me.ColConcepto.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColConcepto.DisplayMember = "Text"
        Me.ColConcepto.DropDownHeight = 106
        Me.ColConcepto.DropDownWidth = 121
        Me.ColConcepto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ColConcepto.IntegralHeight = False
        Me.ColConcepto.ItemHeight = 13
        Me.ColConcepto.Items.AddRange(New Object() {"FLETE", "SEGURO", "O. LÍNEAS", "MANIOBRAS", "ENT. A DOMICILIO", "RECOLECCIÓN", "AUTOPISTA", "TRANSBORDAD."})
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColConcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'ColImporte
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.NullValue = "$0.0"
        Me.ColImporte.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.MaxInputLength = 15
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.Width = 80
        '
        'dgvInformacion
        '
        Me.dgvInformacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInformacion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvInformacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvInformacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar, Me.DataGridViewButtonXColumn3, Me.Numero, Me.Embalaje, Me.Contenido, Me.Peso, Me.M3, Me.Pesto_Estimado})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInformacion.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInformacion.EnableHeadersVisualStyles = False
        Me.dgvInformacion.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvInformacion.Location = New System.Drawing.Point(9, 304)
        Me.dgvInformacion.Name = "dgvInformacion"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInformacion.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvInformacion.RowHeadersVisible = False
        Me.dgvInformacion.RowHeadersWidth = 21
        Me.dgvInformacion.Size = New System.Drawing.Size(487, 139)
        Me.dgvInformacion.TabIndex = 4
        '
        'Eliminar
        '
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Image = CType(ComponentResourceManager.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Eliminar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Eliminar.Text = Nothing
        Me.Eliminar.Width = 25
        '
        'DataGridViewButtonXColumn3
        '
        Me.DataGridViewButtonXColumn3.HeaderText = ""
        Me.DataGridViewButtonXColumn3.Name = "DataGridViewButtonXColumn3"
        Me.DataGridViewButtonXColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn3.Text = Nothing
        Me.DataGridViewButtonXColumn3.Visible = False
        Me.DataGridViewButtonXColumn3.Width = 25
        '
        'Numero
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.NullValue = " "
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle9
        Me.Numero.HeaderText = "Número"
        Me.Numero.MaxInputLength = 15
        Me.Numero.Name = "Numero"
        Me.Numero.Width = 50
        '
        'Embalaje
        '
        Me.Embalaje.HeaderText = "Embalaje"
        Me.Embalaje.MaxInputLength = 50
        Me.Embalaje.Name = "Embalaje"
        Me.Embalaje.Width = 80
        '
        'Contenido
        '
        Me.Contenido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Contenido.HeaderText = "Contenido"
        Me.Contenido.Name = "Contenido"
        '
        'Peso
        '
        Me.Peso.HeaderText = "Peso"
        Me.Peso.MaxInputLength = 50
        Me.Peso.Name = "Peso"
        Me.Peso.Width = 60
        '
        'M3
        '
        Me.M3.HeaderText = "M3"
        Me.M3.MaxInputLength = 15
        Me.M3.Name = "M3"
        Me.M3.Width = 40
        '
        'Pesto_Estimado
        '
        Me.Pesto_Estimado.HeaderText = "Peso Est."
        Me.Pesto_Estimado.MaxInputLength = 50
        Me.Pesto_Estimado.Name = "Pesto_Estimado"
        Me.Pesto_Estimado.Width = 60
        '
        'lblIVA
        '
        Me.lblIVA.BackColor = System.Drawing.Color.Transparent
        Me.lblIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIVA.ForeColor = System.Drawing.Color.Black
        Me.lblIVA.Location = New System.Drawing.Point(53, 24)
        Me.lblIVA.Name = "lblIVA"
        Me.lblIVA.Size = New System.Drawing.Size(88, 11)
        Me.lblIVA.TabIndex = 2
        Me.lblIVA.Text = "IVA X%:"
        Me.lblIVA.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotalIVA
        '
        Me.txtTotalIVA.BackColor = System.Drawing.Color.Transparent
        Me.txtTotalIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIVA.Location = New System.Drawing.Point(148, 24)
        Me.txtTotalIVA.Name = "txtTotalIVA"
        Me.txtTotalIVA.Size = New System.Drawing.Size(152, 11)
        Me.txtTotalIVA.TabIndex = 3
        Me.txtTotalIVA.Text = "$0.00"
        Me.txtTotalIVA.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX30
        '
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.ForeColor = System.Drawing.Color.Black
        Me.LabelX30.Location = New System.Drawing.Point(53, 10)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(88, 11)
        Me.LabelX30.TabIndex = 0
        Me.LabelX30.Text = "Subtotal:"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX20
        '
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.ForeColor = System.Drawing.Color.Black
        Me.LabelX20.Location = New System.Drawing.Point(53, 57)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(88, 11)
        Me.LabelX20.TabIndex = 6
        Me.LabelX20.Text = "TOTAL:"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.Transparent
        Me.txtTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(148, 57)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(152, 11)
        Me.txtTotal.TabIndex = 7
        Me.txtTotal.Text = "$0.00"
        Me.txtTotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSubtotal
        '
        Me.txtSubtotal.BackColor = System.Drawing.Color.Transparent
        Me.txtSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubtotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotal.Location = New System.Drawing.Point(148, 10)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(152, 11)
        Me.txtSubtotal.TabIndex = 1
        Me.txtSubtotal.Text = "$0.00"
        Me.txtSubtotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNuevoCFDI
        '
        Me.lblNuevoCFDI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNuevoCFDI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNuevoCFDI.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNuevoCFDI.Location = New System.Drawing.Point(438, 447)
        Me.lblNuevoCFDI.Name = "lblNuevoCFDI"
        Me.lblNuevoCFDI.Size = New System.Drawing.Size(355, 32)
        Me.lblNuevoCFDI.TabIndex = 7
        Me.lblNuevoCFDI.Text = "Nueva Carta Porte"
        Me.lblNuevoCFDI.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.ControlLightLight
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.lblNuevoCFDI)
        Me.PanelEx1.Controls.Add(Me.dgvInformacion)
        Me.PanelEx1.Controls.Add(Me.MetroStatusBar1)
        Me.PanelEx1.Controls.Add(Me.dgvConceptos)
        Me.PanelEx1.Controls.Add(Me.GroupBox5)
        Me.PanelEx1.Controls.Add(Me.btnPago)
        Me.PanelEx1.Controls.Add(Me.btnVistaPreeliminar)
        Me.PanelEx1.Controls.Add(Me.cancelButton)
        Me.PanelEx1.Controls.Add(Me.saveButton)
        Me.PanelEx1.Controls.Add(Me.GroupBox4)
        Me.PanelEx1.Controls.Add(Me.GroupBox3)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.GroupBox1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(800, 550)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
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
        Me.MetroStatusBar1.Location = New System.Drawing.Point(0, 528)
        Me.MetroStatusBar1.Name = "MetroStatusBar1"
        Me.MetroStatusBar1.Size = New System.Drawing.Size(800, 22)
        Me.MetroStatusBar1.TabIndex = 12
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
        Me.pbFactura.Height = 18
        Me.pbFactura.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.pbFactura.Name = "pbFactura"
        Me.pbFactura.RecentlyUsed = False
        Me.pbFactura.TextVisible = True
        Me.pbFactura.Width = 250
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.lblIVARet)
        Me.GroupBox5.Controls.Add(Me.txtTotalIVARet)
        Me.GroupBox5.Controls.Add(Me.lblIVA)
        Me.GroupBox5.Controls.Add(Me.txtTotalIVA)
        Me.GroupBox5.Controls.Add(Me.LabelX30)
        Me.GroupBox5.Controls.Add(Me.LabelX20)
        Me.GroupBox5.Controls.Add(Me.txtTotal)
        Me.GroupBox5.Controls.Add(Me.txtSubtotal)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 444)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(306, 73)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        '
        'lblIVARet
        '
        Me.lblIVARet.BackColor = System.Drawing.Color.Transparent
        Me.lblIVARet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIVARet.ForeColor = System.Drawing.Color.Black
        Me.lblIVARet.Location = New System.Drawing.Point(53, 38)
        Me.lblIVARet.Name = "lblIVARet"
        Me.lblIVARet.Size = New System.Drawing.Size(88, 11)
        Me.lblIVARet.TabIndex = 4
        Me.lblIVARet.Text = "IVA Ret X%:"
        Me.lblIVARet.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotalIVARet
        '
        Me.txtTotalIVARet.BackColor = System.Drawing.Color.Transparent
        Me.txtTotalIVARet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalIVARet.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIVARet.Location = New System.Drawing.Point(148, 38)
        Me.txtTotalIVARet.Name = "txtTotalIVARet"
        Me.txtTotalIVARet.Size = New System.Drawing.Size(152, 11)
        Me.txtTotalIVARet.TabIndex = 5
        Me.txtTotalIVARet.Text = "$0.00"
        Me.txtTotalIVARet.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnPago
        '
        Me.btnPago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPago.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPago.Image = Global.My.Resources.Resources.Pago
        Me.btnPago.Location = New System.Drawing.Point(438, 494)
        Me.btnPago.Name = "btnPago"
        Me.btnPago.Size = New System.Drawing.Size(86, 23)
        Me.btnPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPago.TabIndex = 8
        Me.btnPago.Text = "Def. pago"
        '
        'btnVistaPreeliminar
        '
        Me.btnVistaPreeliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVistaPreeliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVistaPreeliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnVistaPreeliminar.Image = Global.My.Resources.Resources.VistaPrevia
        Me.btnVistaPreeliminar.Location = New System.Drawing.Point(527, 494)
        Me.btnVistaPreeliminar.Name = "btnVistaPreeliminar"
        Me.btnVistaPreeliminar.Size = New System.Drawing.Size(86, 23)
        Me.btnVistaPreeliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnVistaPreeliminar.TabIndex = 9
        Me.btnVistaPreeliminar.Text = "Vista prev."
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Image = Global.My.Resources.Resources.Cancelar
        Me.cancelButton.Location = New System.Drawing.Point(705, 494)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(86, 23)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 11
        Me.cancelButton.Text = "&Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Image = Global.My.Resources.Resources.Aceptar
        Me.saveButton.Location = New System.Drawing.Point(619, 494)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(80, 23)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 10
        Me.saveButton.Text = "&Generar"
        '
        'DataGridViewButtonXColumn1
        '
        Me.DataGridViewButtonXColumn1.HeaderText = ""
        Me.DataGridViewButtonXColumn1.Image = CType(ComponentResourceManager.GetObject("DataGridViewButtonXColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn1.Name = "DataGridViewButtonXColumn1"
        Me.DataGridViewButtonXColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn1.Text = Nothing
        Me.DataGridViewButtonXColumn1.Width = 25
        '
        'DataGridViewButtonXColumn2
        '
        Me.DataGridViewButtonXColumn2.HeaderText = ""
        Me.DataGridViewButtonXColumn2.Image = CType(ComponentResourceManager.GetObject("DataGridViewButtonXColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn2.Name = "DataGridViewButtonXColumn2"
        Me.DataGridViewButtonXColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn2.Text = Nothing
        Me.DataGridViewButtonXColumn2.Width = 25
        '
        'CartaPorteControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PanelEx1)
        Me.MinimumSize = New System.Drawing.Size(800, 550)
        Me.Name = "CartaPorteControl"
        Me.Size = New System.Drawing.Size(800, 550)
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvConceptos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
