Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        chbCodigoProveedor.TabIndex = 6
        chbCodigoProveedor.Text = "Código proveedor"
        '
        'txtCorreoProveedor
        '
        txtCorreoProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtCorreoProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        txtCorreoProveedor.Border.Class = "TextBoxBorder"
        txtCorreoProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCorreoProveedor.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(txtCorreoProveedor, True)
        Me.txtCorreoProveedor.Location = New System.Drawing.Point(503, 26)
        Me.txtCorreoProveedor.Name = "txtCorreoProveedor"
        Me.txtCorreoProveedor.Size = New System.Drawing.Size(347, 22)
        Me.txtCorreoProveedor.TabIndex = 5
        '
        'chbCorreoProveedor
        '
        Me.chbCorreoProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbCorreoProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCorreoProveedor.ForeColor = System.Drawing.Color.Black
        Me.chbCorreoProveedor.Location = New System.Drawing.Point(503, 4)
        Me.chbCorreoProveedor.Name = "chbCorreoProveedor"
        Me.chbCorreoProveedor.Size = New System.Drawing.Size(261, 23)
        Me.chbCorreoProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbCorreoProveedor.TabIndex = 4
        Me.chbCorreoProveedor.Text = "Correo electrónico del proveedor"
        '
        'txtNombreProveedor
        '
        txtNombreProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        txtNombreProveedor.Border.Class = "TextBoxBorder"
        txtNombreProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreProveedor.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(txtNombreProveedor, True)
        Me.txtNombreProveedor.Location = New System.Drawing.Point(236, 26)
        Me.txtNombreProveedor.Name = "txtNombreProveedor"
        Me.txtNombreProveedor.Size = New System.Drawing.Size(261, 22)
        Me.txtNombreProveedor.TabIndex = 5
        '
        'chbNombreProveedor
        '
        '
        '
        '
        Me.chbNombreProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbNombreProveedor.ForeColor = System.Drawing.Color.Black
        Me.chbNombreProveedor.Location = New System.Drawing.Point(236, 4)
        Me.chbNombreProveedor.Name = "chbNombreProveedor"
        Me.chbNombreProveedor.Size = New System.Drawing.Size(261, 23)
        Me.chbNombreProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbNombreProveedor.TabIndex = 4
        Me.chbNombreProveedor.Text = "Nombre o razón social del proveedor"
        '
        'txtRFCProveedor
        '
        Me.txtRFCProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFCProveedor.Border.Class = "TextBoxBorder"
        Me.txtRFCProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCProveedor.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtRFCProveedor, True)
        Me.txtRFCProveedor.Location = New System.Drawing.Point(130, 26)
        Me.txtRFCProveedor.Name = "txtRFCProveedor"
        Me.txtRFCProveedor.Size = New System.Drawing.Size(100, 22)
        Me.txtRFCProveedor.TabIndex = 3
        '
        'chbRFCProveedor
        '
        '
        '
        '
        Me.chbRFCProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbRFCProveedor.ForeColor = System.Drawing.Color.Black
        Me.chbRFCProveedor.Location = New System.Drawing.Point(130, 4)
        Me.chbRFCProveedor.Name = "chbRFCProveedor"
        Me.chbRFCProveedor.Size = New System.Drawing.Size(100, 23)
        Me.chbRFCProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbRFCProveedor.TabIndex = 2
        Me.chbRFCProveedor.Text = "RFC proveedor"
        '
        'dgvProveedor
        '
        Me.dgvProveedor.AllowUserToAddRows = False
        Me.dgvProveedor.AllowUserToDeleteRows = False
        Me.dgvProveedor.AllowUserToOrderColumns = True
        Me.dgvProveedor.AllowUserToResizeRows = False
        Me.dgvProveedor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProveedor.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProveedor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProveedor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.prv_ID, Me.CODIGOPRV, Me.NOMBREPRV, Me.RFCPRV, Me.TELEFONOPRV, Me.CORREOPRV, Me.CALLEPRV, Me.NOEXTPRV, Me.NOINTPRV, Me.ESTADOPRV, Me.MUNICIPIOPRV, Me.COLONIAPRV, Me.LOCALIDADPRV, Me.BORRPRV})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProveedor.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProveedor.EnableHeadersVisualStyles = False
        Me.dgvProveedor.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvProveedor.Location = New System.Drawing.Point(17, 72)
        Me.dgvProveedor.MultiSelect = False
        Me.dgvProveedor.Name = "dgvProveedor"
        Me.dgvProveedor.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProveedor.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProveedor.RowHeadersVisible = False
        Me.dgvProveedor.RowHeadersWidth = 20
        Me.dgvProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProveedor.Size = New System.Drawing.Size(864, 409)
        Me.dgvProveedor.TabIndex = 7
        '
        'prv_ID
        '
        Me.prv_ID.DataPropertyName = "prv_ID"
        Me.prv_ID.HeaderText = "prv_ID"
        Me.prv_ID.Name = "prv_ID"
        Me.prv_ID.ReadOnly = True
        Me.prv_ID.Visible = False
        '
        'CODIGOPRV
        '
        Me.CODIGOPRV.DataPropertyName = "CODIGO"
        Me.CODIGOPRV.HeaderText = "Código"
        Me.CODIGOPRV.Name = "CODIGOPRV"
        Me.CODIGOPRV.ReadOnly = True
        Me.CODIGOPRV.Width = 60
        '
        'NOMBREPRV
        '
        Me.NOMBREPRV.DataPropertyName = "NOMBRE"
        Me.NOMBREPRV.HeaderText = "Nombre o razón social"
        Me.NOMBREPRV.Name = "NOMBREPRV"
        Me.NOMBREPRV.ReadOnly = True
        Me.NOMBREPRV.Width = 170
        '
        'RFCPRV
        '
        Me.RFCPRV.DataPropertyName = "RFC"
        Me.RFCPRV.HeaderText = "RFC"
        Me.RFCPRV.Name = "RFCPRV"
        Me.RFCPRV.ReadOnly = True
        Me.RFCPRV.Width = 120
        '
        'TELEFONOPRV
        '
        Me.TELEFONOPRV.DataPropertyName = "TELEFONO"
        Me.TELEFONOPRV.HeaderText = "Teléfono"
        Me.TELEFONOPRV.Name = "TELEFONOPRV"
        Me.TELEFONOPRV.ReadOnly = True
        '
        'CORREOPRV
        '
        Me.CORREOPRV.DataPropertyName = "CORREO"
        Me.CORREOPRV.HeaderText = "Correo"
        Me.CORREOPRV.Name = "CORREOPRV"
        Me.CORREOPRV.ReadOnly = True
        '
        'CALLEPRV
        '
        Me.CALLEPRV.DataPropertyName = "CALLE"
        Me.CALLEPRV.HeaderText = "Calle"
        Me.CALLEPRV.Name = "CALLEPRV"
        Me.CALLEPRV.ReadOnly = True
        Me.CALLEPRV.Width = 180
        '
        'NOEXTPRV
        '
        Me.NOEXTPRV.DataPropertyName = "NOEXT"
        Me.NOEXTPRV.HeaderText = "NoExt"
        Me.NOEXTPRV.Name = "NOEXTPRV"
        Me.NOEXTPRV.ReadOnly = True
        '
        'NOINTPRV
        '
        Me.NOINTPRV.DataPropertyName = "NOINT"
        Me.NOINTPRV.HeaderText = "NoInt"
        Me.NOINTPRV.Name = "NOINTPRV"
        Me.NOINTPRV.ReadOnly = True
        '
        'ESTADOPRV
        '
        Me.ESTADOPRV.DataPropertyName = "ESTADO"
        Me.ESTADOPRV.HeaderText = "Estado"
        Me.ESTADOPRV.Name = "ESTADOPRV"
        Me.ESTADOPRV.ReadOnly = True
        '
        'MUNICIPIOPRV
        '
        Me.MUNICIPIOPRV.DataPropertyName = "MUNICIPIO"
        Me.MUNICIPIOPRV.HeaderText = "Municipio"
        Me.MUNICIPIOPRV.Name = "MUNICIPIOPRV"
        Me.MUNICIPIOPRV.ReadOnly = True
        '
        'COLONIAPRV
        '
        Me.COLONIAPRV.DataPropertyName = "COLONIA"
        Me.COLONIAPRV.HeaderText = "Colonia"
        Me.COLONIAPRV.Name = "COLONIAPRV"
        Me.COLONIAPRV.ReadOnly = True
        '
        'LOCALIDADPRV
        '
        Me.LOCALIDADPRV.DataPropertyName = "LOCALIDAD"
        Me.LOCALIDADPRV.HeaderText = "Localidad"
        Me.LOCALIDADPRV.Name = "LOCALIDADPRV"
        Me.LOCALIDADPRV.ReadOnly = True
        '
        'BORRPRV
        '
        Me.BORRPRV.DataPropertyName = "BORR"
        Me.BORRPRV.HeaderText = "Borr"
        Me.BORRPRV.Name = "BORRPRV"
        Me.BORRPRV.ReadOnly = True
        Me.BORRPRV.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BORRPRV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BORRPRV.Visible = False
        '
        'MetroTabPanel1
        '
        Me.MetroTabPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.MetroTabPanel1.Controls.Add(Me.BubbleBar2)
        Me.MetroTabPanel1.Controls.Add(Me.PanelEx2)
        Me.MetroTabPanel1.Controls.Add(Me.dgvComprobantesEnt)
        Me.MetroTabPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroTabPanel1.Location = New System.Drawing.Point(0, 51)
        Me.MetroTabPanel1.Name = "MetroTabPanel1"
        Me.MetroTabPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.MetroTabPanel1.Size = New System.Drawing.Size(899, 525)
        Me.MetroTabPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTabPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTabPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SuperTooltip1.SetSuperTooltip(Me.MetroTabPanel1, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.MetroTabPanel1.TabIndex = 6
        Me.MetroTabPanel1.Visible = False
        '
        'BubbleBar2
        '
        Me.BubbleBar2.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Far
        Me.BubbleBar2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBar2.AntiAlias = True
        Me.BubbleBar2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.BubbleBar2.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBar2.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar2.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBar2.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBar2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.BubbleBar2.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBar2.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBar2.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar2.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBar2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.BubbleBar2.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBar2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.BubbleBar2.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBar2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.BubbleBar2.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBar2.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.BubbleBar2.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBar2.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar2.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBar2.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBar2.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBar2.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBar2.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBar2.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBar2.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBar2.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBar2.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBar2.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBar2.ButtonBackgroundStretch = False
        Me.BubbleBar2.ForeColor = System.Drawing.Color.Black
        Me.BubbleBar2.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBar2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBar2.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBar2.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBar2.Name = "BubbleBar2"
        Me.BubbleBar2.SelectedTab = Me.BubbleBarTab13
        Me.BubbleBar2.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBar2.Size = New System.Drawing.Size(542, 39)
        Me.BubbleBar2.TabIndex = 8
        Me.BubbleBar2.Tabs.Add(Me.BubbleBarTab13)
        Me.BubbleBar2.Tabs.Add(Me.BubbleBarTab14)
        Me.BubbleBar2.Text = "Facturas"
        '
        'BubbleBarTab13
        '
        Me.BubbleBarTab13.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab13.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbEntradasNueva, Me.bbEntradasBuscar, Me.BubbleButton18, Me.bbEntradasVisualizar, Me.bbEntradasImprimir, Me.bbEntradasExportarPDF, Me.bbEntradasGenerarXML, Me.bbEntradasEnviarCorreo, Me.bbEntradasEliminar})
        Me.BubbleBarTab13.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab13.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab13.Name = "BubbleBarTab13"
        Me.BubbleBarTab13.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab13.Text = "Básicos"
        Me.BubbleBarTab13.TextColor = System.Drawing.Color.Black
        '
        'bbEntradasNueva
        '
        Me.bbEntradasNueva.Image = Global.My.Resources.Resources.Agregar32
        Me.bbEntradasNueva.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbEntradasNueva.Name = "bbEntradasNueva"
        Me.bbEntradasNueva.Tag = "True"
        Me.bbEntradasNueva.TagString = "True"
        Me.bbEntradasNueva.TooltipText = "Nueva factura de entrada"
        '
        'bbEntradasBuscar
        '
        Me.bbEntradasBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbEntradasBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbEntradasBuscar.Name = "bbEntradasBuscar"
        Me.bbEntradasBuscar.Tag = "True"
        Me.bbEntradasBuscar.TagString = "True"
        Me.bbEntradasBuscar.TooltipText = "Actualizar/Buscar facturas de entradas"
        '
        'BubbleButton18
        '
        Me.BubbleButton18.Name = "BubbleButton18"
        Me.BubbleButton18.TooltipText = "Editar Factura"
        Me.BubbleButton18.Visible = False
        '
        'bbEntradasVisualizar
        '
        Me.bbEntradasVisualizar.Image = Global.My.Resources.Resources.page_white_magnify
        Me.bbEntradasVisualizar.ImageLarge = Global.My.Resources.Resources.page_white_magnify
        Me.bbEntradasVisualizar.Name = "bbEntradasVisualizar"
        Me.bbEntradasVisualizar.Tag = "True"
        Me.bbEntradasVisualizar.TagString = "True"
        Me.bbEntradasVisualizar.TooltipText = "Visualizar factura de entrada"
        '
        'bbEntradasImprimir
        '
        Me.bbEntradasImprimir.Image = Global.My.Resources.Resources.printer2
        Me.bbEntradasImprimir.ImageLarge = Global.My.Resources.Resources.printer2
        Me.bbEntradasImprimir.Name = "bbEntradasImprimir"
        Me.bbEntradasImprimir.Tag = "True"
        Me.bbEntradasImprimir.TagString = "True"
        Me.bbEntradasImprimir.TooltipText = "Imprimir factura de entrada"
        '
        'bbEntradasExportarPDF
        '
        Me.bbEntradasExportarPDF.Image = Global.My.Resources.Resources.file_extension_pdf
        Me.bbEntradasExportarPDF.ImageLarge = Global.My.Resources.Resources.file_extension_pdf
        Me.bbEntradasExportarPDF.Name = "bbEntradasExportarPDF"
        Me.bbEntradasExportarPDF.Tag = "True"
        Me.bbEntradasExportarPDF.TagString = "True"
        Me.bbEntradasExportarPDF.TooltipText = "Exportar factura de entrada a PDF"
        '
        'bbEntradasGenerarXML
        '
        Me.bbEntradasGenerarXML.Image = Global.My.Resources.Resources.page_white_code
        Me.bbEntradasGenerarXML.ImageLarge = Global.My.Resources.Resources.page_white_code
        Me.bbEntradasGenerarXML.Name = "bbEntradasGenerarXML"
        Me.bbEntradasGenerarXML.Tag = "True"
        Me.bbEntradasGenerarXML.TagString = "True"
        Me.bbEntradasGenerarXML.TooltipText = "Exportar factura de entrada a XML"
        '
        'bbEntradasEnviarCorreo
        '
        Me.bbEntradasEnviarCorreo.Image = Global.My.Resources.Resources.email_go
        Me.bbEntradasEnviarCorreo.ImageLarge = Global.My.Resources.Resources.email_go
        Me.bbEntradasEnviarCorreo.Name = "bbEntradasEnviarCorreo"
        Me.bbEntradasEnviarCorreo.Tag = "True"
        Me.bbEntradasEnviarCorreo.TagString = "True"
        Me.bbEntradasEnviarCorreo.TooltipText = "Enviar factura de entrada por correo electrónico"
        '
        'bbEntradasEliminar
        '
        Me.bbEntradasEliminar.Image = Global.My.Resources.Resources.Cancelar32
        Me.bbEntradasEliminar.ImageLarge = Global.My.Resources.Resources.Cancelar32
        Me.bbEntradasEliminar.Name = "bbEntradasEliminar"
        Me.bbEntradasEliminar.Tag = "True"
        Me.bbEntradasEliminar.TagString = "True"
        Me.bbEntradasEliminar.TooltipText = "Borrar factura de entrada"
        '
        'BubbleBarTab14
        '
        Me.BubbleBarTab14.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab14.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton28, Me.BubbleButton29, Me.BubbleButton30, Me.BubbleButton31})
        Me.BubbleBarTab14.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab14.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab14.Name = "BubbleBarTab14"
        Me.BubbleBarTab14.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.ExtraStylesOrange
        Me.BubbleBarTab14.Text = "Avanzadas"
        Me.BubbleBarTab14.TextColor = System.Drawing.Color.Black
        '
        'BubbleButton28
        '
        Me.BubbleButton28.Image = Global.My.Resources.Resources.Cheque
        Me.BubbleButton28.ImageLarge = Global.My.Resources.Resources.Cheque
        Me.BubbleButton28.Name = "BubbleButton28"
        Me.BubbleButton28.Tag = "True"
        Me.BubbleButton28.TagString = "True"
        Me.BubbleButton28.TooltipText = "Adjuntar imagen o PDF de pago"
        '
        'BubbleButton29
        '
        Me.BubbleButton29.Image = Global.My.Resources.Resources.cheque_lupa
        Me.BubbleButton29.ImageLarge = Global.My.Resources.Resources.cheque_lupa
        Me.BubbleButton29.Name = "BubbleButton29"
        Me.BubbleButton29.Tag = "True"
        Me.BubbleButton29.TagString = "True"
        Me.BubbleButton29.TooltipText = "Ver archivo de pago adjunto"
        '
        'BubbleButton30
        '
        Me.BubbleButton30.Image = Global.My.Resources.Resources.SAT_transparente32
        Me.BubbleButton30.ImageLarge = Global.My.Resources.Resources.SAT_transparente_grande
        Me.BubbleButton30.Name = "BubbleButton30"
        Me.BubbleButton30.Tag = "True"
        Me.BubbleButton30.TagString = "True"
        Me.BubbleButton30.TooltipText = "Verificar vigencia del comprobante en el SAT"
        '
        'BubbleButton31
        '
        Me.BubbleButton31.Image = Global.My.Resources.Resources.page_white_medal
        Me.BubbleButton31.ImageLarge = Global.My.Resources.Resources.page_white_medal
        Me.BubbleButton31.Name = "BubbleButton31"
        Me.BubbleButton31.Tag = "True"
        Me.BubbleButton31.TagString = "True"
        Me.BubbleButton31.TooltipText = "Generar acuse de CFDI"
        '
        'PanelEx2
        '
        Me.PanelEx2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.LabelX6)
        Me.PanelEx2.Controls.Add(Me.cbxSerieEnt)
        Me.PanelEx2.Controls.Add(Me.chbSerieEnt)
        Me.PanelEx2.Controls.Add(Me.txtCorreoEnt)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.cbxImpresoraEnt)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.dtpFechaFinEnt)
        Me.PanelEx2.Controls.Add(Me.chbRangoEnt)
        Me.PanelEx2.Controls.Add(Me.dtpFechaInicioEnt)
        Me.PanelEx2.Controls.Add(Me.txtProveedor)
        Me.PanelEx2.Controls.Add(Me.chbProveedor)
        Me.PanelEx2.Controls.Add(Me.txtRFCEnt)
        Me.PanelEx2.Controls.Add(Me.chbRFCEnt)
        Me.PanelEx2.Controls.Add(Me.cbxEmpresaEnt)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.Line2)
        Me.PanelEx2.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(864, 93)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 7
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(7, 63)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(136, 23)
        Me.LabelX6.TabIndex = 20
        Me.LabelX6.Text = "Imprimir desde:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxSerieEnt
        '
        Me.cbxSerieEnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSerieEnt.DisplayMember = "Text"
        Me.cbxSerieEnt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerieEnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerieEnt.ForeColor = System.Drawing.Color.Black
        Me.cbxSerieEnt.FormattingEnabled = True
        Me.resaltador.SetHighlightOnFocus(Me.cbxSerieEnt, True)
        Me.cbxSerieEnt.ItemHeight = 16
        Me.cbxSerieEnt.Location = New System.Drawing.Point(771, 25)
        Me.cbxSerieEnt.Name = "cbxSerieEnt"
        Me.cbxSerieEnt.Size = New System.Drawing.Size(68, 22)
        Me.cbxSerieEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxSerieEnt.TabIndex = 11
        '
        'chbSerieEnt
        '
        Me.chbSerieEnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbSerieEnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbSerieEnt.ForeColor = System.Drawing.Color.Black
        Me.chbSerieEnt.Location = New System.Drawing.Point(771, 4)
        Me.chbSerieEnt.Name = "chbSerieEnt"
        Me.chbSerieEnt.Size = New System.Drawing.Size(90, 23)
        Me.chbSerieEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbSerieEnt.TabIndex = 18
        Me.chbSerieEnt.Text = "Serie"
        '
        'txtCorreoEnt
        '
        Me.txtCorreoEnt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoEnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCorreoEnt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCorreoEnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCorreoEnt.Border.Class = "TextBoxBorder"
        Me.txtCorreoEnt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoEnt.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreoEnt.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCorreoEnt, True)
        Me.txtCorreoEnt.Location = New System.Drawing.Point(447, 63)
        Me.txtCorreoEnt.Name = "txtCorreoEnt"
        Me.txtCorreoEnt.Size = New System.Drawing.Size(392, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCorreoEnt, New DevComponents.DotNetBar.SuperTooltipInfo("Destinatario envío por correo", "Nota: Si el campo es vacío se envía al correo electrónico del receptor del CFDI.", "Introduzca el correo electrónico al que se enviará el CFDI. Si desea enviar a dos " & _
                    "o más correos electrónicos, escríbalos separados por comas. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ejemplo: ""correo1@dominio.com, correo2@dominio.net"".", Global.My.Resources.Resources.CorreoContacto, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtCorreoEnt.TabIndex = 17
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(324, 63)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(117, 23)
        Me.LabelX3.TabIndex = 16
        Me.LabelX3.Text = "Correo electrónico:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxImpresoraEnt
        '
        Me.cbxImpresoraEnt.DisplayMember = "Text"
        Me.cbxImpresoraEnt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpresoraEnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresoraEnt.ForeColor = System.Drawing.Color.Black
        Me.cbxImpresoraEnt.FormattingEnabled = True
        Me.resaltador.SetHighlightOnFocus(Me.cbxImpresoraEnt, True)
        Me.cbxImpresoraEnt.ItemHeight = 16
        Me.cbxImpresoraEnt.Location = New System.Drawing.Point(149, 63)
        Me.cbxImpresoraEnt.Name = "cbxImpresoraEnt"
        Me.cbxImpresoraEnt.Size = New System.Drawing.Size(169, 22)
        Me.cbxImpresoraEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxImpresoraEnt.TabIndex = 15
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(579, 3)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 22)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Desde"
        '
        'dtpFechaFinEnt
        '
        Me.dtpFechaFinEnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtpFechaFinEnt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaFinEnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFinEnt.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtpFechaFinEnt.ButtonDropDown.Visible = True
        Me.dtpFechaFinEnt.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.dtpFechaFinEnt, True)
        Me.dtpFechaFinEnt.IsPopupCalendarOpen = False
        Me.dtpFechaFinEnt.Location = New System.Drawing.Point(675, 25)
        '
        '
        '
        Me.dtpFechaFinEnt.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaFinEnt.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFinEnt.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaFinEnt.MonthCalendar.ClearButtonVisible = True
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaFinEnt.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFinEnt.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpFechaFinEnt.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaFinEnt.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaFinEnt.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaFinEnt.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaFinEnt.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaFinEnt.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFinEnt.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaFinEnt.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaFinEnt.Name = "dtpFechaFinEnt"
        Me.dtpFechaFinEnt.Size = New System.Drawing.Size(90, 22)
        Me.dtpFechaFinEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpFechaFinEnt.TabIndex = 9
        '
        'chbRangoEnt
        '
        Me.chbRangoEnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbRangoEnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbRangoEnt.ForeColor = System.Drawing.Color.Black
        Me.chbRangoEnt.Location = New System.Drawing.Point(675, 4)
        Me.chbRangoEnt.Name = "chbRangoEnt"
        Me.chbRangoEnt.Size = New System.Drawing.Size(90, 23)
        Me.chbRangoEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbRangoEnt.TabIndex = 8
        Me.chbRangoEnt.Text = "Hasta"
        '
        'dtpFechaInicioEnt
        '
        Me.dtpFechaInicioEnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtpFechaInicioEnt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaInicioEnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicioEnt.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtpFechaInicioEnt.ButtonDropDown.Visible = True
        Me.dtpFechaInicioEnt.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.dtpFechaInicioEnt, True)
        Me.dtpFechaInicioEnt.IsPopupCalendarOpen = False
        Me.dtpFechaInicioEnt.Location = New System.Drawing.Point(579, 25)
        '
        '
        '
        Me.dtpFechaInicioEnt.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaInicioEnt.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicioEnt.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaInicioEnt.MonthCalendar.ClearButtonVisible = True
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaInicioEnt.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicioEnt.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpFechaInicioEnt.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaInicioEnt.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaInicioEnt.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaInicioEnt.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaInicioEnt.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaInicioEnt.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicioEnt.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaInicioEnt.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaInicioEnt.Name = "dtpFechaInicioEnt"
        Me.dtpFechaInicioEnt.Size = New System.Drawing.Size(90, 22)
        Me.dtpFechaInicioEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpFechaInicioEnt.TabIndex = 7
        '
        'txtProveedor
        '
        Me.txtProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtProveedor.Border.Class = "TextBoxBorder"
        Me.txtProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProveedor.FocusHighlightColor = System.Drawing.Color.Empty
        Me.txtProveedor.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtProveedor, True)
        Me.txtProveedor.Location = New System.Drawing.Point(312, 25)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(261, 22)
        Me.txtProveedor.TabIndex = 5
        '
        'chbProveedor
        '
        '
        '
        '
        Me.chbProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbProveedor.ForeColor = System.Drawing.Color.Black
        Me.chbProveedor.Location = New System.Drawing.Point(312, 3)
        Me.chbProveedor.Name = "chbProveedor"
        Me.chbProveedor.Size = New System.Drawing.Size(214, 23)
        Me.chbProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbProveedor.TabIndex = 4
        Me.chbProveedor.Text = "Nombre o razón social"
        '
        'txtRFCEnt
        '
        Me.txtRFCEnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFCEnt.Border.Class = "TextBoxBorder"
        Me.txtRFCEnt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCEnt.FocusHighlightEnabled = True
        Me.txtRFCEnt.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtRFCEnt, True)
        Me.txtRFCEnt.Location = New System.Drawing.Point(206, 25)
        Me.txtRFCEnt.Name = "txtRFCEnt"
        Me.txtRFCEnt.Size = New System.Drawing.Size(100, 22)
        Me.txtRFCEnt.TabIndex = 3
        '
        'chbRFCEnt
        '
        '
        '
        '
        Me.chbRFCEnt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbRFCEnt.ForeColor = System.Drawing.Color.Black
        Me.chbRFCEnt.Location = New System.Drawing.Point(206, 3)
        Me.chbRFCEnt.Name = "chbRFCEnt"
        Me.chbRFCEnt.Size = New System.Drawing.Size(100, 23)
        Me.chbRFCEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbRFCEnt.TabIndex = 2
        Me.chbRFCEnt.Text = "RFC"
        '
        'cbxEmpresaEnt
        '
        Me.cbxEmpresaEnt.DisplayMember = "Text"
        Me.cbxEmpresaEnt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresaEnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresaEnt.ForeColor = System.Drawing.Color.Black
        Me.cbxEmpresaEnt.FormattingEnabled = True
        Me.resaltador.SetHighlightOnFocus(Me.cbxEmpresaEnt, True)
        Me.cbxEmpresaEnt.ItemHeight = 16
        Me.cbxEmpresaEnt.Location = New System.Drawing.Point(3, 25)
        Me.cbxEmpresaEnt.Name = "cbxEmpresaEnt"
        Me.cbxEmpresaEnt.Size = New System.Drawing.Size(197, 22)
        Me.cbxEmpresaEnt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxEmpresaEnt.TabIndex = 1
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(3, 3)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(54, 23)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "Empresa:"
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.ForeColor = System.Drawing.Color.Black
        Me.Line2.Location = New System.Drawing.Point(4, 50)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(857, 10)
        Me.Line2.TabIndex = 19
        '
        'dgvComprobantesEnt
        '
        Me.dgvComprobantesEnt.AllowUserToAddRows = False
        Me.dgvComprobantesEnt.AllowUserToDeleteRows = False
        Me.dgvComprobantesEnt.AllowUserToOrderColumns = True
        Me.dgvComprobantesEnt.AllowUserToResizeRows = False
        Me.dgvComprobantesEnt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvComprobantesEnt.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComprobantesEnt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvComprobantesEnt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComprobantesEnt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDEnt, Me.EmpresaEnt, Me.serieEnt, Me.folioEnt, Me.codigoProveedor, Me.rfceEnt, Me.nombreeEnt, Me.fechaeEnt, Me.fecheREnt, Me.totalEnt, Me.clasificacionEnt, Me.MetodoDePagoEnt, Me.estatusEnt, Me.xmlEnt, Me.uuidEnt, Me.pagoEnt, Me.archivopagoEnt})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvComprobantesEnt.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvComprobantesEnt.EnableHeadersVisualStyles = False
        Me.dgvComprobantesEnt.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvComprobantesEnt.Location = New System.Drawing.Point(17, 105)
        Me.dgvComprobantesEnt.Name = "dgvComprobantesEnt"
        Me.dgvComprobantesEnt.ReadOnly = True
    End Sub

End Class
End Namespace
