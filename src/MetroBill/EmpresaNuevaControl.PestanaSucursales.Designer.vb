Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmpresaNuevaControl))
        Me.lblTelefono.BackColor = System.Drawing.Color.Transparent
        Me.lblTelefono.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTelefono.ImageTextSpacing = 0
        Me.lblTelefono.Location = New System.Drawing.Point(6, 101)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(126, 23)
        Me.lblTelefono.TabIndex = 8
        Me.lblTelefono.Text = "Teléfono:"
        Me.lblTelefono.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNombreComercial
        '
        Me.lblNombreComercial.BackColor = System.Drawing.Color.Transparent
        Me.lblNombreComercial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombreComercial.ImageTextSpacing = 0
        Me.lblNombreComercial.Location = New System.Drawing.Point(6, 75)
        Me.lblNombreComercial.Name = "lblNombreComercial"
        Me.lblNombreComercial.Size = New System.Drawing.Size(126, 23)
        Me.lblNombreComercial.TabIndex = 6
        Me.lblNombreComercial.Text = "Nombre comercial:"
        Me.lblNombreComercial.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblRFC
        '
        Me.lblRFC.BackColor = System.Drawing.Color.Transparent
        Me.lblRFC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRFC.Location = New System.Drawing.Point(223, 23)
        Me.lblRFC.Name = "lblRFC"
        Me.lblRFC.Size = New System.Drawing.Size(72, 23)
        Me.lblRFC.TabIndex = 2
        Me.lblRFC.Text = "*RFC:"
        Me.lblRFC.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.BackColor = System.Drawing.Color.Transparent
        Me.lblRazonSocial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRazonSocial.ImageTextSpacing = 0
        Me.lblRazonSocial.Location = New System.Drawing.Point(6, 49)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(126, 23)
        Me.lblRazonSocial.TabIndex = 4
        Me.lblRazonSocial.Text = "*Razón social:"
        Me.lblRazonSocial.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSucursal
        '
        Me.txtSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSucursal.Border.Class = "TextBoxBorder"
        Me.txtSucursal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSucursal.Enabled = False
        Me.txtSucursal.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtSucursal, True)
        Me.txtSucursal.Location = New System.Drawing.Point(135, 23)
        Me.txtSucursal.MaxLength = 2
        Me.txtSucursal.Name = "txtSucursal"
        Me.txtSucursal.ReadOnly = True
        Me.txtSucursal.Size = New System.Drawing.Size(68, 22)
        Me.txtSucursal.TabIndex = 1
        '
        'lblSucursal
        '
        Me.lblSucursal.BackColor = System.Drawing.Color.Transparent
        Me.lblSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSucursal.ImageTextSpacing = 0
        Me.lblSucursal.Location = New System.Drawing.Point(6, 23)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(126, 23)
        Me.lblSucursal.TabIndex = 0
        Me.lblSucursal.Text = "Sucursal:"
        Me.lblSucursal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'rbpSucursales
        '
        Me.rbpSucursales.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rbpSucursales.Controls.Add(Me.pexSucursales)
        Me.rbpSucursales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpSucursales.Location = New System.Drawing.Point(0, 25)
        Me.rbpSucursales.Name = "rbpSucursales"
        Me.rbpSucursales.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpSucursales.Size = New System.Drawing.Size(550, 367)
        '
        '
        '
        Me.rbpSucursales.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSucursales.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSucursales.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSucursales.TabIndex = 0
        Me.rbpSucursales.Visible = False
        '
        'pexSucursales
        '
        Me.pexSucursales.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexSucursales.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.pexSucursales.Controls.Add(Me.btnEliminarSuc)
        Me.pexSucursales.Controls.Add(Me.btnGuardarSuc)
        Me.pexSucursales.Controls.Add(Me.btnNuevaSuc)
        Me.pexSucursales.Controls.Add(Me.LabelX32)
        Me.pexSucursales.Controls.Add(Me.cbxSucursales)
        Me.pexSucursales.Controls.Add(Me.stcSucursales)
        Me.pexSucursales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexSucursales.Location = New System.Drawing.Point(3, 0)
        Me.pexSucursales.Name = "pexSucursales"
        Me.pexSucursales.Size = New System.Drawing.Size(544, 364)
        '
        '
        '
        Me.pexSucursales.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexSucursales.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexSucursales.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pexSucursales.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pexSucursales.Style.GradientAngle = 90
        Me.pexSucursales.TabIndex = 19
        '
        'btnEliminarSuc
        '
        Me.btnEliminarSuc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEliminarSuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEliminarSuc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnEliminarSuc, True)
        Me.btnEliminarSuc.Image = CType(resources.GetObject("btnEliminarSuc.Image"), System.Drawing.Image)
        Me.btnEliminarSuc.Location = New System.Drawing.Point(346, 320)
        Me.btnEliminarSuc.Name = "btnEliminarSuc"
        Me.btnEliminarSuc.Size = New System.Drawing.Size(88, 29)
        Me.btnEliminarSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnEliminarSuc.TabIndex = 17
        Me.btnEliminarSuc.Text = "&Eliminar"
        Me.btnEliminarSuc.Tooltip = "Eliminar sucursal actual"
        '
        'btnGuardarSuc
        '
        Me.btnGuardarSuc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGuardarSuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardarSuc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnGuardarSuc, True)
        Me.btnGuardarSuc.Image = CType(resources.GetObject("btnGuardarSuc.Image"), System.Drawing.Image)
        Me.btnGuardarSuc.Location = New System.Drawing.Point(440, 320)
        Me.btnGuardarSuc.Name = "btnGuardarSuc"
        Me.btnGuardarSuc.Size = New System.Drawing.Size(88, 29)
        Me.btnGuardarSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnGuardarSuc.TabIndex = 18
        Me.btnGuardarSuc.Tag = "True"
        Me.btnGuardarSuc.Text = "&Guardar"
        Me.btnGuardarSuc.Tooltip = "Guardar datos de sucursal"
        '
        'btnNuevaSuc
        '
        Me.btnNuevaSuc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNuevaSuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevaSuc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnNuevaSuc, True)
        Me.btnNuevaSuc.Image = CType(resources.GetObject("btnNuevaSuc.Image"), System.Drawing.Image)
        Me.btnNuevaSuc.Location = New System.Drawing.Point(440, 6)
        Me.btnNuevaSuc.Name = "btnNuevaSuc"
        Me.btnNuevaSuc.Size = New System.Drawing.Size(88, 29)
        Me.btnNuevaSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnNuevaSuc.SubItemsExpandWidth = 2
        Me.btnNuevaSuc.TabIndex = 13
        Me.btnNuevaSuc.Text = "&Nueva"
        Me.btnNuevaSuc.Tooltip = "Agregar nueva sucursal a la empresa"
        '
        'LabelX32
        '
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX32.Location = New System.Drawing.Point(8, 9)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(75, 23)
        Me.LabelX32.TabIndex = 11
        Me.LabelX32.Text = "Sucursal:"
        Me.LabelX32.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxSucursales
        '
        Me.cbxSucursales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSucursales.DisplayMember = "Text"
        Me.cbxSucursales.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSucursales.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxSucursales.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxSucursales, True)
        Me.cbxSucursales.ItemHeight = 17
        Me.cbxSucursales.Location = New System.Drawing.Point(89, 9)
        Me.cbxSucursales.MaxLength = 255
        Me.cbxSucursales.Name = "cbxSucursales"
        Me.cbxSucursales.Size = New System.Drawing.Size(345, 23)
        Me.cbxSucursales.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxSucursales.TabIndex = 1
        '
        'stcSucursales
        '
        Me.stcSucursales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stcSucursales.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.stcSucursales.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.stcSucursales.ControlBox.MenuBox.Name = ""
        Me.stcSucursales.ControlBox.Name = ""
        Me.stcSucursales.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stcSucursales.ControlBox.MenuBox, Me.stcSucursales.ControlBox.CloseBox})
        Me.stcSucursales.ControlBox.Visible = False
        Me.stcSucursales.Controls.Add(Me.tabSucGenerales)
        Me.stcSucursales.Controls.Add(Me.tabSucLogo)
        Me.stcSucursales.Controls.Add(Me.tabSucDireccion)
        Me.stcSucursales.FixedTabSize = New System.Drawing.Size(150, 20)
        Me.stcSucursales.ForeColor = System.Drawing.Color.Black
        Me.stcSucursales.Location = New System.Drawing.Point(11, 38)
        Me.stcSucursales.Name = "stcSucursales"
        Me.stcSucursales.ReorderTabsEnabled = True
        Me.stcSucursales.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.stcSucursales.SelectedTabIndex = 0
        Me.stcSucursales.Size = New System.Drawing.Size(514, 258)
        Me.stcSucursales.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stcSucursales.TabIndex = 0
        Me.stcSucursales.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stiGeneralesSuc, Me.stiDireccionSuc, Me.stiLogoSuc})
        Me.stcSucursales.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        '
        'tabSucGenerales
        '
        Me.tabSucGenerales.Controls.Add(Me.txtCorreoSuc)
        Me.tabSucGenerales.Controls.Add(Me.LabelX56)
        Me.tabSucGenerales.Controls.Add(Me.txtPaginaWebSuc)
        Me.tabSucGenerales.Controls.Add(Me.LabelX57)
        Me.tabSucGenerales.Controls.Add(Me.txtEsloganSuc)
        Me.tabSucGenerales.Controls.Add(Me.LabelX55)
        Me.tabSucGenerales.Controls.Add(Me.txtTelefonoSuc)
        Me.tabSucGenerales.Controls.Add(Me.LabelX54)
        Me.tabSucGenerales.Controls.Add(Me.txtNombreSuc)
        Me.tabSucGenerales.Controls.Add(Me.LabelX45)
        Me.tabSucGenerales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSucGenerales.Location = New System.Drawing.Point(0, 25)
        Me.tabSucGenerales.Name = "tabSucGenerales"
        Me.tabSucGenerales.Size = New System.Drawing.Size(514, 233)
        Me.tabSucGenerales.TabIndex = 1
        Me.tabSucGenerales.TabItem = Me.stiGeneralesSuc
        '
        'txtCorreoSuc
        '
        Me.txtCorreoSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCorreoSuc.Border.Class = "TextBoxBorder"
        Me.txtCorreoSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoSuc.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreoSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorreoSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCorreoSuc, True)
        Me.txtCorreoSuc.Location = New System.Drawing.Point(110, 157)
        Me.txtCorreoSuc.MaxLength = 255
        Me.txtCorreoSuc.Name = "txtCorreoSuc"
        Me.txtCorreoSuc.Size = New System.Drawing.Size(389, 23)
        Me.txtCorreoSuc.TabIndex = 4
        '
        'LabelX56
        '
        Me.LabelX56.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX56.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX56.Location = New System.Drawing.Point(3, 157)
        Me.LabelX56.Name = "LabelX56"
        Me.LabelX56.Size = New System.Drawing.Size(101, 23)
        Me.LabelX56.TabIndex = 0
        Me.LabelX56.Text = "Correo:"
        Me.LabelX56.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPaginaWebSuc
        '
        Me.txtPaginaWebSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaginaWebSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPaginaWebSuc.Border.Class = "TextBoxBorder"
        Me.txtPaginaWebSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPaginaWebSuc.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPaginaWebSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaginaWebSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPaginaWebSuc, True)
        Me.txtPaginaWebSuc.Location = New System.Drawing.Point(110, 122)
        Me.txtPaginaWebSuc.MaxLength = 255
        Me.txtPaginaWebSuc.Name = "txtPaginaWebSuc"
        Me.txtPaginaWebSuc.Size = New System.Drawing.Size(389, 23)
        Me.txtPaginaWebSuc.TabIndex = 3
        '
        'LabelX57
        '
        Me.LabelX57.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX57.Location = New System.Drawing.Point(3, 122)
        Me.LabelX57.Name = "LabelX57"
        Me.LabelX57.Size = New System.Drawing.Size(101, 23)
        Me.LabelX57.TabIndex = 0
        Me.LabelX57.Text = "Página web:"
        Me.LabelX57.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtEsloganSuc
        '
        Me.txtEsloganSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEsloganSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEsloganSuc.Border.Class = "TextBoxBorder"
        Me.txtEsloganSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEsloganSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsloganSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtEsloganSuc, True)
        Me.txtEsloganSuc.Location = New System.Drawing.Point(110, 87)
        Me.txtEsloganSuc.MaxLength = 255
        Me.txtEsloganSuc.Name = "txtEsloganSuc"
        Me.txtEsloganSuc.Size = New System.Drawing.Size(389, 23)
        Me.txtEsloganSuc.TabIndex = 2
        '
        'LabelX55
        '
        Me.LabelX55.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX55.Location = New System.Drawing.Point(3, 87)
        Me.LabelX55.Name = "LabelX55"
        Me.LabelX55.Size = New System.Drawing.Size(101, 23)
        Me.LabelX55.TabIndex = 0
        Me.LabelX55.Text = "Lema publicitario:"
        Me.LabelX55.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTelefonoSuc
        '
        Me.txtTelefonoSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefonoSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTelefonoSuc.Border.Class = "TextBoxBorder"
        Me.txtTelefonoSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefonoSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefonoSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtTelefonoSuc, True)
        Me.txtTelefonoSuc.Location = New System.Drawing.Point(110, 52)
        Me.txtTelefonoSuc.MaxLength = 255
        Me.txtTelefonoSuc.Name = "txtTelefonoSuc"
        Me.txtTelefonoSuc.Size = New System.Drawing.Size(389, 23)
        Me.txtTelefonoSuc.TabIndex = 1
        '
        'LabelX54
        '
        Me.LabelX54.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX54.Location = New System.Drawing.Point(3, 52)
        Me.LabelX54.Name = "LabelX54"
        Me.LabelX54.Size = New System.Drawing.Size(101, 23)
        Me.LabelX54.TabIndex = 0
        Me.LabelX54.Text = "Teléfono:"
        Me.LabelX54.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNombreSuc
        '
        Me.txtNombreSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNombreSuc.Border.Class = "TextBoxBorder"
        Me.txtNombreSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNombreSuc, True)
        Me.txtNombreSuc.Location = New System.Drawing.Point(110, 17)
        Me.txtNombreSuc.MaxLength = 255
        Me.txtNombreSuc.Name = "txtNombreSuc"
        Me.txtNombreSuc.Size = New System.Drawing.Size(389, 23)
        Me.txtNombreSuc.TabIndex = 0
        '
        'LabelX45
        '
        Me.LabelX45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX45.Location = New System.Drawing.Point(3, 17)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(101, 23)
        Me.LabelX45.TabIndex = 0
        Me.LabelX45.Text = "*Nombre:"
        Me.LabelX45.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'stiGeneralesSuc
        '
        Me.stiGeneralesSuc.AttachedControl = Me.tabSucGenerales
        Me.stiGeneralesSuc.GlobalItem = False
        Me.stiGeneralesSuc.Name = "stiGeneralesSuc"
        Me.stiGeneralesSuc.Text = "Generales"
        '
        'tabSucLogo
        '
        Me.tabSucLogo.Controls.Add(Me.chbLogoSuc)
        Me.tabSucLogo.Controls.Add(Me.pibLogoSuc)
        Me.tabSucLogo.Controls.Add(Me.btnLogoSuc)
        Me.tabSucLogo.Controls.Add(Me.txtRutaLogoSuc)
        Me.tabSucLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSucLogo.Location = New System.Drawing.Point(0, 0)
        Me.tabSucLogo.Name = "tabSucLogo"
        Me.tabSucLogo.Size = New System.Drawing.Size(514, 258)
        Me.tabSucLogo.TabIndex = 0
        Me.tabSucLogo.TabItem = Me.stiLogoSuc
        '
        'chbLogoSuc
        '
        Me.chbLogoSuc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbLogoSuc.Location = New System.Drawing.Point(9, 16)
        Me.chbLogoSuc.Name = "chbLogoSuc"
        Me.chbLogoSuc.Size = New System.Drawing.Size(93, 23)
        Me.chbLogoSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbLogoSuc.TabIndex = 1
        Me.chbLogoSuc.Text = "  Archivo logo:"
        '
        'pibLogoSuc
        '
        Me.pibLogoSuc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pibLogoSuc.Location = New System.Drawing.Point(135, 68)
        Me.pibLogoSuc.Name = "pibLogoSuc"
        Me.pibLogoSuc.Size = New System.Drawing.Size(236, 150)
        Me.pibLogoSuc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibLogoSuc.TabIndex = 40
        Me.pibLogoSuc.TabStop = False
        '
        'btnLogoSuc
        '
        Me.btnLogoSuc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLogoSuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogoSuc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLogoSuc.Location = New System.Drawing.Point(468, 17)
        Me.btnLogoSuc.Name = "btnLogoSuc"
        Me.btnLogoSuc.Size = New System.Drawing.Size(31, 23)
        Me.btnLogoSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnLogoSuc.TabIndex = 3
        Me.btnLogoSuc.Text = "..."
        '
        'txtRutaLogoSuc
        '
        Me.txtRutaLogoSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRutaLogoSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRutaLogoSuc.Border.Class = "TextBoxBorder"
        Me.txtRutaLogoSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRutaLogoSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRutaLogoSuc, True)
        Me.txtRutaLogoSuc.Location = New System.Drawing.Point(103, 17)
        Me.txtRutaLogoSuc.Name = "txtRutaLogoSuc"
        Me.txtRutaLogoSuc.ReadOnly = True
        Me.txtRutaLogoSuc.Size = New System.Drawing.Size(359, 22)
        Me.txtRutaLogoSuc.TabIndex = 2
        '
        'stiLogoSuc
        '
        Me.stiLogoSuc.AttachedControl = Me.tabSucLogo
        Me.stiLogoSuc.GlobalItem = False
        Me.stiLogoSuc.Name = "stiLogoSuc"
        Me.stiLogoSuc.Text = "Logo"
        '
        'tabSucDireccion
        '
        Me.tabSucDireccion.Controls.Add(Me.LabelX33)
        Me.tabSucDireccion.Controls.Add(Me.cbxLocalidadSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX34)
        Me.tabSucDireccion.Controls.Add(Me.cbxColoniaSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX35)
        Me.tabSucDireccion.Controls.Add(Me.cbxMunicipioSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX36)
        Me.tabSucDireccion.Controls.Add(Me.cbxEstadoSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX37)
        Me.tabSucDireccion.Controls.Add(Me.txtPaisSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX38)
        Me.tabSucDireccion.Controls.Add(Me.txtNoIntSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX39)
        Me.tabSucDireccion.Controls.Add(Me.txtCalleSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX41)
        Me.tabSucDireccion.Controls.Add(Me.LabelX42)
        Me.tabSucDireccion.Controls.Add(Me.txtReferenciaSuc)
        Me.tabSucDireccion.Controls.Add(Me.LabelX44)
        Me.tabSucDireccion.Controls.Add(Me.txtNoExtSuc)
        Me.tabSucDireccion.Controls.Add(Me.txtCPSuc)
        Me.tabSucDireccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSucDireccion.Location = New System.Drawing.Point(0, 0)
        Me.tabSucDireccion.Name = "tabSucDireccion"
        Me.tabSucDireccion.Size = New System.Drawing.Size(514, 258)
        Me.tabSucDireccion.TabIndex = 0
        Me.tabSucDireccion.TabItem = Me.stiDireccionSuc
        '
        'LabelX33
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX33.Location = New System.Drawing.Point(15, 162)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(72, 23)
        Me.LabelX33.TabIndex = 38
        Me.LabelX33.Text = "Localidad:"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxLocalidadSuc
        '
        Me.cbxLocalidadSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxLocalidadSuc.DisplayMember = "Text"
        Me.cbxLocalidadSuc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxLocalidadSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLocalidadSuc.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxLocalidadSuc, True)
        Me.cbxLocalidadSuc.ItemHeight = 17
        Me.cbxLocalidadSuc.Location = New System.Drawing.Point(93, 162)
        Me.cbxLocalidadSuc.MaxLength = 255
        Me.cbxLocalidadSuc.Name = "cbxLocalidadSuc"
        Me.cbxLocalidadSuc.Size = New System.Drawing.Size(256, 23)
        Me.cbxLocalidadSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxLocalidadSuc.TabIndex = 13
        '
        'LabelX34
        '
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX34.Location = New System.Drawing.Point(15, 191)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(72, 23)
        Me.LabelX34.TabIndex = 34
        Me.LabelX34.Text = "Colonia:"
        Me.LabelX34.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxColoniaSuc
        '
        Me.cbxColoniaSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxColoniaSuc.DisplayMember = "Text"
        Me.cbxColoniaSuc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxColoniaSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxColoniaSuc.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxColoniaSuc, True)
        Me.cbxColoniaSuc.ItemHeight = 17
        Me.cbxColoniaSuc.Location = New System.Drawing.Point(93, 191)
        Me.cbxColoniaSuc.MaxLength = 255
        Me.cbxColoniaSuc.Name = "cbxColoniaSuc"
        Me.cbxColoniaSuc.Size = New System.Drawing.Size(256, 23)
        Me.cbxColoniaSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxColoniaSuc.TabIndex = 14
        '
        'LabelX35
        '
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX35.Location = New System.Drawing.Point(15, 133)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(72, 23)
        Me.LabelX35.TabIndex = 32
        Me.LabelX35.Text = "*Municipio:"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxMunicipioSuc
        '
        Me.cbxMunicipioSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxMunicipioSuc.DisplayMember = "Text"
        Me.cbxMunicipioSuc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMunicipioSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMunicipioSuc.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxMunicipioSuc, True)
        Me.cbxMunicipioSuc.ItemHeight = 17
        Me.cbxMunicipioSuc.Location = New System.Drawing.Point(93, 133)
        Me.cbxMunicipioSuc.MaxLength = 255
        Me.cbxMunicipioSuc.Name = "cbxMunicipioSuc"
        Me.cbxMunicipioSuc.Size = New System.Drawing.Size(256, 23)
        Me.cbxMunicipioSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxMunicipioSuc.TabIndex = 12
        '
        'LabelX36
        '
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX36.Location = New System.Drawing.Point(159, 104)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(60, 23)
        Me.LabelX36.TabIndex = 29
        Me.LabelX36.Text = "*Estado:"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxEstadoSuc
        '
        Me.cbxEstadoSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEstadoSuc.DisplayMember = "Text"
        Me.cbxEstadoSuc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEstadoSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxEstadoSuc.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxEstadoSuc, True)
        Me.cbxEstadoSuc.ItemHeight = 17
        Me.cbxEstadoSuc.Location = New System.Drawing.Point(225, 104)
        Me.cbxEstadoSuc.MaxLength = 255
        Me.cbxEstadoSuc.Name = "cbxEstadoSuc"
        Me.cbxEstadoSuc.Size = New System.Drawing.Size(274, 23)
        Me.cbxEstadoSuc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEstadoSuc.TabIndex = 11
        '
        'LabelX37
        '
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX37.Location = New System.Drawing.Point(291, 46)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(38, 23)
        Me.LabelX37.TabIndex = 27
        Me.LabelX37.Text = "*País:"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPaisSuc
        '
        Me.txtPaisSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaisSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPaisSuc.Border.Class = "TextBoxBorder"
        Me.txtPaisSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPaisSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaisSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPaisSuc, True)
        Me.txtPaisSuc.Location = New System.Drawing.Point(335, 46)
        Me.txtPaisSuc.MaxLength = 255
        Me.txtPaisSuc.Name = "txtPaisSuc"
        Me.txtPaisSuc.Size = New System.Drawing.Size(164, 23)
        Me.txtPaisSuc.TabIndex = 8
        Me.txtPaisSuc.Text = "México"
        '
        'LabelX38
        '
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX38.Location = New System.Drawing.Point(159, 46)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(60, 23)
        Me.LabelX38.TabIndex = 22
        Me.LabelX38.Text = "No. Int:"
        Me.LabelX38.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNoIntSuc
        '
        Me.txtNoIntSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoIntSuc.Border.Class = "TextBoxBorder"
        Me.txtNoIntSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoIntSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoIntSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNoIntSuc, True)
        Me.txtNoIntSuc.Location = New System.Drawing.Point(225, 46)
        Me.txtNoIntSuc.MaxLength = 255
        Me.txtNoIntSuc.Name = "txtNoIntSuc"
        Me.txtNoIntSuc.Size = New System.Drawing.Size(60, 23)
        Me.txtNoIntSuc.TabIndex = 7
        '
        'LabelX39
        '
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX39.Location = New System.Drawing.Point(15, 75)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(72, 23)
        Me.LabelX39.TabIndex = 30
        Me.LabelX39.Text = "Referencia:"
        Me.LabelX39.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCalleSuc
        '
        Me.txtCalleSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalleSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCalleSuc.Border.Class = "TextBoxBorder"
        Me.txtCalleSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCalleSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalleSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCalleSuc, True)
        Me.txtCalleSuc.Location = New System.Drawing.Point(93, 17)
        Me.txtCalleSuc.MaxLength = 255
        Me.txtCalleSuc.Name = "txtCalleSuc"
        Me.txtCalleSuc.Size = New System.Drawing.Size(406, 23)
        Me.txtCalleSuc.TabIndex = 5
        '
        'LabelX41
        '
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX41.Location = New System.Drawing.Point(15, 17)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(72, 23)
        Me.LabelX41.TabIndex = 18
        Me.LabelX41.Text = "*Calle:"
        Me.LabelX41.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX42
        '
        Me.LabelX42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX42.Location = New System.Drawing.Point(15, 46)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(72, 23)
        Me.LabelX42.TabIndex = 20
        Me.LabelX42.Text = "No. Ext:"
        Me.LabelX42.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtReferenciaSuc
        '
        Me.txtReferenciaSuc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)

    End Sub

End Class
End Namespace
