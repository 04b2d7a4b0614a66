Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        chbMinimo.Text = "Precio mínimo"
        txtDescripcionProducto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDescripcionProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDescripcionProducto.Border.Class = "TextBoxBorder"
        Me.txtDescripcionProducto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescripcionProducto.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtDescripcionProducto, True)
        Me.txtDescripcionProducto.Location = New System.Drawing.Point(130, 26)
        Me.txtDescripcionProducto.Name = "txtDescripcionProducto"
        Me.txtDescripcionProducto.Size = New System.Drawing.Size(367, 22)
        Me.txtDescripcionProducto.TabIndex = 5
        Me.chbDescripcionProducto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbDescripcionProducto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbDescripcionProducto.ForeColor = System.Drawing.Color.Black
        Me.chbDescripcionProducto.Location = New System.Drawing.Point(130, 4)
        Me.chbDescripcionProducto.Name = "chbDescripcionProducto"
        Me.chbDescripcionProducto.Size = New System.Drawing.Size(174, 23)
        Me.chbDescripcionProducto.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbDescripcionProducto.TabIndex = 4
        Me.chbDescripcionProducto.Text = "Decripción del producto"
        '
        'dgvProductos
        '
        Me.dgvProductos.AllowUserToAddRows = False
        Me.dgvProductos.AllowUserToDeleteRows = False
        Me.dgvProductos.AllowUserToOrderColumns = True
        Me.dgvProductos.AllowUserToResizeRows = False
        Me.dgvProductos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProductos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODPROD, Me.DESCRIPCION, Me.UNIDAD, Me.PRECIO, Me.TIPOPROD, Me.TASA, Me.IEPS, Me.IVARet, Me.BORRA})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProductos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProductos.EnableHeadersVisualStyles = False
        Me.dgvProductos.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvProductos.Location = New System.Drawing.Point(17, 72)
        Me.dgvProductos.Name = "dgvProductos"
        Me.dgvProductos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProductos.RowHeadersVisible = False
        Me.dgvProductos.RowHeadersWidth = 21
        Me.dgvProductos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProductos.Size = New System.Drawing.Size(864, 409)
        Me.dgvProductos.TabIndex = 7
        '
        'CODPROD
        '
        Me.CODPROD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CODPROD.DataPropertyName = "Codigo"
        Me.CODPROD.HeaderText = "Código"
        Me.CODPROD.Name = "CODPROD"
        Me.CODPROD.ReadOnly = True
        Me.CODPROD.Width = 70
        '
        'DESCRIPCION
        '
        Me.DESCRIPCION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DESCRIPCION.DataPropertyName = "Descripcion"
        Me.DESCRIPCION.HeaderText = "Descripción"
        Me.DESCRIPCION.Name = "DESCRIPCION"
        Me.DESCRIPCION.ReadOnly = True
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "Unidad"
        Me.UNIDAD.HeaderText = "Unidad"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Width = 150
        '
        'PRECIO
        '
        Me.PRECIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PRECIO.DataPropertyName = "Precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.PRECIO.DefaultCellStyle = DataGridViewCellStyle4
        Me.PRECIO.HeaderText = "Precio"
        Me.PRECIO.Name = "PRECIO"
        Me.PRECIO.ReadOnly = True
        Me.PRECIO.Width = 63
        '
        'TIPOPROD
        '
        Me.TIPOPROD.DataPropertyName = "Tipo"
        Me.TIPOPROD.HeaderText = "Tipo"
        Me.TIPOPROD.Name = "TIPOPROD"
        Me.TIPOPROD.ReadOnly = True
        Me.TIPOPROD.Visible = False
        Me.TIPOPROD.Width = 80
        '
        'TASA
        '
        Me.TASA.DataPropertyName = "TasaIVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TASA.DefaultCellStyle = DataGridViewCellStyle5
        Me.TASA.HeaderText = "IVA"
        Me.TASA.Name = "TASA"
        Me.TASA.ReadOnly = True
        Me.TASA.Width = 70
        '
        'IEPS
        '
        Me.IEPS.DataPropertyName = "TasaIEPS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IEPS.DefaultCellStyle = DataGridViewCellStyle6
        Me.IEPS.HeaderText = "IEPS"
        Me.IEPS.Name = "IEPS"
        Me.IEPS.ReadOnly = True
        Me.IEPS.Width = 70
        '
        'IVARet
        '
        Me.IVARet.DataPropertyName = "TasaIVARet"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IVARet.DefaultCellStyle = DataGridViewCellStyle7
        Me.IVARet.HeaderText = "IVA Ret."
        Me.IVARet.Name = "IVARet"
        Me.IVARet.ReadOnly = True
        Me.IVARet.Width = 80
        '
        'BORRA
        '
        Me.BORRA.DataPropertyName = "BORRA"
        Me.BORRA.HeaderText = "Borr"
        Me.BORRA.Name = "BORRA"
        Me.BORRA.ReadOnly = True
        Me.BORRA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BORRA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BORRA.Visible = False
        '
        'PanelClientes
        '
        Me.PanelClientes.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelClientes.Controls.Add(Me.BubbleBarClientes)
        Me.PanelClientes.Controls.Add(Me.PanelEx3)
        Me.PanelClientes.Controls.Add(Me.dgvClientes)
        Me.PanelClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelClientes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelClientes.Location = New System.Drawing.Point(0, 51)
        Me.PanelClientes.Name = "PanelClientes"
        Me.PanelClientes.Padding = New System.Windows.Forms.Padding(16, 3, 16, 40)
        Me.PanelClientes.Size = New System.Drawing.Size(899, 525)
        '
        '
        '
        Me.PanelClientes.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelClientes.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelClientes.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelClientes.TabIndex = 2
        Me.PanelClientes.Visible = False
        '
        'BubbleBarClientes
        '
        Me.BubbleBarClientes.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBarClientes.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBarClientes.AntiAlias = True
        Me.BubbleBarClientes.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.BubbleBarClientes.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarClientes.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarClientes.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBarClientes.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBarClientes.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarClientes.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBarClientes.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBarClientes.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarClientes.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBarClientes.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarClientes.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBarClientes.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarClientes.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBarClientes.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarClientes.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBarClientes.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBarClientes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.BubbleBarClientes.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarClientes.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarClientes.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBarClientes.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBarClientes.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBarClientes.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBarClientes.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBarClientes.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBarClientes.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBarClientes.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBarClientes.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBarClientes.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBarClientes.ForeColor = System.Drawing.Color.Black
        Me.BubbleBarClientes.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBarClientes.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBarClientes.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBarClientes.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBarClientes.Name = "BubbleBarClientes"
        Me.BubbleBarClientes.SelectedTab = Me.BubbleBarTab3
        Me.BubbleBarClientes.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBarClientes.Size = New System.Drawing.Size(542, 38)
        Me.BubbleBarClientes.TabIndex = 7
        Me.BubbleBarClientes.Tabs.Add(Me.BubbleBarTab3)
        Me.BubbleBarClientes.Tabs.Add(Me.BubbleBarTab4)
        Me.BubbleBarClientes.Text = "Clientes"
        '
        'BubbleBarTab3
        '
        Me.BubbleBarTab3.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab3.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbClienteNuevo, Me.bbClienteBuscar, Me.BubbleButton8, Me.bbClienteExportarExcel, Me.bbClientesImportarExcel, Me.bbClienteCopiar, Me.bbClienteEditar, Me.bbClienteBloquear})
        Me.BubbleBarTab3.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab3.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab3.Name = "BubbleBarTab3"
        Me.BubbleBarTab3.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab3.Text = "Básicos"
        Me.BubbleBarTab3.TextColor = System.Drawing.Color.Black
        '
        'bbClienteNuevo
        '
        Me.bbClienteNuevo.Image = Global.My.Resources.Resources.Agregar32
        Me.bbClienteNuevo.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbClienteNuevo.Name = "bbClienteNuevo"
        Me.bbClienteNuevo.Tag = "True"
        Me.bbClienteNuevo.TagString = "True"
        Me.bbClienteNuevo.TooltipText = "Nuevo cliente"
        '
        'bbClienteBuscar
        '
        Me.bbClienteBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbClienteBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbClienteBuscar.Name = "bbClienteBuscar"
        Me.bbClienteBuscar.Tag = "True"
        Me.bbClienteBuscar.TagString = "True"
        Me.bbClienteBuscar.TooltipText = "Buscar clientes"
        '
        'BubbleButton8
        '
        Me.BubbleButton8.Name = "BubbleButton8"
        Me.BubbleButton8.TooltipText = "Editar Factura"
        Me.BubbleButton8.Visible = False
        '
        'bbClienteExportarExcel
        '
        Me.bbClienteExportarExcel.Image = Global.My.Resources.Resources.export_excel
        Me.bbClienteExportarExcel.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.bbClienteExportarExcel.Name = "bbClienteExportarExcel"
        Me.bbClienteExportarExcel.Tag = "True"
        Me.bbClienteExportarExcel.TagString = "True"
        Me.bbClienteExportarExcel.TooltipText = "Exportar clientes a Excel"
        '
        'bbClientesImportarExcel
        '
        Me.bbClientesImportarExcel.Image = Global.My.Resources.Resources.import_excel2
        Me.bbClientesImportarExcel.ImageLarge = Global.My.Resources.Resources.import_excel2
        Me.bbClientesImportarExcel.Name = "bbClientesImportarExcel"
        Me.bbClientesImportarExcel.Tag = "True"
        Me.bbClientesImportarExcel.TagString = "True"
        Me.bbClientesImportarExcel.TooltipText = "Importar clientes desde un Excel"
        '
        'bbClienteCopiar
        '
        Me.bbClienteCopiar.Image = Global.My.Resources.Resources.group_go
        Me.bbClienteCopiar.ImageLarge = Global.My.Resources.Resources.group_go
        Me.bbClienteCopiar.Name = "bbClienteCopiar"
        Me.bbClienteCopiar.TooltipText = "Copiar cliente a..."
        '
        'bbClienteEditar
        '
        Me.bbClienteEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbClienteEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbClienteEditar.Name = "bbClienteEditar"
        Me.bbClienteEditar.Tag = "True"
        Me.bbClienteEditar.TagString = "True"
        Me.bbClienteEditar.TooltipText = "Editar cliente"
        '
        'bbClienteBloquear
        '
        Me.bbClienteBloquear.Image = Global.My.Resources.Resources.cross
        Me.bbClienteBloquear.ImageLarge = Global.My.Resources.Resources.cross
        Me.bbClienteBloquear.Name = "bbClienteBloquear"
        Me.bbClienteBloquear.Tag = "True"
        Me.bbClienteBloquear.TagString = "True"
        Me.bbClienteBloquear.TooltipText = "Bloquear cliente"
        '
        'BubbleBarTab4
        '
        Me.BubbleBarTab4.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab4.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab4.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab4.Name = "BubbleBarTab4"
        Me.BubbleBarTab4.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab4.Text = "Avanzadas"
        Me.BubbleBarTab4.TextColor = System.Drawing.Color.Black
        '
        'PanelEx3
        '
        Me.PanelEx3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.cbxEmpresaCli)
        Me.PanelEx3.Controls.Add(Me.CheckBoxX1)
        Me.PanelEx3.Controls.Add(Me.chbEmpresaCli)
        Me.PanelEx3.Controls.Add(Me.txtCodigoCliente)
        Me.PanelEx3.Controls.Add(Me.chbCodigoCliente)
        Me.PanelEx3.Controls.Add(Me.txtCorreoCliente)
        Me.PanelEx3.Controls.Add(Me.chbCorreoCliente)
        Me.PanelEx3.Controls.Add(Me.txtNombreCliente)
        Me.PanelEx3.Controls.Add(Me.chbNombreCliente)
        Me.PanelEx3.Controls.Add(Me.txtRFCCliente)
        Me.PanelEx3.Controls.Add(Me.chbRFCCliente)
        Me.PanelEx3.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(864, 60)
        '
        '
        '
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 7
        '
        'cbxEmpresaCli
        '
        Me.cbxEmpresaCli.DisplayMember = "Text"
        Me.cbxEmpresaCli.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresaCli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresaCli.ForeColor = System.Drawing.Color.Black
        Me.cbxEmpresaCli.FormattingEnabled = True
        Me.cbxEmpresaCli.ItemHeight = 16
        Me.cbxEmpresaCli.Location = New System.Drawing.Point(7, 25)
        Me.cbxEmpresaCli.Name = "cbxEmpresaCli"
        Me.cbxEmpresaCli.Size = New System.Drawing.Size(185, 22)
        Me.cbxEmpresaCli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEmpresaCli.TabIndex = 22
        Me.cbxEmpresaCli.Tag = "True"
        '
        'CheckBoxX1
        '
        '
        '
        '
        Me.CheckBoxX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX1.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxX1.Location = New System.Drawing.Point(88, 3)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(104, 23)
        Me.CheckBoxX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CheckBoxX1.TabIndex = 23
        Me.CheckBoxX1.Text = "Todas"
        '
        'chbEmpresaCli
        '
        '
        '
        '
        Me.chbEmpresaCli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbEmpresaCli.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbEmpresaCli.Checked = True
        Me.chbEmpresaCli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbEmpresaCli.CheckValue = "Y"
        Me.chbEmpresaCli.ForeColor = System.Drawing.Color.Black
        Me.chbEmpresaCli.Location = New System.Drawing.Point(7, 3)
        Me.chbEmpresaCli.Name = "chbEmpresaCli"
        Me.chbEmpresaCli.Size = New System.Drawing.Size(75, 23)
        Me.chbEmpresaCli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbEmpresaCli.TabIndex = 23
        Me.chbEmpresaCli.Text = "Empresa"
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigoCliente.Border.Class = "TextBoxBorder"
        Me.txtCodigoCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodigoCliente.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCodigoCliente, True)
        Me.txtCodigoCliente.Location = New System.Drawing.Point(198, 25)
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Size = New System.Drawing.Size(111, 22)
        Me.txtCodigoCliente.TabIndex = 7
        '
        'chbCodigoCliente
        '
        '
        '
        '
        Me.chbCodigoCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCodigoCliente.ForeColor = System.Drawing.Color.Black
        Me.chbCodigoCliente.Location = New System.Drawing.Point(198, 3)
        Me.chbCodigoCliente.Name = "chbCodigoCliente"
        Me.chbCodigoCliente.Size = New System.Drawing.Size(111, 23)
        Me.chbCodigoCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbCodigoCliente.TabIndex = 6
        Me.chbCodigoCliente.Text = "Código cliente"
        '
        'txtCorreoCliente
        '
        Me.txtCorreoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCorreoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCorreoCliente.Border.Class = "TextBoxBorder"
        Me.txtCorreoCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoCliente.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCorreoCliente, True)
        Me.txtCorreoCliente.Location = New System.Drawing.Point(652, 26)
        Me.txtCorreoCliente.Name = "txtCorreoCliente"
        Me.txtCorreoCliente.Size = New System.Drawing.Size(198, 22)
        Me.txtCorreoCliente.TabIndex = 5
        '
        'chbCorreoCliente
        '
        Me.chbCorreoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbCorreoCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCorreoCliente.ForeColor = System.Drawing.Color.Black
        Me.chbCorreoCliente.Location = New System.Drawing.Point(652, 4)
        Me.chbCorreoCliente.Name = "chbCorreoCliente"
        Me.chbCorreoCliente.Size = New System.Drawing.Size(164, 23)
        Me.chbCorreoCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbCorreoCliente.TabIndex = 4
        Me.chbCorreoCliente.Text = "Correo electrónico del cliente"
        '
        'txtNombreCliente
        '
        Me.txtNombreCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombreCliente.Border.Class = "TextBoxBorder"
        Me.txtNombreCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreCliente.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtNombreCliente, True)
        Me.txtNombreCliente.Location = New System.Drawing.Point(425, 26)
        Me.txtNombreCliente.Name = "txtNombreCliente"
        Me.txtNombreCliente.Size = New System.Drawing.Size(221, 22)
        Me.txtNombreCliente.TabIndex = 5
        '
        'chbNombreCliente
        '
        '
        '
        '
        Me.chbNombreCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbNombreCliente.ForeColor = System.Drawing.Color.Black
        Me.chbNombreCliente.Location = New System.Drawing.Point(424, 3)
        Me.chbNombreCliente.Name = "chbNombreCliente"
        Me.chbNombreCliente.Size = New System.Drawing.Size(221, 23)
        Me.chbNombreCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbNombreCliente.TabIndex = 4
        Me.chbNombreCliente.Text = "Nombre o razón social del cliente"
        '
        'txtRFCCliente
        '
        Me.txtRFCCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFCCliente.Border.Class = "TextBoxBorder"
        Me.txtRFCCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCCliente.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtRFCCliente, True)
        Me.txtRFCCliente.Location = New System.Drawing.Point(315, 25)
        Me.txtRFCCliente.Name = "txtRFCCliente"
        Me.txtRFCCliente.Size = New System.Drawing.Size(104, 22)
        Me.txtRFCCliente.TabIndex = 3
        '
        'chbRFCCliente
        '
        '
        '
        '
        Me.chbRFCCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbRFCCliente.ForeColor = System.Drawing.Color.Black
        Me.chbRFCCliente.Location = New System.Drawing.Point(315, 3)
        Me.chbRFCCliente.Name = "chbRFCCliente"
        Me.chbRFCCliente.Size = New System.Drawing.Size(104, 23)
        Me.chbRFCCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbRFCCliente.TabIndex = 2
        Me.chbRFCCliente.Text = "RFC cliente"
        '
        'dgvClientes
        '
        Me.dgvClientes.AllowUserToAddRows = False
        Me.dgvClientes.AllowUserToDeleteRows = False
        Me.dgvClientes.AllowUserToOrderColumns = True
        Me.dgvClientes.AllowUserToResizeRows = False
        Me.dgvClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvClientes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClientes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvClientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvClientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cli_ID, Me.CliEmpresa, Me.CODIGO, Me.RFC, Me.NOMBRE, Me.CTelefono, Me.PAIS, Me.CORREO, Me.REFERENCIA, Me.CP, Me.CALLE, Me.NOEXT, Me.NOINT, Me.ESTADO, Me.MUNICIPIO, Me.COLONIA, Me.LOCALIDAD, Me.BORR, Me.BORR2})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvClientes.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvClientes.EnableHeadersVisualStyles = False
        Me.dgvClientes.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvClientes.Location = New System.Drawing.Point(17, 72)
        Me.dgvClientes.Name = "dgvClientes"
        Me.dgvClientes.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvClientes.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvClientes.RowHeadersVisible = False
        Me.dgvClientes.RowHeadersWidth = 21
        Me.dgvClientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClientes.Size = New System.Drawing.Size(864, 409)
        Me.dgvClientes.TabIndex = 3
        '
        'cli_ID
        '
        Me.cli_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cli_ID.DataPropertyName = "cli_ID"
        Me.cli_ID.HeaderText = "cli_ID"
        Me.cli_ID.Name = "cli_ID"
        Me.cli_ID.ReadOnly = True
        Me.cli_ID.Visible = False
        '
        'CliEmpresa
        '
        Me.CliEmpresa.DataPropertyName = "EMPRESA"
        Me.CliEmpresa.HeaderText = "Empresa"
        Me.CliEmpresa.Name = "CliEmpresa"
        Me.CliEmpresa.ReadOnly = True
        Me.CliEmpresa.Visible = False
        '
        'CODIGO
        '
        Me.CODIGO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CODIGO.DataPropertyName = "CODIGO"
        Me.CODIGO.HeaderText = "Código"
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.ReadOnly = True
        Me.CODIGO.Width = 5
        '
        'RFC
        '
        Me.RFC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RFC.DataPropertyName = "RFC"
        Me.RFC.HeaderText = "RFC"
        Me.RFC.Name = "RFC"
        Me.RFC.ReadOnly = True
        Me.RFC.Width = 52
        '
        'NOMBRE
        '
        Me.NOMBRE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.FillWeight = 250.0!
        Me.NOMBRE.HeaderText = "Nombre o razón social"
        Me.NOMBRE.MinimumWidth = 150
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 150
        '
        'CTelefono
        '
        Me.CTelefono.DataPropertyName = "TELEFONO"
        Me.CTelefono.HeaderText = "Teléfono"
        Me.CTelefono.Name = "CTelefono"
        Me.CTelefono.ReadOnly = True
        '
        'PAIS
        '
        Me.PAIS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.PAIS.DataPropertyName = "PAIS"
        Me.PAIS.HeaderText = "País"
        Me.PAIS.Name = "PAIS"
        Me.PAIS.ReadOnly = True
        Me.PAIS.Width = 5
        '
        'CORREO
        '
        Me.CORREO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CORREO.DataPropertyName = "CORREO"
        Me.CORREO.FillWeight = 300.0!
        Me.CORREO.HeaderText = "Correo"
        Me.CORREO.MinimumWidth = 70
        Me.CORREO.Name = "CORREO"
        Me.CORREO.ReadOnly = True
        Me.CORREO.Width = 70
        '
        'REFERENCIA
        '
        Me.REFERENCIA.DataPropertyName = "REFERENCIA"
        Me.REFERENCIA.HeaderText = "Referencia"
        Me.REFERENCIA.Name = "REFERENCIA"
        Me.REFERENCIA.ReadOnly = True
        '
        'CP
        '
        Me.CP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CP.DataPropertyName = "CP"
        Me.CP.HeaderText = "CP"
        Me.CP.Name = "CP"
        Me.CP.ReadOnly = True
        Me.CP.Width = 5
        '
        'CALLE
        '
        Me.CALLE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CALLE.DataPropertyName = "CALLE"
        Me.CALLE.HeaderText = "Calle"
        Me.CALLE.Name = "CALLE"
        Me.CALLE.ReadOnly = True
        Me.CALLE.Width = 57
        '
        'NOEXT
        '
        Me.NOEXT.DataPropertyName = "NOEXT"
        Me.NOEXT.HeaderText = "NoExt"
        Me.NOEXT.Name = "NOEXT"
        Me.NOEXT.ReadOnly = True
        Me.NOEXT.Width = 50
        '
        'NOINT
        '
        Me.NOINT.DataPropertyName = "NOINT"
        Me.NOINT.HeaderText = "NoInt"
        Me.NOINT.Name = "NOINT"
        Me.NOINT.ReadOnly = True
        Me.NOINT.Width = 50
        '
        'ESTADO
        '
        Me.ESTADO.DataPropertyName = "ESTADO"
        Me.ESTADO.HeaderText = "Estado"
        Me.ESTADO.Name = "ESTADO"
        Me.ESTADO.ReadOnly = True
        Me.ESTADO.Width = 80
        '
        'MUNICIPIO
        '
        Me.MUNICIPIO.DataPropertyName = "MUNICIPIO"
        Me.MUNICIPIO.HeaderText = "Municipio"
        Me.MUNICIPIO.Name = "MUNICIPIO"
        Me.MUNICIPIO.ReadOnly = True
        Me.MUNICIPIO.Width = 110
        '
        'COLONIA
        '
        Me.COLONIA.DataPropertyName = "COLONIA"
        Me.COLONIA.HeaderText = "Colonia"
        Me.COLONIA.Name = "COLONIA"
        Me.COLONIA.ReadOnly = True
        Me.COLONIA.Width = 90
        '
        'LOCALIDAD
        '
        Me.LOCALIDAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.LOCALIDAD.DataPropertyName = "LOCALIDAD"
        Me.LOCALIDAD.HeaderText = "Localidad"
        Me.LOCALIDAD.Name = "LOCALIDAD"
        Me.LOCALIDAD.ReadOnly = True
        Me.LOCALIDAD.Width = 81
        '
        'BORR
        '
        Me.BORR.DataPropertyName = "BORR"
        Me.BORR.HeaderText = "BORR"
        Me.BORR.Name = "BORR"
        Me.BORR.ReadOnly = True
        Me.BORR.Visible = False
        '
        'BORR2
        '
        Me.BORR2.DataPropertyName = "BORR2"
        Me.BORR2.HeaderText = "BORR2"
        Me.BORR2.Name = "BORR2"
        Me.BORR2.ReadOnly = True
        Me.BORR2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BORR2.Visible = False
        '
        'PanelProveedores
        '
        Me.PanelProveedores.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelProveedores.Controls.Add(Me.BubbleBar1)
        Me.PanelProveedores.Controls.Add(Me.PanelEx6)
        Me.PanelProveedores.Controls.Add(Me.dgvProveedor)
        Me.PanelProveedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProveedores.Location = New System.Drawing.Point(0, 51)
        Me.PanelProveedores.Name = "PanelProveedores"
        Me.PanelProveedores.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.PanelProveedores.Size = New System.Drawing.Size(899, 525)
        '
        '
        '
        Me.PanelProveedores.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProveedores.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProveedores.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProveedores.TabIndex = 4
        Me.PanelProveedores.Visible = False
        '
        'BubbleBar1
        '
        Me.BubbleBar1.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBar1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBar1.AntiAlias = True
        Me.BubbleBar1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.BubbleBar1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBar1.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar1.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBar1.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBar1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBar1.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBar1.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar1.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBar1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBar1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBar1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBar1.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBar1.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.BubbleBar1.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBar1.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBar1.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBar1.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBar1.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBar1.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBar1.ForeColor = System.Drawing.Color.Black
        Me.BubbleBar1.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBar1.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBar1.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBar1.Name = "BubbleBar1"
        Me.BubbleBar1.SelectedTab = Me.BubbleBarTab11
        Me.BubbleBar1.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBar1.Size = New System.Drawing.Size(542, 38)
        Me.BubbleBar1.TabIndex = 9
        Me.BubbleBar1.Tabs.Add(Me.BubbleBarTab11)
        Me.BubbleBar1.Tabs.Add(Me.BubbleBarTab12)
        Me.BubbleBar1.Text = "Clientes"
        '
        'BubbleBarTab11
        '
        Me.BubbleBarTab11.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab11.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbProveedorNuevo, Me.bbProveedorBuscar, Me.BubbleButton17, Me.bbProveedorExportarExcel, Me.bbProveedorImportarExcel, Me.bbProveedorEditar, Me.bbProveedorBloquear})
        Me.BubbleBarTab11.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab11.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab11.Name = "BubbleBarTab11"
        Me.BubbleBarTab11.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab11.Text = "Básicos"
        Me.BubbleBarTab11.TextColor = System.Drawing.Color.Black
        '
        'bbProveedorNuevo
        '
        Me.bbProveedorNuevo.Image = Global.My.Resources.Resources.Agregar32
        Me.bbProveedorNuevo.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbProveedorNuevo.Name = "bbProveedorNuevo"
        Me.bbProveedorNuevo.Tag = "True"
        Me.bbProveedorNuevo.TagString = "True"
        Me.bbProveedorNuevo.TooltipText = "Nuevo proveedor"
        '
        'bbProveedorBuscar
        '
        Me.bbProveedorBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbProveedorBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbProveedorBuscar.Name = "bbProveedorBuscar"
        Me.bbProveedorBuscar.Tag = "True"
        Me.bbProveedorBuscar.TagString = "True"
        Me.bbProveedorBuscar.TooltipText = "Actualizar/Buscar proveedores"
        '
        'BubbleButton17
        '
        Me.BubbleButton17.Name = "BubbleButton17"
        Me.BubbleButton17.TooltipText = "Editar Factura"
        Me.BubbleButton17.Visible = False
        '
        'bbProveedorExportarExcel
        '
        Me.bbProveedorExportarExcel.Image = Global.My.Resources.Resources.export_excel
        Me.bbProveedorExportarExcel.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.bbProveedorExportarExcel.Name = "bbProveedorExportarExcel"
        Me.bbProveedorExportarExcel.Tag = "True"
        Me.bbProveedorExportarExcel.TagString = "True"
        Me.bbProveedorExportarExcel.TooltipText = "Exportar proveedores a Excel"
        '
        'bbProveedorImportarExcel
        '
        Me.bbProveedorImportarExcel.Image = Global.My.Resources.Resources.import_excel2
        Me.bbProveedorImportarExcel.ImageLarge = Global.My.Resources.Resources.import_excel2
        Me.bbProveedorImportarExcel.Name = "bbProveedorImportarExcel"
        Me.bbProveedorImportarExcel.Tag = "True"
        Me.bbProveedorImportarExcel.TagString = "True"
        Me.bbProveedorImportarExcel.TooltipText = "Importar proveedores desde un Excel"
        '
        'bbProveedorEditar
        '
        Me.bbProveedorEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbProveedorEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbProveedorEditar.Name = "bbProveedorEditar"
        Me.bbProveedorEditar.Tag = "True"
        Me.bbProveedorEditar.TagString = "True"
        Me.bbProveedorEditar.TooltipText = "Editar proveedor"
        '
        'bbProveedorBloquear
        '
        Me.bbProveedorBloquear.Image = Global.My.Resources.Resources.cross
        Me.bbProveedorBloquear.ImageLarge = Global.My.Resources.Resources.cross
        Me.bbProveedorBloquear.Name = "bbProveedorBloquear"
        Me.bbProveedorBloquear.Tag = "True"
        Me.bbProveedorBloquear.TagString = "True"
        Me.bbProveedorBloquear.TooltipText = "Bloquear proveedor"
        '
        'BubbleBarTab12
        '
        Me.BubbleBarTab12.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab12.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab12.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab12.Name = "BubbleBarTab12"
        Me.BubbleBarTab12.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab12.Text = "Avanzadas"
        Me.BubbleBarTab12.TextColor = System.Drawing.Color.Black
        '
        'PanelEx6
        '
        Me.PanelEx6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx6.Controls.Add(Me.txtCodigoProveedor)
        Me.PanelEx6.Controls.Add(Me.chbCodigoProveedor)
        Me.PanelEx6.Controls.Add(Me.txtCorreoProveedor)
        Me.PanelEx6.Controls.Add(Me.chbCorreoProveedor)
        Me.PanelEx6.Controls.Add(Me.txtNombreProveedor)
        Me.PanelEx6.Controls.Add(Me.chbNombreProveedor)
        Me.PanelEx6.Controls.Add(Me.txtRFCProveedor)
        Me.PanelEx6.Controls.Add(Me.chbRFCProveedor)
        Me.PanelEx6.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(864, 60)
        '
        '
        '
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 8
        '
        'txtCodigoProveedor
        '
        Me.txtCodigoProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigoProveedor.Border.Class = "TextBoxBorder"
        Me.txtCodigoProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodigoProveedor.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCodigoProveedor, True)
        Me.txtCodigoProveedor.Location = New System.Drawing.Point(4, 26)
        Me.txtCodigoProveedor.Name = "txtCodigoProveedor"
        Me.txtCodigoProveedor.Size = New System.Drawing.Size(120, 22)
        Me.txtCodigoProveedor.TabIndex = 7
        '
        'chbCodigoProveedor
        '
        '
        '
        '
        Me.chbCodigoProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCodigoProveedor.ForeColor = System.Drawing.Color.Black
        Me.chbCodigoProveedor.Location = New System.Drawing.Point(4, 4)
        Me.chbCodigoProveedor.Name = "chbCodigoProveedor"
        Me.chbCodigoProveedor.Size = New System.Drawing.Size(120, 23)
        Me.chbCodigoProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
    End Sub

End Class
End Namespace
