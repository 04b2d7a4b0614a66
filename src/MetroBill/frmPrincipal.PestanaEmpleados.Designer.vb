Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar
Imports System.Drawing
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors

Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MetroTabPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroTabPanel2.Location = New System.Drawing.Point(0, 51)
        Me.MetroTabPanel2.Name = "MetroTabPanel2"
        Me.MetroTabPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.MetroTabPanel2.Size = New System.Drawing.Size(899, 525)
        Me.MetroTabPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTabPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTabPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTabPanel2.TabIndex = 7
        Me.MetroTabPanel2.Visible = False
        '
        'BubbleBarEmpleados
        '
        Me.BubbleBarEmpleados.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBarEmpleados.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBarEmpleados.AntiAlias = True
        Me.BubbleBarEmpleados.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.BubbleBarEmpleados.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarEmpleados.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpleados.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBarEmpleados.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBarEmpleados.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpleados.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBarEmpleados.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBarEmpleados.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpleados.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBarEmpleados.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpleados.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBarEmpleados.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpleados.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBarEmpleados.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarEmpleados.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBarEmpleados.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBarEmpleados.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBarEmpleados.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBarEmpleados.ForeColor = System.Drawing.Color.Black
        Me.BubbleBarEmpleados.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBarEmpleados.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBarEmpleados.Location = New System.Drawing.Point(178, 484)
        Me.BubbleBarEmpleados.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBarEmpleados.Name = "BubbleBarEmpleados"
        Me.BubbleBarEmpleados.SelectedTab = Me.BubbleBarTab9
        Me.BubbleBarEmpleados.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBarEmpleados.Size = New System.Drawing.Size(542, 41)
        Me.BubbleBarEmpleados.TabIndex = 10
        Me.BubbleBarEmpleados.Tabs.Add(Me.BubbleBarTab9)
        Me.BubbleBarEmpleados.Tabs.Add(Me.BubbleBarTab10)
        Me.BubbleBarEmpleados.Text = "Empleados"
        '
        'BubbleBarTab9
        '
        Me.BubbleBarTab9.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab9.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbEmpleadoNuevo, Me.bbEmpleadoBuscar, Me.BubbleButton14, Me.bbEmpleadoEditar, Me.bbEmpleadoCopiar, Me.bbEmpleadoBloquear})
        Me.BubbleBarTab9.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab9.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab9.Name = "BubbleBarTab9"
        Me.BubbleBarTab9.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab9.Text = "Básicos"
        Me.BubbleBarTab9.TextColor = System.Drawing.Color.Black
        '
        'bbEmpleadoNuevo
        '
        Me.bbEmpleadoNuevo.Image = Global.My.Resources.Resources.Agregar32
        Me.bbEmpleadoNuevo.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbEmpleadoNuevo.Name = "bbEmpleadoNuevo"
        Me.bbEmpleadoNuevo.Tag = "True"
        Me.bbEmpleadoNuevo.TagString = "True"
        Me.bbEmpleadoNuevo.TooltipText = "Nuevo empleado"
        '
        'bbEmpleadoBuscar
        '
        Me.bbEmpleadoBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbEmpleadoBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbEmpleadoBuscar.Name = "bbEmpleadoBuscar"
        Me.bbEmpleadoBuscar.Tag = "True"
        Me.bbEmpleadoBuscar.TagString = "True"
        Me.bbEmpleadoBuscar.TooltipText = "Buscar empleado"
        '
        'BubbleButton14
        '
        Me.BubbleButton14.Name = "BubbleButton14"
        Me.BubbleButton14.TooltipText = "Editar Factura"
        Me.BubbleButton14.Visible = False
        '
        'bbEmpleadoEditar
        '
        Me.bbEmpleadoEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbEmpleadoEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbEmpleadoEditar.Name = "bbEmpleadoEditar"
        Me.bbEmpleadoEditar.Tag = "True"
        Me.bbEmpleadoEditar.TagString = "True"
        Me.bbEmpleadoEditar.TooltipText = "Editar empleado"
        '
        'bbEmpleadoCopiar
        '
        Me.bbEmpleadoCopiar.Image = Global.My.Resources.Resources.group_go
        Me.bbEmpleadoCopiar.ImageLarge = Global.My.Resources.Resources.group_go
        Me.bbEmpleadoCopiar.Name = "bbEmpleadoCopiar"
        Me.bbEmpleadoCopiar.TooltipText = "Copiar empleado a..."
        '
        'bbEmpleadoBloquear
        '
        Me.bbEmpleadoBloquear.Image = Global.My.Resources.Resources.cross
        Me.bbEmpleadoBloquear.ImageLarge = Global.My.Resources.Resources.cross
        Me.bbEmpleadoBloquear.Name = "bbEmpleadoBloquear"
        Me.bbEmpleadoBloquear.Shortcut = CType(327799, DevComponents.DotNetBar.eShortcut)
        Me.bbEmpleadoBloquear.Tag = "True"
        Me.bbEmpleadoBloquear.TagString = "True"
        Me.bbEmpleadoBloquear.TooltipText = "Bloquear empleado"
        '
        'BubbleBarTab10
        '
        Me.BubbleBarTab10.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab10.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton21, Me.BubbleButton22})
        Me.BubbleBarTab10.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab10.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab10.Name = "BubbleBarTab10"
        Me.BubbleBarTab10.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab10.Text = "Avanzadas"
        Me.BubbleBarTab10.TextColor = System.Drawing.Color.Black
        '
        'BubbleButton21
        '
        Me.BubbleButton21.Image = CType(resources.GetObject("BubbleButton21.Image"), System.Drawing.Image)
        Me.BubbleButton21.ImageLarge = CType(resources.GetObject("BubbleButton21.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton21.Name = "BubbleButton21"
        '
        'BubbleButton22
        '
        Me.BubbleButton22.Image = CType(resources.GetObject("BubbleButton22.Image"), System.Drawing.Image)
        Me.BubbleButton22.ImageLarge = CType(resources.GetObject("BubbleButton22.ImageLarge"), System.Drawing.Image)
        Me.BubbleButton22.Name = "BubbleButton22"
        '
        'PanelEx5
        '
        Me.PanelEx5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx5.Controls.Add(Me.cbxEmpresaEmp)
        Me.PanelEx5.Controls.Add(Me.CheckBoxX2)
        Me.PanelEx5.Controls.Add(Me.chbEmpresaEmp)
        Me.PanelEx5.Controls.Add(Me.txtNumeroEmpleado)
        Me.PanelEx5.Controls.Add(Me.chbNumeroEmpleado)
        Me.PanelEx5.Controls.Add(Me.txtCURPEmpleado)
        Me.PanelEx5.Controls.Add(Me.chbCURP)
        Me.PanelEx5.Controls.Add(Me.txtNombreEmpleado)
        Me.PanelEx5.Controls.Add(Me.chbNombreEmpleado)
        Me.PanelEx5.Controls.Add(Me.txtRFCEmpleado)
        Me.PanelEx5.Controls.Add(Me.chbRFCEmpleado)
        Me.PanelEx5.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(864, 60)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 8
        '
        'cbxEmpresaEmp
        '
        Me.cbxEmpresaEmp.DisplayMember = "Text"
        Me.cbxEmpresaEmp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresaEmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresaEmp.ForeColor = System.Drawing.Color.Black
        Me.cbxEmpresaEmp.FormattingEnabled = True
        Me.cbxEmpresaEmp.ItemHeight = 16
        Me.cbxEmpresaEmp.Location = New System.Drawing.Point(7, 25)
        Me.cbxEmpresaEmp.Name = "cbxEmpresaEmp"
        Me.cbxEmpresaEmp.Size = New System.Drawing.Size(185, 22)
        Me.cbxEmpresaEmp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEmpresaEmp.TabIndex = 24
        Me.cbxEmpresaEmp.Tag = "True"
        '
        'CheckBoxX2
        '
        '
        '
        '
        Me.CheckBoxX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX2.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxX2.Location = New System.Drawing.Point(88, 3)
        Me.CheckBoxX2.Name = "CheckBoxX2"
        Me.CheckBoxX2.Size = New System.Drawing.Size(104, 23)
        Me.CheckBoxX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.CheckBoxX2.TabIndex = 26
        Me.CheckBoxX2.Text = "Todas"
        '
        'chbEmpresaEmp
        '
        '
        '
        '
        Me.chbEmpresaEmp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbEmpresaEmp.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbEmpresaEmp.Checked = True
        Me.chbEmpresaEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbEmpresaEmp.CheckValue = "Y"
        Me.chbEmpresaEmp.ForeColor = System.Drawing.Color.Black
        Me.chbEmpresaEmp.Location = New System.Drawing.Point(7, 3)
        Me.chbEmpresaEmp.Name = "chbEmpresaEmp"
        Me.chbEmpresaEmp.Size = New System.Drawing.Size(75, 23)
        Me.chbEmpresaEmp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbEmpresaEmp.TabIndex = 25
        Me.chbEmpresaEmp.Text = "Empresa"
        '
        'txtNumeroEmpleado
        '
        '
        '
        '
        Me.txtNumeroEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNumeroEmpleado.Border.Class = "TextBoxBorder"
        Me.txtNumeroEmpleado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroEmpleado.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtNumeroEmpleado, True)
        Me.txtNumeroEmpleado.Location = New System.Drawing.Point(200, 25)
        Me.txtNumeroEmpleado.Name = "txtNumeroEmpleado"
        Me.txtNumeroEmpleado.Size = New System.Drawing.Size(109, 22)
        Me.txtNumeroEmpleado.TabIndex = 7
        '
        'chbNumeroEmpleado
        '
        '
        '
        '
        Me.chbNumeroEmpleado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbNumeroEmpleado.ForeColor = System.Drawing.Color.Black
        Me.chbNumeroEmpleado.Location = New System.Drawing.Point(200, 3)
        Me.chbNumeroEmpleado.Name = "chbNumeroEmpleado"
        Me.chbNumeroEmpleado.Size = New System.Drawing.Size(112, 23)
        Me.chbNumeroEmpleado.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbNumeroEmpleado.TabIndex = 6
        Me.chbNumeroEmpleado.Text = "Número empleado"
        '
        'txtCURPEmpleado
        '
        Me.txtCURPEmpleado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtCURPEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCURPEmpleado.Border.Class = "TextBoxBorder"
        Me.txtCURPEmpleado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCURPEmpleado.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCURPEmpleado, True)
        Me.txtCURPEmpleado.Location = New System.Drawing.Point(675, 25)
        Me.txtCURPEmpleado.Name = "txtCURPEmpleado"
        Me.txtCURPEmpleado.Size = New System.Drawing.Size(175, 22)
        Me.txtCURPEmpleado.TabIndex = 5
        '
        'chbCURP
        '
        Me.chbCURP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbCURP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCURP.ForeColor = System.Drawing.Color.Black
        Me.chbCURP.Location = New System.Drawing.Point(675, 3)
        Me.chbCURP.Name = "chbCURP"
        Me.chbCURP.Size = New System.Drawing.Size(90, 23)
        Me.chbCURP.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbCURP.TabIndex = 4
        Me.chbCURP.Text = "CURP"
        '
        'txtNombreEmpleado
        '
        Me.txtNombreEmpleado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtNombreEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNombreEmpleado.Border.Class = "TextBoxBorder"
        Me.txtNombreEmpleado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreEmpleado.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtNombreEmpleado, True)
        Me.txtNombreEmpleado.Location = New System.Drawing.Point(421, 25)
        Me.txtNombreEmpleado.Name = "txtNombreEmpleado"
        Me.txtNombreEmpleado.Size = New System.Drawing.Size(248, 22)
        Me.txtNombreEmpleado.TabIndex = 5
        '
        'chbNombreEmpleado
        '
        Me.chbNombreEmpleado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbNombreEmpleado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbNombreEmpleado.ForeColor = System.Drawing.Color.Black
        Me.chbNombreEmpleado.Location = New System.Drawing.Point(421, 3)
        Me.chbNombreEmpleado.Name = "chbNombreEmpleado"
        Me.chbNombreEmpleado.Size = New System.Drawing.Size(136, 23)
        Me.chbNombreEmpleado.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbNombreEmpleado.TabIndex = 4
        Me.chbNombreEmpleado.Text = "Nombre del empleado"
        '
        'txtRFCEmpleado
        '
        '
        '
        '
        Me.txtRFCEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRFCEmpleado.Border.Class = "TextBoxBorder"
        Me.txtRFCEmpleado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCEmpleado.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtRFCEmpleado, True)
        Me.txtRFCEmpleado.Location = New System.Drawing.Point(315, 25)
        Me.txtRFCEmpleado.Name = "txtRFCEmpleado"
        Me.txtRFCEmpleado.Size = New System.Drawing.Size(100, 22)
        Me.txtRFCEmpleado.TabIndex = 3
        '
        'chbRFCEmpleado
        '
        '
        '
        '
        Me.chbRFCEmpleado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbRFCEmpleado.ForeColor = System.Drawing.Color.Black
        Me.chbRFCEmpleado.Location = New System.Drawing.Point(315, 3)
        Me.chbRFCEmpleado.Name = "chbRFCEmpleado"
        Me.chbRFCEmpleado.Size = New System.Drawing.Size(100, 23)
        Me.chbRFCEmpleado.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbRFCEmpleado.TabIndex = 2
        Me.chbRFCEmpleado.Text = "RFC empleado"
        '
        'toolBarEmpleados
        '
        Me.toolBarEmpleados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.toolBarEmpleados.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.toolBarEmpleados.ContainerControlProcessDialogKey = True
        Me.toolBarEmpleados.ExpandDirection = CType(1, DevComponents.DotNetBar.Metro.eExpandDirection)
        Me.toolBarEmpleados.ExtraItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bloquearEmpleadoButton})
        Me.toolBarEmpleados.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.toolBarEmpleados.ForeColor = System.Drawing.Color.Black
        Me.toolBarEmpleados.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.agregarEmpleadoButton, Me.buscarEmpleadoButton, Me.editarEmpeadoButton})
        Me.toolBarEmpleados.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.toolBarEmpleados.Location = New System.Drawing.Point(801, 523)
        Me.toolBarEmpleados.Name = "toolBarEmpleados"
        Me.toolBarEmpleados.Size = New System.Drawing.Size(163, 25)
        Me.toolBarEmpleados.TabIndex = 4
        Me.toolBarEmpleados.Text = "Clients"
        Me.toolBarEmpleados.Visible = False
        '
        'bloquearEmpleadoButton
        '
        Me.bloquearEmpleadoButton.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bloquearEmpleadoButton.Enabled = False
        Me.bloquearEmpleadoButton.Name = "bloquearEmpleadoButton"
        Me.bloquearEmpleadoButton.Text = "Bloquear Empleado"
        Me.bloquearEmpleadoButton.Tooltip = "Bloquear el empleado seleccionado"
        '
        'agregarEmpleadoButton
        '
        Me.agregarEmpleadoButton.Name = "agregarEmpleadoButton"
        Me.agregarEmpleadoButton.Text = "Agregar empleado"
        Me.agregarEmpleadoButton.Tooltip = "Agregar un nuevo empleado"
        '
        'buscarEmpleadoButton
        '
        Me.buscarEmpleadoButton.Name = "buscarEmpleadoButton"
        Me.buscarEmpleadoButton.Text = "Buscar empleados"
        Me.buscarEmpleadoButton.Tooltip = "Buscar empleados "
        '
        'editarEmpeadoButton
        '
        Me.editarEmpeadoButton.Enabled = False
        Me.editarEmpeadoButton.Name = "editarEmpeadoButton"
        Me.editarEmpeadoButton.Text = "Editar empleado"
        Me.editarEmpeadoButton.Tooltip = "Editar el empleado seleccionado"
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        Me.dgvEmpleados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEmpleados.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.dgvEmpleados.ColumnHeadersHeight = 18
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEmpleados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CLIENTEID, Me.empresaEmp, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.CURP, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.ColBloqEmp, Me.ColBloqEmp2})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvEmpleados.Location = New System.Drawing.Point(17, 72)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 21
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(864, 409)
        Me.dgvEmpleados.TabIndex = 5
        '
        'CLIENTEID
        '
        Me.CLIENTEID.DataPropertyName = "CLIENTEID"
        Me.CLIENTEID.HeaderText = "CLIENTEID"
        Me.CLIENTEID.Name = "CLIENTEID"
        Me.CLIENTEID.ReadOnly = True
        Me.CLIENTEID.Visible = False
        '
        'empresaEmp
        '
        Me.empresaEmp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.empresaEmp.DataPropertyName = "Empresa"
        Me.empresaEmp.HeaderText = "Empresa"
        Me.empresaEmp.Name = "empresaEmp"
        Me.empresaEmp.ReadOnly = True
        Me.empresaEmp.Visible = False
        Me.empresaEmp.Width = 75
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "NUMERO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Número"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "RFC"
        Me.DataGridViewTextBoxColumn2.HeaderText = "RFC"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 52
        '
        'CURP
        '
        Me.CURP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CURP.DataPropertyName = "CURP"
        Me.CURP.HeaderText = "CURP"
        Me.CURP.Name = "CURP"
        Me.CURP.ReadOnly = True
        Me.CURP.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "NOMBRE"
        Me.DataGridViewTextBoxColumn3.FillWeight = 300.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 200
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "DEPARTAMENTO"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Departamento"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 90
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "PUESTO"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Puesto"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "JORNADA"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Jornada"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "SALARIOBASE"
        DataGridViewCellStyle40.Format = "C"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn21.HeaderText = "Salario base"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 94
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "SALARIODIARIO"
        DataGridViewCellStyle41.Format = "C"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn22.HeaderText = "Salario diario"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "CLABE"
        Me.DataGridViewTextBoxColumn10.HeaderText = "CLABE"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 64
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Banco"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Banco"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Width = 50
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "ESTADO"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Estado"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.DataGridViewTextBoxColumn24.Width = 80
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "MUNICIPIO"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Municipio"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        Me.DataGridViewTextBoxColumn25.Width = 110
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "COLONIA"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Colonia"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 90
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "LOCALIDAD"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Localidad"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        Me.DataGridViewTextBoxColumn27.Width = 90
        '
        'ColBloqEmp
        '
        Me.ColBloqEmp.DataPropertyName = "BORR"
        Me.ColBloqEmp.HeaderText = "BORR"
        Me.ColBloqEmp.Name = "ColBloqEmp"
        Me.ColBloqEmp.ReadOnly = True
        Me.ColBloqEmp.Visible = False
        '
        'ColBloqEmp2
        '
        Me.ColBloqEmp2.DataPropertyName = "BORR2"
        Me.ColBloqEmp2.HeaderText = "BORR2"
        Me.ColBloqEmp2.Name = "ColBloqEmp2"
        Me.ColBloqEmp2.ReadOnly = True
        Me.ColBloqEmp2.Visible = False
        '
        'PanelProductos
        '
        Me.PanelProductos.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelProductos.Controls.Add(Me.BubbleBarProductos)
        Me.PanelProductos.Controls.Add(Me.PanelEx4)
        Me.PanelProductos.Controls.Add(Me.dgvProductos)
        Me.PanelProductos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProductos.Location = New System.Drawing.Point(0, 51)
        Me.PanelProductos.Name = "PanelProductos"
        Me.PanelProductos.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.PanelProductos.Size = New System.Drawing.Size(899, 525)
        Me.PanelProductos.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProductos.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProductos.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PanelProductos.TabIndex = 5
        Me.PanelProductos.Visible = False
        '
        'BubbleBarProductos
        '
        Me.BubbleBarProductos.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBarProductos.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBarProductos.AntiAlias = True
        Me.BubbleBarProductos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.BubbleBarProductos.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarProductos.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarProductos.BackgroundStyle.BackColorGradientAngle = 270
        Me.BubbleBarProductos.BackgroundStyle.BackgroundImageAlpha = CType(0, Byte)
        Me.BubbleBarProductos.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarProductos.BackgroundStyle.BorderBottomWidth = 1
        Me.BubbleBarProductos.BackgroundStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.BubbleBarProductos.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarProductos.BackgroundStyle.BorderGradientAngle = 270
        Me.BubbleBarProductos.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarProductos.BackgroundStyle.BorderLeftWidth = 2
        Me.BubbleBarProductos.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarProductos.BackgroundStyle.BorderRightWidth = 2
        Me.BubbleBarProductos.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BubbleBarProductos.BackgroundStyle.BorderTopWidth = 2
        Me.BubbleBarProductos.BackgroundStyle.CornerDiameter = 20
        Me.BubbleBarProductos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.BubbleBarProductos.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarProductos.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarProductos.ButtonBackAreaStyle.BorderBottomWidth = 1
        Me.BubbleBarProductos.ButtonBackAreaStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.BubbleBarProductos.ButtonBackAreaStyle.BorderLeftWidth = 1
        Me.BubbleBarProductos.ButtonBackAreaStyle.BorderRightWidth = 1
        Me.BubbleBarProductos.ButtonBackAreaStyle.BorderTopWidth = 1
        Me.BubbleBarProductos.ButtonBackAreaStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BubbleBarProductos.ButtonBackAreaStyle.PaddingBottom = 3
        Me.BubbleBarProductos.ButtonBackAreaStyle.PaddingLeft = 3
        Me.BubbleBarProductos.ButtonBackAreaStyle.PaddingRight = 3
        Me.BubbleBarProductos.ButtonBackAreaStyle.PaddingTop = 3
        Me.BubbleBarProductos.ForeColor = System.Drawing.Color.Black
        Me.BubbleBarProductos.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBarProductos.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.BubbleBarProductos.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBarProductos.MouseOverTabColors.BorderColor = System.Drawing.SystemColors.Highlight
        Me.BubbleBarProductos.Name = "BubbleBarProductos"
        Me.BubbleBarProductos.SelectedTab = Me.BubbleBarTab7
        Me.BubbleBarProductos.SelectedTabColors.BorderColor = System.Drawing.Color.Black
        Me.BubbleBarProductos.Size = New System.Drawing.Size(542, 39)
        Me.BubbleBarProductos.TabIndex = 9
        Me.BubbleBarProductos.Tabs.Add(Me.BubbleBarTab7)
        Me.BubbleBarProductos.Tabs.Add(Me.BubbleBarTab8)
        Me.BubbleBarProductos.Text = "BubbleBar4"
        '
        'BubbleBarTab7
        '
        Me.BubbleBarTab7.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BubbleBarTab7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.BubbleBarTab7.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbProductoNuevo, Me.bbProductoBuscar, Me.bbProductosExportarExcel, Me.bbProductosImportarExcel, Me.bbProductoEditar, Me.bbProductoBloquear})
        Me.BubbleBarTab7.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab7.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab7.Name = "BubbleBarTab7"
        Me.BubbleBarTab7.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab7.Text = "Básicos"
        Me.BubbleBarTab7.TextColor = System.Drawing.Color.Black
        '
        'bbProductoNuevo
        '
        Me.bbProductoNuevo.Image = Global.My.Resources.Resources.Agregar32
        Me.bbProductoNuevo.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbProductoNuevo.Name = "bbProductoNuevo"
        Me.bbProductoNuevo.Tag = "True"
        Me.bbProductoNuevo.TagString = "True"
        Me.bbProductoNuevo.TooltipText = "Nuevo producto"
        '
        'bbProductoBuscar
        '
        Me.bbProductoBuscar.Image = Global.My.Resources.Resources.magnifier
        Me.bbProductoBuscar.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbProductoBuscar.Name = "bbProductoBuscar"
        Me.bbProductoBuscar.Tag = "True"
        Me.bbProductoBuscar.TagString = "True"
        Me.bbProductoBuscar.TooltipText = "Buscar producto"
        '
        'bbProductosExportarExcel
        '
        Me.bbProductosExportarExcel.Image = Global.My.Resources.Resources.export_excel
        Me.bbProductosExportarExcel.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.bbProductosExportarExcel.Name = "bbProductosExportarExcel"
        Me.bbProductosExportarExcel.Tag = "True"
        Me.bbProductosExportarExcel.TagString = "True"
        Me.bbProductosExportarExcel.TooltipText = "Exportar productos a Excel"
        '
        'bbProductosImportarExcel
        '
        Me.bbProductosImportarExcel.Image = Global.My.Resources.Resources.import_excel2
        Me.bbProductosImportarExcel.ImageLarge = Global.My.Resources.Resources.import_excel2
        Me.bbProductosImportarExcel.Name = "bbProductosImportarExcel"
        Me.bbProductosImportarExcel.Tag = "True"
        Me.bbProductosImportarExcel.TagString = "True"
        Me.bbProductosImportarExcel.TooltipText = "Importar productos desde un Excel"
        '
        'bbProductoEditar
        '
        Me.bbProductoEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbProductoEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbProductoEditar.Name = "bbProductoEditar"
        Me.bbProductoEditar.Tag = "True"
        Me.bbProductoEditar.TagString = "True"
        Me.bbProductoEditar.TooltipText = "Editar producto"
        '
        'bbProductoBloquear
        '
        Me.bbProductoBloquear.Image = Global.My.Resources.Resources.cross
        Me.bbProductoBloquear.ImageLarge = Global.My.Resources.Resources.cross
        Me.bbProductoBloquear.Name = "bbProductoBloquear"
        Me.bbProductoBloquear.Tag = "True"
        Me.bbProductoBloquear.TagString = "True"
        Me.bbProductoBloquear.TooltipText = "Bloquear producto"
        '
        'BubbleBarTab8
        '
        Me.BubbleBarTab8.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BubbleBarTab8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BubbleBarTab8.DarkBorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.BubbleBarTab8.LightBorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BubbleBarTab8.Name = "BubbleBarTab8"
        Me.BubbleBarTab8.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab8.Text = "Avanzadas"
        Me.BubbleBarTab8.TextColor = System.Drawing.Color.Black
        '
        'PanelEx4
        '
        Me.PanelEx4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx4.Controls.Add(Me.txtPrecioMaximo)
        Me.PanelEx4.Controls.Add(Me.txtPrecioMinimo)
        Me.PanelEx4.Controls.Add(Me.txtCodigoProducto)
        Me.PanelEx4.Controls.Add(Me.chbCodigoProducto)
        Me.PanelEx4.Controls.Add(Me.chbMaximo)
        Me.PanelEx4.Controls.Add(Me.chbMinimo)
        Me.PanelEx4.Controls.Add(Me.txtDescripcionProducto)
        Me.PanelEx4.Controls.Add(Me.chbDescripcionProducto)
        Me.PanelEx4.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(864, 60)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 8
        '
        'txtPrecioMaximo
        '
        Me.txtPrecioMaximo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtPrecioMaximo.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPrecioMaximo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrecioMaximo.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPrecioMaximo.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtPrecioMaximo, True)
        Me.txtPrecioMaximo.Increment = 1.0R
        Me.txtPrecioMaximo.Location = New System.Drawing.Point(675, 26)
        Me.txtPrecioMaximo.MinValue = 0.0R
        Me.txtPrecioMaximo.Name = "txtPrecioMaximo"
        Me.txtPrecioMaximo.Size = New System.Drawing.Size(165, 22)
        Me.txtPrecioMaximo.TabIndex = 8
        '
        'txtPrecioMinimo
        '
        Me.txtPrecioMinimo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtPrecioMinimo.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPrecioMinimo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrecioMinimo.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPrecioMinimo.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtPrecioMinimo, True)
        Me.txtPrecioMinimo.Increment = 1.0R
        Me.txtPrecioMinimo.Location = New System.Drawing.Point(504, 26)
        Me.txtPrecioMinimo.MinValue = 0.0R
        Me.txtPrecioMinimo.Name = "txtPrecioMinimo"
        Me.txtPrecioMinimo.Size = New System.Drawing.Size(165, 22)
        Me.txtPrecioMinimo.TabIndex = 8
        '
        'txtCodigoProducto
        '
        '
        '
        '
        Me.txtCodigoProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCodigoProducto.Border.Class = "TextBoxBorder"
        Me.txtCodigoProducto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodigoProducto.ForeColor = System.Drawing.Color.Black
        Me.resaltador.SetHighlightOnFocus(Me.txtCodigoProducto, True)
        Me.txtCodigoProducto.Location = New System.Drawing.Point(4, 26)
        Me.txtCodigoProducto.Name = "txtCodigoProducto"
        Me.txtCodigoProducto.Size = New System.Drawing.Size(120, 22)
        Me.txtCodigoProducto.TabIndex = 7
        '
        'chbCodigoProducto
        '
        '
        '
        '
        Me.chbCodigoProducto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCodigoProducto.ForeColor = System.Drawing.Color.Black
        Me.chbCodigoProducto.Location = New System.Drawing.Point(4, 4)
        Me.chbCodigoProducto.Name = "chbCodigoProducto"
        Me.chbCodigoProducto.Size = New System.Drawing.Size(120, 23)
        Me.chbCodigoProducto.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbCodigoProducto.TabIndex = 6
        Me.chbCodigoProducto.Text = "Código producto"
        '
        'chbMaximo
        '
        Me.chbMaximo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbMaximo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbMaximo.ForeColor = System.Drawing.Color.Black
        Me.chbMaximo.Location = New System.Drawing.Point(674, 4)
        Me.chbMaximo.Name = "chbMaximo"
        Me.chbMaximo.Size = New System.Drawing.Size(101, 23)
        Me.chbMaximo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbMaximo.TabIndex = 4
        Me.chbMaximo.Text = "Precio máximo"
        '
        'chbMinimo
        '
        Me.chbMinimo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chbMinimo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbMinimo.ForeColor = System.Drawing.Color.Black
        Me.chbMinimo.Location = New System.Drawing.Point(503, 4)
        Me.chbMinimo.Name = "chbMinimo"
        Me.chbMinimo.Size = New System.Drawing.Size(105, 23)
        Me.chbMinimo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbMinimo.TabIndex = 4
    End Sub

End Class
End Namespace
