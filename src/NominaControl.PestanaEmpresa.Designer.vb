Partial Class NominaControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NominaControl))
        '
        'dtpFechaInicio
        '
        '
        '
        '
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicio.MonthCalendar.DisplayMonth = New Date(2014, 2, 1, 0, 0, 0, 0)
        Me.dtpFechaInicio.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaInicio.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaInicio.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaInicio.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaInicio.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaInicio.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicio.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaInicio.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(188, 20)
        Me.dtpFechaInicio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpFechaInicio.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.dtpFechaInicio, "Atributo requerido para la expresión de la fecha inicial del pago. Se expresa en " & _
        "la forma aaaa-mm-dd, de acuerdo con la especificación ISO 8601.")
        '
        'dtpFechaPago
        '
        '
        '
        '
        Me.dtpFechaPago.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaPago.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaPago.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFechaPago.ButtonDropDown.Visible = True
        Me.dtpFechaPago.CustomFormat = "yyyy-MM-dd"
        Me.dtpFechaPago.Format = DevComponents.Editors.eDateTimePickerFormat.[Long]
        Me.dtpFechaPago.IsPopupCalendarOpen = False
        Me.dtpFechaPago.Location = New System.Drawing.Point(126, 45)
        '
        '
        '
        Me.dtpFechaPago.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.dtpFechaPago.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaPago.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaPago.MonthCalendar.ClearButtonVisible = True
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaPago.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaPago.MonthCalendar.DisplayMonth = New Date(2014, 2, 1, 0, 0, 0, 0)
        Me.dtpFechaPago.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaPago.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaPago.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaPago.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaPago.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaPago.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaPago.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaPago.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaPago.Name = "dtpFechaPago"
        Me.dtpFechaPago.Size = New System.Drawing.Size(188, 20)
        Me.dtpFechaPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpFechaPago.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dtpFechaPago, "Atributo requerido para la expresión de la fecha efectiva de erogación del gasto." & _
        " Se expresa en la forma aaaa-mm-dd, de acuerdo con la especificación ISO 8601. ")
        '
        'txtNumDiasPagados
        '
        Me.txtNumDiasPagados.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumDiasPagados.Border.Class = "TextBoxBorder"
        Me.txtNumDiasPagados.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumDiasPagados.ForeColor = System.Drawing.Color.Black
        Me.txtNumDiasPagados.Location = New System.Drawing.Point(449, 45)
        Me.txtNumDiasPagados.Name = "txtNumDiasPagados"
        Me.txtNumDiasPagados.Size = New System.Drawing.Size(165, 20)
        Me.txtNumDiasPagados.TabIndex = 9
        Me.txtNumDiasPagados.Tag = "requerido"
        Me.ToolTip1.SetToolTip(Me.txtNumDiasPagados, "Atributo requerido para la expresión del número de días pagados.")
        '
        'cbxRiesgoPuesto
        '
        Me.cbxRiesgoPuesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxRiesgoPuesto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxRiesgoPuesto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxRiesgoPuesto.DisplayMember = "Text"
        Me.cbxRiesgoPuesto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxRiesgoPuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRiesgoPuesto.FormattingEnabled = True
        Me.cbxRiesgoPuesto.ItemHeight = 16
        Me.cbxRiesgoPuesto.Location = New System.Drawing.Point(614, 35)
        Me.cbxRiesgoPuesto.Name = "cbxRiesgoPuesto"
        Me.cbxRiesgoPuesto.Size = New System.Drawing.Size(99, 22)
        Me.cbxRiesgoPuesto.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxRiesgoPuesto.TabIndex = 26
        Me.cbxRiesgoPuesto.Tag = resources.GetString("cbxRiesgoPuesto.Tag")
        Me.ToolTip1.SetToolTip(Me.cbxRiesgoPuesto, resources.GetString("cbxRiesgoPuesto.ToolTip"))
        '
        'txtCorreo
        '
        Me.txtCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCorreo.Border.Class = "TextBoxBorder"
        Me.txtCorreo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreo.ForeColor = System.Drawing.Color.Black
        Me.txtCorreo.Location = New System.Drawing.Point(449, 99)
        Me.txtCorreo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCorreo.MaxLength = 1000
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(165, 20)
        Me.txtCorreo.TabIndex = 13
        Me.txtCorreo.Tag = "requerido"
        Me.ToolTip1.SetToolTip(Me.txtCorreo, "Correo electrónico del empleado a donde se enviará el recibo de nómina.")
        '
        'cbxAntiguedad
        '
        Me.cbxAntiguedad.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxAntiguedad.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxAntiguedad.DisplayMember = "Text"
        Me.cbxAntiguedad.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxAntiguedad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxAntiguedad.DropDownWidth = 250
        Me.cbxAntiguedad.FormattingEnabled = True
        Me.cbxAntiguedad.ItemHeight = 14
        Me.cbxAntiguedad.Items.AddRange(New Object() {Me.ComboItem7, Me.ComboItem8, Me.ComboItem9})
        Me.cbxAntiguedad.Location = New System.Drawing.Point(340, 86)
        Me.cbxAntiguedad.Name = "cbxAntiguedad"
        Me.cbxAntiguedad.Size = New System.Drawing.Size(106, 20)
        Me.cbxAntiguedad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxAntiguedad.TabIndex = 34
        Me.cbxAntiguedad.Tag = "Puesto asignado al empleado o actividad que realiza."
        Me.ToolTip1.SetToolTip(Me.cbxAntiguedad, "Puesto asignado al empleado o actividad que realiza.")
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "No especificar"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "Años, meses y días"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "Semanas"
        '
        'comboItem18
        '
        Me.comboItem18.Text = "http://203.0.113.10/ws/service.asmx?WSDL"
        '
        'comboItem16
        '
        Me.comboItem16.Text = "http://203.0.113.10/Ws_Timbrado_real/service1.asmx"
        '
        'comboItem17
        '
        Me.comboItem17.Text = "http://203.0.113.10/Ws_Timbrado_pruebas/service1.asmx"
        '
        'superTabItem4
        '
        Me.superTabItem4.GlobalItem = False
        Me.superTabItem4.Name = "superTabItem4"
        Me.superTabItem4.Text = "Usuario"
        '
        'superTabItem5
        '
        Me.superTabItem5.GlobalItem = False
        Me.superTabItem5.Name = "superTabItem5"
        Me.superTabItem5.Text = "Emisor"
        Me.superTabItem5.Visible = False
        '
        'superTabItem1
        '
        Me.superTabItem1.GlobalItem = False
        Me.superTabItem1.KeyTips = "R"
        Me.superTabItem1.Name = "superTabItem1"
        Me.superTabItem1.Text = "PDFs"
        '
        'superTabItem2
        '
        Me.superTabItem2.GlobalItem = False
        Me.superTabItem2.KeyTips = "N"
        Me.superTabItem2.Name = "superTabItem2"
        Me.superTabItem2.Text = "Correo"
        '
        'superTabItem6
        '
        Me.superTabItem6.GlobalItem = False
        Me.superTabItem6.Name = "superTabItem6"
        Me.superTabItem6.Text = "CFDI"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PanelEx3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(892, 540)
        Me.Panel1.TabIndex = 16
        '
        'PanelEx3
        '
        Me.PanelEx3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)), System.Windows.Forms.AnchorStyles)
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx3.Controls.Add(Me.btnSeparacion)
        Me.PanelEx3.Controls.Add(Me.lblOtrosPagos)
        Me.PanelEx3.Controls.Add(Me.LabelX45)
        Me.PanelEx3.Controls.Add(Me.lblPerSeparacion)
        Me.PanelEx3.Controls.Add(Me.MetroStatusBar1)
        Me.PanelEx3.Controls.Add(Me.lblDedOtras)
        Me.PanelEx3.Controls.Add(Me.LabelX44)
        Me.PanelEx3.Controls.Add(Me.btnPago)
        Me.PanelEx3.Controls.Add(Me.btnVistaPreeliminar)
        Me.PanelEx3.Controls.Add(Me.SuperTabControl2)
        Me.PanelEx3.Controls.Add(Me.LabelX31)
        Me.PanelEx3.Controls.Add(Me.lblDedImpuestos)
        Me.PanelEx3.Controls.Add(Me.lblPerSueldos)
        Me.PanelEx3.Controls.Add(Me.LabelX32)
        Me.PanelEx3.Controls.Add(Me.LabelX29)
        Me.PanelEx3.Controls.Add(Me.lblIncapacidades)
        Me.PanelEx3.Controls.Add(Me.lblTotalDeducciones)
        Me.PanelEx3.Controls.Add(Me.lblTotalPercepciones)
        Me.PanelEx3.Controls.Add(Me.LabelX28)
        Me.PanelEx3.Controls.Add(Me.LabelX34)
        Me.PanelEx3.Controls.Add(Me.LabelX33)
        Me.PanelEx3.Controls.Add(Me.LabelX26)
        Me.PanelEx3.Controls.Add(Me.lblTotal)
        Me.PanelEx3.Controls.Add(Me.btnCancelar)
        Me.PanelEx3.Controls.Add(Me.btnAceptar)
        Me.PanelEx3.Controls.Add(Me.ReflectionLabel7)
        Me.PanelEx3.Controls.Add(Me.SuperTabControl1)
        Me.PanelEx3.Controls.Add(Me.Line1)
        Me.PanelEx3.Controls.Add(Me.lblPerJubilacion)
        Me.PanelEx3.Controls.Add(Me.LabelX3)
        Me.PanelEx3.Controls.Add(Me.lblHorasExtra)
        Me.PanelEx3.Controls.Add(Me.LabelX27)
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(892, 540)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.DoubleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 0
        '
        'lblOtrosPagos
        '
        Me.lblOtrosPagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblOtrosPagos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOtrosPagos.Location = New System.Drawing.Point(156, 472)
        Me.lblOtrosPagos.Name = "lblOtrosPagos"
        Me.lblOtrosPagos.Size = New System.Drawing.Size(64, 14)
        Me.lblOtrosPagos.TabIndex = 27
        Me.lblOtrosPagos.Text = "$0.00"
        Me.lblOtrosPagos.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX45
        '
        Me.LabelX45.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX45.Location = New System.Drawing.Point(11, 469)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(139, 14)
        Me.LabelX45.TabIndex = 26
        Me.LabelX45.Text = "Otros Pagos"
        '
        'lblPerSeparacion
        '
        Me.lblPerSeparacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblPerSeparacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPerSeparacion.Location = New System.Drawing.Point(156, 441)
        Me.lblPerSeparacion.Name = "lblPerSeparacion"
        Me.lblPerSeparacion.Size = New System.Drawing.Size(64, 14)
        Me.lblPerSeparacion.TabIndex = 25
        Me.lblPerSeparacion.Text = "$0.00"
        Me.lblPerSeparacion.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'MetroStatusBar1
        '
        '
        '
        '
        Me.MetroStatusBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroStatusBar1.ContainerControlProcessDialogKey = True
        Me.MetroStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MetroStatusBar1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroStatusBar1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.MetroStatusBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblEstatus, Me.pbFactura})
        Me.MetroStatusBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MetroStatusBar1.Location = New System.Drawing.Point(0, 518)
        Me.MetroStatusBar1.Name = "MetroStatusBar1"
        Me.MetroStatusBar1.Size = New System.Drawing.Size(892, 22)
        Me.MetroStatusBar1.TabIndex = 22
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
        'lblDedOtras
        '
        Me.lblDedOtras.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblDedOtras.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDedOtras.Location = New System.Drawing.Point(335, 426)
        Me.lblDedOtras.Name = "lblDedOtras"
        Me.lblDedOtras.Size = New System.Drawing.Size(64, 14)
        Me.lblDedOtras.TabIndex = 16
        Me.lblDedOtras.Text = "$0.00"
        Me.lblDedOtras.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX44
        '
        Me.LabelX44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX44.Location = New System.Drawing.Point(229, 426)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(109, 14)
        Me.LabelX44.TabIndex = 11
        Me.LabelX44.Text = "Otras deducciones:"
        '
        'SuperTabControl2
        '
        Me.SuperTabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuperTabControl2.BackColor = System.Drawing.Color.White
        '
        '
        '
        '
        '
        '
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.ControlBox.Visible = False
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel7)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl2.ForeColor = System.Drawing.Color.Black
        Me.SuperTabControl2.ItemPadding.Left = 6
        Me.SuperTabControl2.ItemPadding.Right = 4
        Me.SuperTabControl2.ItemPadding.Top = 4
        Me.SuperTabControl2.Location = New System.Drawing.Point(3, 1)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = False
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(886, 181)
        Me.SuperTabControl2.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl2.TabHorizontalSpacing = 16
        Me.SuperTabControl2.TabIndex = 0
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabEmpresa, Me.TabEmpleado, Me.TabInfoPago})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl2.TabVerticalSpacing = 8
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.SuperTabControlPanel7.Controls.Add(Me.chbGenerarPDF)
        Me.SuperTabControlPanel7.Controls.Add(Me.cbxSucursales)
        Me.SuperTabControlPanel7.Controls.Add(Me.chbSucursal)
        Me.SuperTabControlPanel7.Controls.Add(Me.cbxImpresora)
        Me.SuperTabControlPanel7.Controls.Add(Me.txtObservacion)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX22)
        Me.SuperTabControlPanel7.Controls.Add(Me.txtRegistroPatronal)
        Me.SuperTabControlPanel7.Controls.Add(Me.cbxSerie)
        Me.SuperTabControlPanel7.Controls.Add(Me.cbxEmpresa)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX8)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX10)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX13)
        Me.SuperTabControlPanel7.Controls.Add(Me.dtpFecha)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX16)
        Me.SuperTabControlPanel7.Controls.Add(Me.txtFolio)
        Me.SuperTabControlPanel7.Controls.Add(Me.dtpHora)
        Me.SuperTabControlPanel7.Controls.Add(Me.lblHora)
        Me.SuperTabControlPanel7.Controls.Add(Me.lbxEmpresa)
        Me.SuperTabControlPanel7.Controls.Add(Me.LabelX17)
        Me.SuperTabControlPanel7.Controls.Add(Me.chbImprimir)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(162, 0)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(724, 181)
        Me.SuperTabControlPanel7.TabIndex = 1
        Me.SuperTabControlPanel7.TabItem = Me.TabEmpresa
        '
        'chbGenerarPDF
        '
        Me.chbGenerarPDF.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbGenerarPDF.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbGenerarPDF.Location = New System.Drawing.Point(135, 120)
        Me.chbGenerarPDF.Name = "chbGenerarPDF"
        Me.chbGenerarPDF.Size = New System.Drawing.Size(109, 23)
        Me.chbGenerarPDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chbGenerarPDF.TabIndex = 18
        Me.chbGenerarPDF.Text = "Generar PDF"
        '
        'cbxSucursales
        '
        Me.cbxSucursales.DisplayMember = "Text"
        Me.cbxSucursales.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSucursales.DropDownWidth = 200
        Me.cbxSucursales.Enabled = False
        Me.cbxSucursales.FormattingEnabled = True
        Me.cbxSucursales.ItemHeight = 16
        Me.cbxSucursales.Location = New System.Drawing.Point(314, 41)
        Me.cbxSucursales.Name = "cbxSucursales"
        Me.cbxSucursales.Size = New System.Drawing.Size(141, 22)
        Me.cbxSucursales.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxSucursales.TabIndex = 2
        '
        'chbSucursal
        '
        Me.chbSucursal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbSucursal.Location = New System.Drawing.Point(248, 40)
        Me.chbSucursal.Name = "chbSucursal"
        Me.chbSucursal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbSucursal.Size = New System.Drawing.Size(64, 23)
        Me.chbSucursal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chbSucursal.TabIndex = 3
        Me.chbSucursal.Text = "Sucursal:"
        '
        'cbxImpresora
        '
        Me.cbxImpresora.DisplayMember = "Text"
        Me.cbxImpresora.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.Enabled = False
        Me.cbxImpresora.FormattingEnabled = True
        Me.cbxImpresora.ItemHeight = 16
        Me.cbxImpresora.Location = New System.Drawing.Point(13, 145)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(231, 22)
        Me.cbxImpresora.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxImpresora.TabIndex = 15
        '
        'txtObservacion
        '
        Me.txtObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtObservacion.Border.Class = "TextBoxBorder"
        Me.txtObservacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObservacion.ForeColor = System.Drawing.Color.Black
        Me.txtObservacion.Location = New System.Drawing.Point(250, 94)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(459, 75)
        Me.txtObservacion.TabIndex = 17
        '
        'LabelX22
        '
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Location = New System.Drawing.Point(250, 69)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(66, 23)
        Me.LabelX22.TabIndex = 16
        Me.LabelX22.Text = "Observación:"
        '
        'txtRegistroPatronal
        '
        Me.txtRegistroPatronal.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRegistroPatronal.Border.Class = "TextBoxBorder"
        Me.txtRegistroPatronal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRegistroPatronal.ForeColor = System.Drawing.Color.Black
        Me.txtRegistroPatronal.Location = New System.Drawing.Point(13, 94)
        Me.txtRegistroPatronal.MaxLength = 50
        Me.txtRegistroPatronal.Name = "txtRegistroPatronal"
        Me.txtRegistroPatronal.Size = New System.Drawing.Size(231, 20)
        Me.txtRegistroPatronal.TabIndex = 13
        '
        'cbxSerie
        '
        Me.cbxSerie.DisplayMember = "Text"
        Me.cbxSerie.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.FormattingEnabled = True
        Me.cbxSerie.ItemHeight = 16
        Me.cbxSerie.Location = New System.Drawing.Point(490, 40)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(81, 22)
        Me.cbxSerie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxSerie.TabIndex = 5
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.DropDownWidth = 220
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(61, 41)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(183, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxEmpresa.TabIndex = 1
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(448, 40)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(40, 23)
        Me.LabelX8.TabIndex = 4
        Me.LabelX8.Text = "Serie:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(3, 40)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(56, 23)
        Me.LabelX10.TabIndex = 9
        Me.LabelX10.Text = "Empresa:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(577, 39)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(40, 23)
        Me.LabelX13.TabIndex = 8
        Me.LabelX13.Text = "Fecha:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dtpFecha
        '
        '
        '
        '
        Me.dtpFecha.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(619, 40)
        '
        '
        '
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
        Me.dtpFecha.Size = New System.Drawing.Size(90, 20)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpFecha.TabIndex = 9
        '
        'LabelX16
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(446, 66)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(42, 23)
        Me.LabelX16.TabIndex = 6
        Me.LabelX16.Text = "Folio:"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.txtFolio.Location = New System.Drawing.Point(490, 67)
        Me.txtFolio.MaxLength = 6
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(81, 20)
        Me.txtFolio.TabIndex = 7
        '
        'dtpHora
        '
        '
        '
        '
        Me.dtpHora.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpHora.ButtonDropDown.Visible = True
        Me.dtpHora.Format = DevComponents.Editors.eDateTimePickerFormat.LongTime
        Me.dtpHora.IsPopupCalendarOpen = False
        Me.dtpHora.Location = New System.Drawing.Point(619, 67)
        '
        '
        '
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
        Me.dtpHora.Size = New System.Drawing.Size(90, 20)
        Me.dtpHora.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpHora.TabIndex = 11
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHora.Location = New System.Drawing.Point(577, 66)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(40, 23)
        Me.lblHora.TabIndex = 10
        Me.lblHora.Text = "Hora:"
        Me.lblHora.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbxEmpresa
        '
        Me.lbxEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxEmpresa.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbxEmpresa.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.lbxEmpresa.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Gray
        Me.lbxEmpresa.BackgroundStyle.BorderBottomWidth = 1
        Me.lbxEmpresa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxEmpresa.ForeColor = System.Drawing.Color.Black
        Me.lbxEmpresa.Location = New System.Drawing.Point(13, 6)
        Me.lbxEmpresa.Name = "lbxEmpresa"
        Me.lbxEmpresa.Size = New System.Drawing.Size(694, 23)
        Me.lbxEmpresa.TabIndex = 0
        Me.lbxEmpresa.Text = "Información de la empresa"
        '
        'LabelX17
        '
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(13, 71)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(97, 23)
        Me.LabelX17.TabIndex = 12
        Me.LabelX17.Text = "Registro Patronal:"
        '
        'chbImprimir
        '
        Me.chbImprimir.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbImprimir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbImprimir.Location = New System.Drawing.Point(13, 122)
        Me.chbImprimir.Name = "chbImprimir"
        Me.chbImprimir.Size = New System.Drawing.Size(109, 23)
        Me.chbImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chbImprimir.TabIndex = 14
        Me.chbImprimir.Text = "Imprimir:"
        '
        'TabEmpresa
        '
        Me.TabEmpresa.AttachedControl = Me.SuperTabControlPanel7
        Me.TabEmpresa.GlobalItem = False
        Me.TabEmpresa.Image = Global.My.Resources.Resources.house_two
        Me.TabEmpresa.Name = "TabEmpresa"
        Me.TabEmpresa.Text = "Empresa"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.lblAntiguedad)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxAntiguedad)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxRiesgoPuesto)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxDepartamento)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtFechaRelacionLaboral)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX25)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX4)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxTipoContrato)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX21)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX41)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxSindicalizado)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxTipoJornada)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtSalarioDiario)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX24)
    End Sub

End Class
