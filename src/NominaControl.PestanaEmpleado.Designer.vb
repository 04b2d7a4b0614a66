Partial Class NominaControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NominaControl))
        'SuperTabControlPanel5
        Me.SuperTabControlPanel5.Controls.Add(Me.txtSalarioBase)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX23)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtNumEmpleado)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX20)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtRFCempelado)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX18)
        Me.SuperTabControlPanel5.Controls.Add(Me.btnCliente)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxPuesto)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxEntidadFed)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxBanco)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX9)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtCLABE)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX6)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX12)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX43)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtCURP)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX15)
        Me.SuperTabControlPanel5.Controls.Add(Me.cbxTipoRegimen)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX5)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX14)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX7)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtNumSeguridadSocial)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX19)
        Me.SuperTabControlPanel5.Controls.Add(Me.lbxInfEmpleado)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(162, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(724, 181)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.TabEmpleado
        'lblAntiguedad
        Me.lblAntiguedad.BackColor = System.Drawing.Color.Transparent
        Me.lblAntiguedad.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAntiguedad.Location = New System.Drawing.Point(447, 86)
        Me.lblAntiguedad.Name = "lblAntiguedad"
        Me.lblAntiguedad.Size = New System.Drawing.Size(64, 20)
        Me.lblAntiguedad.TabIndex = 35
        'LabelX25
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(502, 35)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(94, 20)
        Me.LabelX25.TabIndex = 25
        Me.LabelX25.Text = "Riesgo puesto:"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX4
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(25, 157)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 20)
        Me.LabelX4.TabIndex = 23
        Me.LabelX4.Text = "Tipo contrato:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX21
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(518, 157)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(89, 20)
        Me.LabelX21.TabIndex = 31
        Me.LabelX21.Text = "Sindicalizado:"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX41
        Me.LabelX41.BackColor = System.Drawing.Color.Transparent
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.Location = New System.Drawing.Point(518, 133)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(89, 20)
        Me.LabelX41.TabIndex = 31
        Me.LabelX41.Text = "Tipo jornada:"
        Me.LabelX41.TextAlignment = System.Drawing.StringAlignment.Far
        'cbxSindicalizado
        Me.cbxSindicalizado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSindicalizado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxSindicalizado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxSindicalizado.DisplayMember = "Text"
        Me.cbxSindicalizado.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSindicalizado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSindicalizado.DropDownWidth = 150
        Me.cbxSindicalizado.FormattingEnabled = True
        Me.cbxSindicalizado.ItemHeight = 14
        Me.cbxSindicalizado.Location = New System.Drawing.Point(614, 157)
        Me.cbxSindicalizado.Name = "cbxSindicalizado"
        Me.cbxSindicalizado.Size = New System.Drawing.Size(99, 20)
        Me.cbxSindicalizado.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxSindicalizado.TabIndex = 32
        Me.cbxSindicalizado.Tag = "Tipo de jornada que cubre el trabajador: Diurna, nocturna, mixta, por hora, reduc" & _
            "ida, continuada, partida, por turnos, etc."
        'LabelX24
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX24.Location = New System.Drawing.Point(495, 85)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(112, 20)
        Me.LabelX24.TabIndex = 29
        Me.LabelX24.Text = "SalarioDiarioIntegrado:"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX23
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX23.Location = New System.Drawing.Point(500, 60)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(107, 20)
        Me.LabelX23.TabIndex = 27
        Me.LabelX23.Text = "SalarioBaseCotApor:"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX20
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(270, 85)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(68, 20)
        Me.LabelX20.TabIndex = 16
        Me.LabelX20.Text = "Antiguedad:"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX18
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(58, 60)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(40, 20)
        Me.LabelX18.TabIndex = 4
        Me.LabelX18.Text = "*RFC:"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        'cbxEntidadFed
        Me.cbxEntidadFed.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxEntidadFed.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxEntidadFed.DisplayMember = "Text"
        Me.cbxEntidadFed.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEntidadFed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEntidadFed.FormattingEnabled = True
        Me.cbxEntidadFed.ItemHeight = 14
        Me.cbxEntidadFed.Location = New System.Drawing.Point(614, 110)
        Me.cbxEntidadFed.Name = "cbxEntidadFed"
        Me.cbxEntidadFed.Size = New System.Drawing.Size(99, 20)
        Me.cbxEntidadFed.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEntidadFed.TabIndex = 20
        Me.cbxEntidadFed.Tag = "Atributo opcional para la expresión del Banco conforme al catálogo, donde se real" & _
            "iza un depósito de nómina."
        'LabelX9
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(16, 110)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(82, 20)
        Me.LabelX9.TabIndex = 8
        Me.LabelX9.Text = "*Tipo Régimen:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX6
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(4, 135)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(95, 20)
        Me.LabelX6.TabIndex = 10
        Me.LabelX6.Text = "Num. Seguro Soc:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX12
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(300, 34)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(38, 20)
        Me.LabelX12.TabIndex = 12
        Me.LabelX12.Text = "Depto:"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX43
        Me.LabelX43.BackColor = System.Drawing.Color.Transparent
        Me.LabelX43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX43.Location = New System.Drawing.Point(539, 110)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(68, 19)
        Me.LabelX43.TabIndex = 19
        Me.LabelX43.Text = "Entidad Fed:"
        Me.LabelX43.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX15
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(300, 111)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(38, 19)
        Me.LabelX15.TabIndex = 19
        Me.LabelX15.Text = "Banco:"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX5
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(2, 34)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(96, 23)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "*Num. Empleado:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX14
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(270, 134)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(68, 20)
        Me.LabelX14.TabIndex = 21
        Me.LabelX14.Text = "Cta Bancaria:"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX7
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(54, 85)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(44, 20)
        Me.LabelX7.TabIndex = 6
        Me.LabelX7.Text = "*CURP:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX19
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(292, 60)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(46, 20)
        Me.LabelX19.TabIndex = 14
        Me.LabelX19.Text = "Puesto:"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        'lbxInfEmpleado
        Me.lbxInfEmpleado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxInfEmpleado.BackColor = System.Drawing.Color.Transparent
        Me.lbxInfEmpleado.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lbxInfEmpleado.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Gray
        Me.lbxInfEmpleado.BackgroundStyle.BorderBottomWidth = 1
        Me.lbxInfEmpleado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxInfEmpleado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxInfEmpleado.ForeColor = System.Drawing.Color.Black
        Me.lbxInfEmpleado.Location = New System.Drawing.Point(24, 6)
        Me.lbxInfEmpleado.Name = "lbxInfEmpleado"
        Me.lbxInfEmpleado.Size = New System.Drawing.Size(694, 23)
        Me.lbxInfEmpleado.TabIndex = 0
        Me.lbxInfEmpleado.Text = "Información del empleado"
        'TabEmpleado
        Me.TabEmpleado.AttachedControl = Me.SuperTabControlPanel5
        Me.TabEmpleado.GlobalItem = False
        Me.TabEmpleado.Image = CType(resources.GetObject("TabEmpleado.Image"), System.Drawing.Image)
        Me.TabEmpleado.Name = "TabEmpleado"
        Me.TabEmpleado.Text = "Empleado"
        'SuperTabControlPanel6
        Me.SuperTabControlPanel6.Controls.Add(Me.btnOrigenRecurso)
        Me.SuperTabControlPanel6.Controls.Add(Me.btnInfPago)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtNumDiasPagados)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtCorreo)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX42)
        Me.SuperTabControlPanel6.Controls.Add(Me.cbxPeriodicidadPago)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX40)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX37)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX39)
        Me.SuperTabControlPanel6.Controls.Add(Me.dtpFechaFin)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX38)
        Me.SuperTabControlPanel6.Controls.Add(Me.dtpFechaInicio)
        Me.SuperTabControlPanel6.Controls.Add(Me.dtpFechaPago)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX36)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX35)
        Me.SuperTabControlPanel6.Controls.Add(Me.chbAutoEmail)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(162, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(724, 181)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.TabInfoPago
        'LabelX42
        Me.LabelX42.BackColor = System.Drawing.Color.Transparent
        Me.LabelX42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX42.Location = New System.Drawing.Point(328, 98)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(115, 20)
        Me.LabelX42.TabIndex = 12
        Me.LabelX42.Text = "Correo Electrónico:"
        Me.LabelX42.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX40
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX40.Location = New System.Drawing.Point(320, 71)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(123, 20)
        Me.LabelX40.TabIndex = 10
        Me.LabelX40.Text = "*Periodicidad:"
        Me.LabelX40.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX37
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Location = New System.Drawing.Point(320, 45)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(123, 20)
        Me.LabelX37.TabIndex = 8
        Me.LabelX37.Text = "*Días pagados:"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX39
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Location = New System.Drawing.Point(5, 70)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(115, 23)
        Me.LabelX39.TabIndex = 4
        Me.LabelX39.Text = "*Fecha inicio:"
        Me.LabelX39.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX38
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.Location = New System.Drawing.Point(5, 96)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(115, 23)
        Me.LabelX38.TabIndex = 6
        Me.LabelX38.Text = "*Fecha de término:"
        Me.LabelX38.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX36
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Location = New System.Drawing.Point(5, 44)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(115, 23)
        Me.LabelX36.TabIndex = 2
        Me.LabelX36.Text = "*Fecha de pago:"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX35
        Me.LabelX35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX35.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Gray
        Me.LabelX35.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX35.ForeColor = System.Drawing.Color.Black
        Me.LabelX35.Location = New System.Drawing.Point(13, 6)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(694, 23)
        Me.LabelX35.TabIndex = 0
        Me.LabelX35.Text = "Información de pago"
        'chbAutoEmail
        Me.chbAutoEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbAutoEmail.BackColor = System.Drawing.Color.Transparent
        Me.chbAutoEmail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAutoEmail.Location = New System.Drawing.Point(449, 124)
        Me.chbAutoEmail.Name = "chbAutoEmail"
        Me.chbAutoEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbAutoEmail.Size = New System.Drawing.Size(165, 23)
        Me.chbAutoEmail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbAutoEmail.TabIndex = 15
        Me.chbAutoEmail.Text = "Enviar al Empleado"
        'TabInfoPago
        Me.TabInfoPago.AttachedControl = Me.SuperTabControlPanel6
        Me.TabInfoPago.GlobalItem = False
        Me.TabInfoPago.Image = My.Resources.Resources.money_dollar
        Me.TabInfoPago.Name = "TabInfoPago"
        Me.TabInfoPago.Text = "Info. Pago"
        'LabelX31
        Me.LabelX31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Location = New System.Drawing.Point(229, 441)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(109, 14)
        Me.LabelX31.TabIndex = 13
        Me.LabelX31.Text = "Impuestos:"
        'lblDedImpuestos
        Me.lblDedImpuestos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDedImpuestos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDedImpuestos.Location = New System.Drawing.Point(335, 441)
        Me.lblDedImpuestos.Name = "lblDedImpuestos"
        Me.lblDedImpuestos.Size = New System.Drawing.Size(64, 14)
        Me.lblDedImpuestos.TabIndex = 18
        Me.lblDedImpuestos.Text = "$0.00"
        Me.lblDedImpuestos.TextAlignment = System.Drawing.StringAlignment.Far
        'lblPerSueldos
        Me.lblPerSueldos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPerSueldos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPerSueldos.Location = New System.Drawing.Point(156, 426)
        Me.lblPerSueldos.Name = "lblPerSueldos"
        Me.lblPerSueldos.Size = New System.Drawing.Size(64, 14)
        Me.lblPerSueldos.TabIndex = 7
        Me.lblPerSueldos.Text = "$0.00"
        Me.lblPerSueldos.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX32
        Me.LabelX32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.Location = New System.Drawing.Point(11, 426)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(139, 14)
        Me.LabelX32.TabIndex = 3
        Me.LabelX32.Text = "Sueldos:"
        'LabelX29
        Me.LabelX29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Location = New System.Drawing.Point(415, 426)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(83, 14)
        Me.LabelX29.TabIndex = 14
        Me.LabelX29.Text = "Incapacidades:"
        'lblIncapacidades
        Me.lblIncapacidades.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIncapacidades.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIncapacidades.Location = New System.Drawing.Point(504, 427)
        Me.lblIncapacidades.Name = "lblIncapacidades"
        Me.lblIncapacidades.Size = New System.Drawing.Size(44, 14)
        Me.lblIncapacidades.TabIndex = 17
        Me.lblIncapacidades.Text = "$0.00"
        Me.lblIncapacidades.TextAlignment = System.Drawing.StringAlignment.Far
        'lblTotalDeducciones
        Me.lblTotalDeducciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDeducciones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTotalDeducciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDeducciones.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotalDeducciones.Location = New System.Drawing.Point(335, 497)
        Me.lblTotalDeducciones.Name = "lblTotalDeducciones"
        Me.lblTotalDeducciones.Size = New System.Drawing.Size(64, 14)
        Me.lblTotalDeducciones.TabIndex = 19
        Me.lblTotalDeducciones.Text = "$0.00"
        Me.lblTotalDeducciones.TextAlignment = System.Drawing.StringAlignment.Far
        'lblTotalPercepciones
        Me.lblTotalPercepciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalPercepciones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTotalPercepciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPercepciones.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotalPercepciones.Location = New System.Drawing.Point(107, 497)
        Me.lblTotalPercepciones.Name = "lblTotalPercepciones"
        Me.lblTotalPercepciones.Size = New System.Drawing.Size(113, 14)
        Me.lblTotalPercepciones.TabIndex = 9
        Me.lblTotalPercepciones.Text = "$0.00"
        Me.lblTotalPercepciones.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX28
        Me.LabelX28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX28.Location = New System.Drawing.Point(10, 497)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(119, 14)
        Me.LabelX28.TabIndex = 6
        Me.LabelX28.Text = "Total percepciones:"
        'LabelX34
        Me.LabelX34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Font = New System.Drawing.Font("Cambria", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX34.Location = New System.Drawing.Point(28, 411)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(88, 17)
        Me.LabelX34.TabIndex = 2
        Me.LabelX34.Text = "Percepciones"
        'LabelX33
        Me.LabelX33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Font = New System.Drawing.Font("Cambria", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX33.Location = New System.Drawing.Point(233, 411)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(88, 17)
        Me.LabelX33.TabIndex = 10
        Me.LabelX33.Text = "Deducciones"
        'LabelX26
        Me.LabelX26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX26.Location = New System.Drawing.Point(230, 497)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(108, 14)
        Me.LabelX26.TabIndex = 15
        Me.LabelX26.Text = "Total deducciones:"
        'lblTotal
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotal.Location = New System.Drawing.Point(670, 427)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.ReflectionEnabled = False
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(216, 32)
        Me.lblTotal.TabIndex = 21
        Me.lblTotal.Text = "$0.00"
        'btnCancelar
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.Location = New System.Drawing.Point(791, 472)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 29)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancelar.TabIndex = 0
        Me.btnCancelar.Text = "&Cancelar"
        'btnAceptar
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Image = My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(698, 472)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 29)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAceptar.TabIndex = 24
        Me.btnAceptar.Text = "&Generar"
        'ReflectionLabel7
        Me.ReflectionLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReflectionLabel7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionLabel7.Location = New System.Drawing.Point(595, 427)
        Me.ReflectionLabel7.Name = "ReflectionLabel7"
        Me.ReflectionLabel7.ReflectionEnabled = False
        Me.ReflectionLabel7.Size = New System.Drawing.Size(69, 32)
        Me.ReflectionLabel7.TabIndex = 20
        Me.ReflectionLabel7.Text = "<b><font size=""+6"">TOTAL</font></b>"
        'SuperTabControl1
        Me.SuperTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuperTabControl1.BackColor = System.Drawing.Color.White
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel8)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.ForeColor = System.Drawing.Color.Black
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 188)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(886, 223)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl1.TabHorizontalSpacing = 9
        Me.SuperTabControl1.TabIndex = 1
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stiPercepciones, Me.stiDeducciones, Me.stiOtrosPagos, Me.stiHorasExtra, Me.stiIncapacidades})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.TabVerticalSpacing = 0
        Me.SuperTabControl1.Text = "SuperTabControl1"
        Me.SuperTabControl1.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.PanelEx1)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 22)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(886, 201)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.stiPercepciones
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX47)
        Me.PanelEx1.Controls.Add(Me.lblSumaPercepciones)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.dgvPercepciones)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(886, 201)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        'LabelX47
        Me.LabelX47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX47.ForeColor = System.Drawing.Color.Black
        Me.LabelX47.Location = New System.Drawing.Point(677, 171)
        Me.LabelX47.Name = "LabelX47"
        Me.LabelX47.Size = New System.Drawing.Size(75, 23)
        Me.LabelX47.TabIndex = 4
        Me.LabelX47.Text = "Suma"
        Me.LabelX47.TextAlignment = System.Drawing.StringAlignment.Far
        'lblSumaPercepciones
        Me.lblSumaPercepciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumaPercepciones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSumaPercepciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumaPercepciones.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSumaPercepciones.Location = New System.Drawing.Point(759, 171)
        Me.lblSumaPercepciones.Name = "lblSumaPercepciones"
        Me.lblSumaPercepciones.Size = New System.Drawing.Size(124, 23)
        Me.lblSumaPercepciones.TabIndex = 4
        Me.lblSumaPercepciones.Text = "$0.00"
    End Sub

End Class
