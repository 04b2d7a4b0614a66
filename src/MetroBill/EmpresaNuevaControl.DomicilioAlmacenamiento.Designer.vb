Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart3()
        '
        'txtReferenciaSuc
        '
        Me.txtReferenciaSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtReferenciaSuc.Border.Class = "TextBoxBorder"
        Me.txtReferenciaSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReferenciaSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType (0, Byte))
        Me.txtReferenciaSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtReferenciaSuc, True)
        Me.txtReferenciaSuc.Location = New System.Drawing.Point(93, 75)
        Me.txtReferenciaSuc.MaxLength = 255
        Me.txtReferenciaSuc.Name = "txtReferenciaSuc"
        Me.txtReferenciaSuc.Size = New System.Drawing.Size(406, 23)
        Me.txtReferenciaSuc.TabIndex = 9
        '
        'LabelX44
        '
        '
        '
        '
        Me.LabelX44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType (0, Byte))
        Me.LabelX44.Location = New System.Drawing.Point(15, 104)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(72, 23)
        Me.LabelX44.TabIndex = 26
        Me.LabelX44.Text = "*C.P:"
        Me.LabelX44.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNoExtSuc
        '
        Me.txtNoExtSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoExtSuc.Border.Class = "TextBoxBorder"
        Me.txtNoExtSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoExtSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType (0, Byte))
        Me.txtNoExtSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNoExtSuc, True)
        Me.txtNoExtSuc.Location = New System.Drawing.Point(93, 46)
        Me.txtNoExtSuc.MaxLength = 255
        Me.txtNoExtSuc.Name = "txtNoExtSuc"
        Me.txtNoExtSuc.Size = New System.Drawing.Size(60, 23)
        Me.txtNoExtSuc.TabIndex = 6
        '
        'txtCPSuc
        '
        Me.txtCPSuc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCPSuc.Border.Class = "TextBoxBorder"
        Me.txtCPSuc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCPSuc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType (0, Byte))
        Me.txtCPSuc.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCPSuc, True)
        Me.txtCPSuc.Location = New System.Drawing.Point(93, 104)
        Me.txtCPSuc.MaxLength = 5
        Me.txtCPSuc.Name = "txtCPSuc"
        Me.txtCPSuc.Size = New System.Drawing.Size(60, 23)
        Me.txtCPSuc.TabIndex = 10
        '
        'stiDireccionSuc
        '
        Me.stiDireccionSuc.AttachedControl = Me.tabSucDireccion
        Me.stiDireccionSuc.GlobalItem = False
        Me.stiDireccionSuc.Name = "stiDireccionSuc"
        Me.stiDireccionSuc.Text = "Dirección"
        '
        'rbpDomicilio
        '
        Me.rbpDomicilio.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rbpDomicilio.Controls.Add(Me.pexDomicilio)
        Me.rbpDomicilio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpDomicilio.Location = New System.Drawing.Point(0, 25)
        Me.rbpDomicilio.Name = "rbpDomicilio"
        Me.rbpDomicilio.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpDomicilio.Size = New System.Drawing.Size(550, 367)
        '
        '
        '
        Me.rbpDomicilio.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpDomicilio.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpDomicilio.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpDomicilio.TabIndex = 0
        Me.rbpDomicilio.Visible = False
        '
        'pexDomicilio
        '
        Me.pexDomicilio.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexDomicilio.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.pexDomicilio.Controls.Add(Me.cbxLocalidad)
        Me.pexDomicilio.Controls.Add(Me.cbxColonia)
        Me.pexDomicilio.Controls.Add(Me.cbxMunicipio)
        Me.pexDomicilio.Controls.Add(Me.cbxEstado)
        Me.pexDomicilio.Controls.Add(Me.txtPais)
        Me.pexDomicilio.Controls.Add(Me.txtReferencia)
        Me.pexDomicilio.Controls.Add(Me.txtCP)
        Me.pexDomicilio.Controls.Add(Me.txtNoInt)
        Me.pexDomicilio.Controls.Add(Me.txtNoExt)
        Me.pexDomicilio.Controls.Add(Me.txtCalle)
        Me.pexDomicilio.Controls.Add(Me.lblLocalidad)
        Me.pexDomicilio.Controls.Add(Me.lblColonia)
        Me.pexDomicilio.Controls.Add(Me.lblMunicipio)
        Me.pexDomicilio.Controls.Add(Me.lblEstado)
        Me.pexDomicilio.Controls.Add(Me.lblPais)
        Me.pexDomicilio.Controls.Add(Me.lblReferencia)
        Me.pexDomicilio.Controls.Add(Me.lblCP)
        Me.pexDomicilio.Controls.Add(Me.lblNoInterior)
        Me.pexDomicilio.Controls.Add(Me.lblNoExterior)
        Me.pexDomicilio.Controls.Add(Me.lblCalle)
        Me.pexDomicilio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexDomicilio.Location = New System.Drawing.Point(3, 0)
        Me.pexDomicilio.Name = "pexDomicilio"
        Me.pexDomicilio.Size = New System.Drawing.Size(544, 364)
        '
        '
        '
        Me.pexDomicilio.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexDomicilio.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexDomicilio.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexDomicilio.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexDomicilio.Style.GradientAngle = 90
        Me.pexDomicilio.TabIndex = 21
        '
        'cbxLocalidad
        '
        Me.cbxLocalidad.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxLocalidad.DisplayMember = "Text"
        Me.cbxLocalidad.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxLocalidad.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxLocalidad, True)
        Me.cbxLocalidad.ItemHeight = 16
        Me.cbxLocalidad.Location = New System.Drawing.Point(121, 293)
        Me.cbxLocalidad.MaxLength = 45
        Me.cbxLocalidad.Name = "cbxLocalidad"
        Me.cbxLocalidad.Size = New System.Drawing.Size(401, 22)
        Me.cbxLocalidad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxLocalidad.TabIndex = 20
        '
        'cbxColonia
        '
        Me.cbxColonia.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxColonia.DisplayMember = "Text"
        Me.cbxColonia.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxColonia.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxColonia, True)
        Me.cbxColonia.ItemHeight = 16
        Me.cbxColonia.Location = New System.Drawing.Point(121, 264)
        Me.cbxColonia.MaxLength = 65
        Me.cbxColonia.Name = "cbxColonia"
        Me.cbxColonia.Size = New System.Drawing.Size(401, 22)
        Me.cbxColonia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxColonia.TabIndex = 18
        '
        'cbxMunicipio
        '
        Me.cbxMunicipio.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxMunicipio.DisplayMember = "Text"
        Me.cbxMunicipio.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMunicipio.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxMunicipio, True)
        Me.cbxMunicipio.ItemHeight = 16
        Me.cbxMunicipio.Location = New System.Drawing.Point(121, 235)
        Me.cbxMunicipio.MaxLength = 55
        Me.cbxMunicipio.Name = "cbxMunicipio"
        Me.cbxMunicipio.Size = New System.Drawing.Size(401, 22)
        Me.cbxMunicipio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxMunicipio.TabIndex = 16
        '
        'cbxEstado
        '
        Me.cbxEstado.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEstado.DisplayMember = "Text"
        Me.cbxEstado.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEstado.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cbxEstado, True)
        Me.cbxEstado.ItemHeight = 16
        Me.cbxEstado.Location = New System.Drawing.Point(121, 206)
        Me.cbxEstado.MaxLength = 35
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.Size = New System.Drawing.Size(401, 22)
        Me.cbxEstado.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEstado.TabIndex = 14
        '
        'txtPais
        '
        Me.txtPais.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPais.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtPais.Border.Class = "TextBoxBorder"
        Me.txtPais.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPais.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPais, True)
        Me.txtPais.Location = New System.Drawing.Point(121, 177)
        Me.txtPais.MaxLength = 25
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(145, 22)
        Me.txtPais.TabIndex = 12
        Me.txtPais.Text = "México"
        '
        'txtReferencia
        '
        Me.txtReferencia.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtReferencia.Border.Class = "TextBoxBorder"
        Me.txtReferencia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReferencia.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtReferencia, True)
        Me.txtReferencia.Location = New System.Drawing.Point(121, 148)
        Me.txtReferencia.MaxLength = 50
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(401, 22)
        Me.txtReferencia.TabIndex = 10
        '
        'txtCP
        '
        Me.txtCP.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCP.Border.Class = "TextBoxBorder"
        Me.txtCP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCP.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCP, True)
        Me.txtCP.Location = New System.Drawing.Point(121, 119)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(145, 22)
        Me.txtCP.TabIndex = 7
        '
        'txtNoInt
        '
        Me.txtNoInt.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoInt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoInt.Border.Class = "TextBoxBorder"
        Me.txtNoInt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoInt.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNoInt, True)
        Me.txtNoInt.Location = New System.Drawing.Point(121, 90)
        Me.txtNoInt.MaxLength = 50
        Me.txtNoInt.Name = "txtNoInt"
        Me.txtNoInt.Size = New System.Drawing.Size(145, 22)
        Me.txtNoInt.TabIndex = 6
        '
        'txtNoExt
        '
        Me.txtNoExt.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoExt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoExt.Border.Class = "TextBoxBorder"
        Me.txtNoExt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoExt.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNoExt, True)
        Me.txtNoExt.Location = New System.Drawing.Point(121, 61)
        Me.txtNoExt.MaxLength = 50
        Me.txtNoExt.Name = "txtNoExt"
        Me.txtNoExt.Size = New System.Drawing.Size(145, 22)
        Me.txtNoExt.TabIndex = 4
        '
        'txtCalle
        '
        Me.txtCalle.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCalle.Border.Class = "TextBoxBorder"
        Me.txtCalle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCalle.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCalle, True)
        Me.txtCalle.Location = New System.Drawing.Point(121, 32)
        Me.txtCalle.MaxLength = 100
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(401, 22)
        Me.txtCalle.TabIndex = 2
        '
        'lblLocalidad
        '
        Me.lblLocalidad.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblLocalidad.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblLocalidad.ImageTextSpacing = 0
        Me.lblLocalidad.Location = New System.Drawing.Point(5, 293)
        Me.lblLocalidad.Name = "lblLocalidad"
        Me.lblLocalidad.Size = New System.Drawing.Size(111, 23)
        Me.lblLocalidad.TabIndex = 19
        Me.lblLocalidad.Text = "Localidad:"
        Me.lblLocalidad.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblColonia
        '
        Me.lblColonia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblColonia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblColonia.ImageTextSpacing = 0
        Me.lblColonia.Location = New System.Drawing.Point(5, 264)
        Me.lblColonia.Name = "lblColonia"
        Me.lblColonia.Size = New System.Drawing.Size(111, 23)
        Me.lblColonia.TabIndex = 17
        Me.lblColonia.Text = "Colonia:"
        Me.lblColonia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblMunicipio
        '
        Me.lblMunicipio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblMunicipio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMunicipio.ImageTextSpacing = 0
        Me.lblMunicipio.Location = New System.Drawing.Point(5, 235)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(111, 23)
        Me.lblMunicipio.TabIndex = 15
        Me.lblMunicipio.Text = "*Municipio:"
        Me.lblMunicipio.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblEstado
        '
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblEstado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblEstado.ImageTextSpacing = 0
        Me.lblEstado.Location = New System.Drawing.Point(5, 206)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(111, 23)
        Me.lblEstado.TabIndex = 13
        Me.lblEstado.Text = "*Estado:"
        Me.lblEstado.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblPais
        '
        Me.lblPais.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblPais.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPais.ImageTextSpacing = 0
        Me.lblPais.Location = New System.Drawing.Point(5, 177)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(111, 23)
        Me.lblPais.TabIndex = 11
        Me.lblPais.Text = "*País:"
        Me.lblPais.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblReferencia
        '
        Me.lblReferencia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblReferencia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblReferencia.ImageTextSpacing = 0
        Me.lblReferencia.Location = New System.Drawing.Point(5, 148)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(111, 23)
        Me.lblReferencia.TabIndex = 9
        Me.lblReferencia.Text = "Referencia:"
        Me.lblReferencia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblCP
        '
        Me.lblCP.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCP.ImageTextSpacing = 0
        Me.lblCP.Location = New System.Drawing.Point(5, 119)
        Me.lblCP.Name = "lblCP"
        Me.lblCP.Size = New System.Drawing.Size(111, 23)
        Me.lblCP.TabIndex = 7
        Me.lblCP.Text = "*Código Postal:"
        Me.lblCP.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNoInterior
        '
        Me.lblNoInterior.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblNoInterior.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNoInterior.ImageTextSpacing = 0
        Me.lblNoInterior.Location = New System.Drawing.Point(5, 90)
        Me.lblNoInterior.Name = "lblNoInterior"
        Me.lblNoInterior.Size = New System.Drawing.Size(111, 23)
        Me.lblNoInterior.TabIndex = 5
        Me.lblNoInterior.Text = "No. Interior:"
        Me.lblNoInterior.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNoExterior
        '
        Me.lblNoExterior.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblNoExterior.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNoExterior.ImageTextSpacing = 0
        Me.lblNoExterior.Location = New System.Drawing.Point(5, 61)
        Me.lblNoExterior.Name = "lblNoExterior"
        Me.lblNoExterior.Size = New System.Drawing.Size(111, 23)
        Me.lblNoExterior.TabIndex = 3
        Me.lblNoExterior.Text = "No. Exterior:"
        Me.lblNoExterior.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblCalle
        '
        Me.lblCalle.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCalle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCalle.ImageTextSpacing = 0
        Me.lblCalle.Location = New System.Drawing.Point(5, 29)
        Me.lblCalle.Name = "lblCalle"
        Me.lblCalle.Size = New System.Drawing.Size(111, 23)
        Me.lblCalle.TabIndex = 0
        Me.lblCalle.Tag = "1"
        Me.lblCalle.Text = "*Calle:"
        Me.lblCalle.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'rbpAlmacenamiento
        '
        Me.rbpAlmacenamiento.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rbpAlmacenamiento.Controls.Add(Me.pexAlmacenamiento)
        Me.rbpAlmacenamiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpAlmacenamiento.Location = New System.Drawing.Point(0, 26)
        Me.rbpAlmacenamiento.Name = "rbpAlmacenamiento"
        Me.rbpAlmacenamiento.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpAlmacenamiento.Size = New System.Drawing.Size(550, 366)
        '
        '
        '
        Me.rbpAlmacenamiento.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpAlmacenamiento.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpAlmacenamiento.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpAlmacenamiento.TabIndex = 6
        Me.rbpAlmacenamiento.Visible = False
        '
        'pexAlmacenamiento
        '
        Me.pexAlmacenamiento.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexAlmacenamiento.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.pexAlmacenamiento.Controls.Add(Me.GroupBox2)
        Me.pexAlmacenamiento.Controls.Add(Me.GroupBox1)
        Me.pexAlmacenamiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexAlmacenamiento.Location = New System.Drawing.Point(3, 0)
        Me.pexAlmacenamiento.Name = "pexAlmacenamiento"
        Me.pexAlmacenamiento.Size = New System.Drawing.Size(544, 363)
        '
        '
        '
        Me.pexAlmacenamiento.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexAlmacenamiento.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexAlmacenamiento.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexAlmacenamiento.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexAlmacenamiento.Style.GradientAngle = 90
        Me.pexAlmacenamiento.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType ((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.chbLogo)
        Me.GroupBox2.Controls.Add(Me.pibLogo)
        Me.GroupBox2.Controls.Add(Me.btnLogo)
        Me.GroupBox2.Controls.Add(Me.txtArchivoLogo)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(523, 196)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Logotipo empresa"
        '
        'chbLogo
        '
        '
        '
        '
        Me.chbLogo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbLogo.Location = New System.Drawing.Point(7, 26)
        Me.chbLogo.Name = "chbLogo"
        Me.chbLogo.Size = New System.Drawing.Size(114, 23)
        Me.chbLogo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbLogo.TabIndex = 7
        Me.chbLogo.Text = "  Archivo logo:"
        '
        'pibLogo
        '
        Me.pibLogo.Anchor = CType ((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pibLogo.Location = New System.Drawing.Point(153, 54)
        Me.pibLogo.Name = "pibLogo"
        Me.pibLogo.Size = New System.Drawing.Size(218, 136)
        Me.pibLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pibLogo.TabIndex = 36
        Me.pibLogo.TabStop = False
        '
        'btnLogo
        '
        Me.btnLogo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLogo.Anchor = CType ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnLogo, True)
        Me.btnLogo.Location = New System.Drawing.Point(484, 26)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(31, 23)
        Me.btnLogo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnLogo.TabIndex = 9
        Me.btnLogo.Text = "..."
        Me.btnLogo.Tooltip = "Buscar imágen del logotipo"
        '
        'txtArchivoLogo
        '
        Me.txtArchivoLogo.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtArchivoLogo.Border.Class = "TextBoxBorder"
        Me.txtArchivoLogo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoLogo.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtArchivoLogo, True)
        Me.txtArchivoLogo.Location = New System.Drawing.Point(122, 26)
        Me.txtArchivoLogo.Name = "txtArchivoLogo"
        Me.txtArchivoLogo.ReadOnly = True
        Me.txtArchivoLogo.Size = New System.Drawing.Size(356, 22)
        Me.txtArchivoLogo.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnEPagos)
        Me.GroupBox1.Controls.Add(Me.txtCarpetaPagos)
        Me.GroupBox1.Controls.Add(Me.lblCarpetaPagos)
        Me.GroupBox1.Controls.Add(Me.btnEPDF)
        Me.GroupBox1.Controls.Add(Me.txtCarpetaPDF)
        Me.GroupBox1.Controls.Add(Me.lblCarpetaPDF)
        Me.GroupBox1.Controls.Add(Me.btnEXML)
        Me.GroupBox1.Controls.Add(Me.txtCarpetaXML)
        Me.GroupBox1.Controls.Add(Me.lblCarpetaXML)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(523, 139)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Almacenamiento de archivos"
        '
        'btnEPagos
        '
        Me.btnEPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEPagos.Anchor = CType ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnEPagos, True)
        Me.btnEPagos.Location = New System.Drawing.Point(483, 85)
        Me.btnEPagos.Name = "btnEPagos"
        Me.btnEPagos.Size = New System.Drawing.Size(31, 23)
        Me.btnEPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnEPagos.TabIndex = 6
        Me.btnEPagos.Text = "..."
        Me.btnEPagos.Tooltip = "Seleccionar carpeta de Pagos"
        '
        'txtCarpetaPagos
        '
        Me.txtCarpetaPagos.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaPagos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCarpetaPagos.Border.Class = "TextBoxBorder"
        Me.txtCarpetaPagos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaPagos.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCarpetaPagos, True)
        Me.txtCarpetaPagos.Location = New System.Drawing.Point(122, 85)
        Me.txtCarpetaPagos.Name = "txtCarpetaPagos"
        Me.txtCarpetaPagos.ReadOnly = True
        Me.txtCarpetaPagos.Size = New System.Drawing.Size(355, 22)
        Me.txtCarpetaPagos.TabIndex = 5
        '
        'lblCarpetaPagos
        '
        Me.lblCarpetaPagos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCarpetaPagos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCarpetaPagos.ImageTextSpacing = 0
        Me.lblCarpetaPagos.Location = New System.Drawing.Point(7, 85)
        Me.lblCarpetaPagos.Name = "lblCarpetaPagos"
        Me.lblCarpetaPagos.Size = New System.Drawing.Size(110, 23)
        Me.lblCarpetaPagos.TabIndex = 36
        Me.lblCarpetaPagos.Text = "Carpeta Pagos:"
        Me.lblCarpetaPagos.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnEPDF
        '
        Me.btnEPDF.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEPDF.Anchor = CType ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEPDF.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnEPDF, True)
        Me.btnEPDF.Location = New System.Drawing.Point(483, 57)
        Me.btnEPDF.Name = "btnEPDF"
        Me.btnEPDF.Size = New System.Drawing.Size(31, 23)
        Me.btnEPDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnEPDF.TabIndex = 4
        Me.btnEPDF.Text = "..."
        Me.btnEPDF.Tooltip = "Seleccionar carpeta de PDFs"
        '
        'txtCarpetaPDF
        '
        Me.txtCarpetaPDF.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCarpetaPDF.Border.Class = "TextBoxBorder"
        Me.txtCarpetaPDF.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaPDF.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCarpetaPDF, True)
        Me.txtCarpetaPDF.Location = New System.Drawing.Point(122, 57)
        Me.txtCarpetaPDF.Name = "txtCarpetaPDF"
        Me.txtCarpetaPDF.ReadOnly = True
        Me.txtCarpetaPDF.Size = New System.Drawing.Size(355, 22)
        Me.txtCarpetaPDF.TabIndex = 3
        '
        'lblCarpetaPDF
        '
        Me.lblCarpetaPDF.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCarpetaPDF.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCarpetaPDF.ImageTextSpacing = 0
        Me.lblCarpetaPDF.Location = New System.Drawing.Point(7, 57)
        Me.lblCarpetaPDF.Name = "lblCarpetaPDF"
        Me.lblCarpetaPDF.Size = New System.Drawing.Size(110, 23)
        Me.lblCarpetaPDF.TabIndex = 30
        Me.lblCarpetaPDF.Text = "*Carpeta PDF:"
        Me.lblCarpetaPDF.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnEXML
        '
        Me.btnEXML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEXML.Anchor = CType ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEXML.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnEXML, True)
        Me.btnEXML.Location = New System.Drawing.Point(483, 29)
        Me.btnEXML.Name = "btnEXML"
        Me.btnEXML.Size = New System.Drawing.Size(31, 23)
        Me.btnEXML.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnEXML.TabIndex = 2
        Me.btnEXML.Text = "..."
        Me.btnEXML.Tooltip = "Seleccionar carpeta de XMLs"
        '
        'txtCarpetaXML
        '
        Me.txtCarpetaXML.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCarpetaXML.Border.Class = "TextBoxBorder"
        Me.txtCarpetaXML.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaXML.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCarpetaXML, True)
        Me.txtCarpetaXML.Location = New System.Drawing.Point(122, 29)
        Me.txtCarpetaXML.Name = "txtCarpetaXML"
        Me.txtCarpetaXML.ReadOnly = True
        Me.txtCarpetaXML.Size = New System.Drawing.Size(355, 22)
        Me.txtCarpetaXML.TabIndex = 1
        '
        'lblCarpetaXML
        '
        Me.lblCarpetaXML.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCarpetaXML.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCarpetaXML.ImageTextSpacing = 0
        Me.lblCarpetaXML.Location = New System.Drawing.Point(7, 29)
        Me.lblCarpetaXML.Name = "lblCarpetaXML"
        Me.lblCarpetaXML.Size = New System.Drawing.Size(110, 23)
        Me.lblCarpetaXML.TabIndex = 27
        Me.lblCarpetaXML.Text = "*Carpeta XML:"
        Me.lblCarpetaXML.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'rbpCertificados
        '
        Me.rbpCertificados.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rbpCertificados.Controls.Add(Me.pexCertificados)
        Me.rbpCertificados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpCertificados.Location = New System.Drawing.Point(0, 25)
        Me.rbpCertificados.Name = "rbpCertificados"
        Me.rbpCertificados.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpCertificados.Size = New System.Drawing.Size(550, 367)
        '
        '
        '
        Me.rbpCertificados.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpCertificados.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rbpCertificados.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpCertificados.TabIndex = 2
        Me.rbpCertificados.Visible = False
        '
        'pexCertificados
        '
        Me.pexCertificados.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexCertificados.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.pexCertificados.Controls.Add(Me.GroupBox4)
        Me.pexCertificados.Controls.Add(Me.GroupBox3)
        Me.pexCertificados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexCertificados.Location = New System.Drawing.Point(3, 0)
        Me.pexCertificados.Name = "pexCertificados"
        Me.pexCertificados.Size = New System.Drawing.Size(544, 364)
        '
        '
        '
        Me.pexCertificados.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexCertificados.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexCertificados.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexCertificados.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexCertificados.Style.GradientAngle = 90
        Me.pexCertificados.TabIndex = 30
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.lblResultadoAutenticacion)
        Me.GroupBox4.Controls.Add(Me.btnELlave)
        Me.GroupBox4.Controls.Add(Me.txtArchivoLlavePrivada)
        Me.GroupBox4.Controls.Add(Me.lblLlavePrivada)
        Me.GroupBox4.Controls.Add(Me.txtConfirmar)
        Me.GroupBox4.Controls.Add(Me.txtContrasena)
        Me.GroupBox4.Controls.Add(Me.LabelX7)
        Me.GroupBox4.Controls.Add(Me.lblContrasena)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 171)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(523, 176)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Llave privada"
        '
        'lblResultadoAutenticacion
        '
        Me.lblResultadoAutenticacion.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultadoAutenticacion.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblResultadoAutenticacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblResultadoAutenticacion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType (0, Byte))
        Me.lblResultadoAutenticacion.Location = New System.Drawing.Point(22, 119)
        Me.lblResultadoAutenticacion.Name = "lblResultadoAutenticacion"
        Me.lblResultadoAutenticacion.Size = New System.Drawing.Size(492, 23)
        Me.lblResultadoAutenticacion.TabIndex = 27
        Me.lblResultadoAutenticacion.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'btnELlave
        '
        Me.btnELlave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnELlave.Anchor = CType ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnELlave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnELlave, True)
        Me.btnELlave.Location = New System.Drawing.Point(483, 26)
        Me.btnELlave.Name = "btnELlave"
        Me.btnELlave.Size = New System.Drawing.Size(31, 23)
        Me.btnELlave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnELlave.TabIndex = 8
        Me.btnELlave.Text = "..."
        Me.btnELlave.Tooltip = "Buscar archivo de llave privada"
        '
        'txtArchivoLlavePrivada
        '
        Me.txtArchivoLlavePrivada.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoLlavePrivada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtArchivoLlavePrivada.Border.Class = "TextBoxBorder"
        Me.txtArchivoLlavePrivada.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoLlavePrivada.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtArchivoLlavePrivada, True)
        Me.txtArchivoLlavePrivada.Location = New System.Drawing.Point(134, 27)
        Me.txtArchivoLlavePrivada.Name = "txtArchivoLlavePrivada"
        Me.txtArchivoLlavePrivada.ReadOnly = True
        Me.txtArchivoLlavePrivada.Size = New System.Drawing.Size(345, 22)
        Me.txtArchivoLlavePrivada.TabIndex = 7
        '
        'lblLlavePrivada
        '
        Me.lblLlavePrivada.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblLlavePrivada.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblLlavePrivada.ImageTextSpacing = 0
        Me.lblLlavePrivada.Location = New System.Drawing.Point(7, 27)
        Me.lblLlavePrivada.Name = "lblLlavePrivada"
        Me.lblLlavePrivada.Size = New System.Drawing.Size(123, 23)
        Me.lblLlavePrivada.TabIndex = 11
        Me.lblLlavePrivada.Text = "*Llave privada:"
        Me.lblLlavePrivada.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtConfirmar
        '
        Me.txtConfirmar.Anchor = CType (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConfirmar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    End Sub

End Class
End Namespace
