Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmpresaNuevaControl))
        '
        'txtConfirmar
        '
        '
        '
        '
        Me.txtConfirmar.Border.Class = "TextBoxBorder"
        Me.txtConfirmar.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtConfirmar.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtConfirmar, True)
        Me.txtConfirmar.Location = New System.Drawing.Point(134, 83)
        Me.txtConfirmar.Name = "txtConfirmar"
        Me.txtConfirmar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmar.Size = New System.Drawing.Size(176, 22)
        Me.txtConfirmar.TabIndex = 10
        '
        'txtContrasena
        '
        Me.txtContrasena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasena.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtContrasena.Border.Class = "TextBoxBorder"
        Me.txtContrasena.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasena.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtContrasena, True)
        Me.txtContrasena.Location = New System.Drawing.Point(134, 55)
        Me.txtContrasena.Name = "txtContrasena"
        Me.txtContrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasena.Size = New System.Drawing.Size(176, 22)
        Me.txtContrasena.TabIndex = 9
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(7, 83)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(123, 23)
        Me.LabelX7.TabIndex = 16
        Me.LabelX7.Text = "Confirmar:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblContrasena
        '
        Me.lblContrasena.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblContrasena.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblContrasena.ImageTextSpacing = 0
        Me.lblContrasena.Location = New System.Drawing.Point(7, 55)
        Me.lblContrasena.Name = "lblContrasena"
        Me.lblContrasena.Size = New System.Drawing.Size(123, 23)
        Me.lblContrasena.TabIndex = 14
        Me.lblContrasena.Text = "Contraseña:"
        Me.lblContrasena.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.lblTipoSello)
        Me.GroupBox3.Controls.Add(Me.txtRFCCertidicado)
        Me.GroupBox3.Controls.Add(Me.LabelX31)
        Me.GroupBox3.Controls.Add(Me.btnECertificado)
        Me.GroupBox3.Controls.Add(Me.txtHasta)
        Me.GroupBox3.Controls.Add(Me.txtDesde)
        Me.GroupBox3.Controls.Add(Me.txtNoCertificado)
        Me.GroupBox3.Controls.Add(Me.txtArchivoCertificado)
        Me.GroupBox3.Controls.Add(Me.LabelX5)
        Me.GroupBox3.Controls.Add(Me.LabelX4)
        Me.GroupBox3.Controls.Add(Me.LabelX3)
        Me.GroupBox3.Controls.Add(Me.lblCertificado)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(523, 156)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Certificado"
        '
        'lblTipoSello
        '
        Me.lblTipoSello.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblTipoSello.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTipoSello.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoSello.ForeColor = System.Drawing.Color.Black
        Me.lblTipoSello.Location = New System.Drawing.Point(272, 110)
        Me.lblTipoSello.Name = "lblTipoSello"
        Me.lblTipoSello.Size = New System.Drawing.Size(242, 22)
        Me.lblTipoSello.TabIndex = 13
        Me.lblTipoSello.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtRFCCertidicado
        '
        Me.txtRFCCertidicado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRFCCertidicado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFCCertidicado.Border.Class = "TextBoxBorder"
        Me.txtRFCCertidicado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCCertidicado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCCertidicado.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRFCCertidicado, True)
        Me.txtRFCCertidicado.Location = New System.Drawing.Point(344, 82)
        Me.txtRFCCertidicado.MaxLength = 13
        Me.txtRFCCertidicado.Name = "txtRFCCertidicado"
        Me.txtRFCCertidicado.ReadOnly = True
        Me.txtRFCCertidicado.Size = New System.Drawing.Size(135, 22)
        Me.txtRFCCertidicado.TabIndex = 5
        '
        'LabelX31
        '
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Location = New System.Drawing.Point(278, 82)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(62, 23)
        Me.LabelX31.TabIndex = 11
        Me.LabelX31.Text = "RFC:"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnECertificado
        '
        Me.btnECertificado.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnECertificado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnECertificado.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnECertificado, True)
        Me.btnECertificado.Location = New System.Drawing.Point(483, 26)
        Me.btnECertificado.Name = "btnECertificado"
        Me.btnECertificado.Size = New System.Drawing.Size(31, 23)
        Me.btnECertificado.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnECertificado.TabIndex = 2
        Me.btnECertificado.Text = "..."
        Me.btnECertificado.Tooltip = "Buscar archivo de certificado"
        '
        'txtHasta
        '
        Me.txtHasta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtHasta.Border.Class = "TextBoxBorder"
        Me.txtHasta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHasta.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtHasta, True)
        Me.txtHasta.Location = New System.Drawing.Point(132, 110)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.ReadOnly = True
        Me.txtHasta.Size = New System.Drawing.Size(140, 22)
        Me.txtHasta.TabIndex = 6
        '
        'txtDesde
        '
        Me.txtDesde.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDesde.Border.Class = "TextBoxBorder"
        Me.txtDesde.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDesde.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtDesde, True)
        Me.txtDesde.Location = New System.Drawing.Point(132, 82)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.ReadOnly = True
        Me.txtDesde.Size = New System.Drawing.Size(140, 22)
        Me.txtDesde.TabIndex = 4
        '
        'txtNoCertificado
        '
        Me.txtNoCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoCertificado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoCertificado.Border.Class = "TextBoxBorder"
        Me.txtNoCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoCertificado.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNoCertificado, True)
        Me.txtNoCertificado.Location = New System.Drawing.Point(132, 54)
        Me.txtNoCertificado.Name = "txtNoCertificado"
        Me.txtNoCertificado.ReadOnly = True
        Me.txtNoCertificado.Size = New System.Drawing.Size(347, 22)
        Me.txtNoCertificado.TabIndex = 3
        '
        'txtArchivoCertificado
        '
        Me.txtArchivoCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoCertificado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtArchivoCertificado.Border.Class = "TextBoxBorder"
        Me.txtArchivoCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoCertificado.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtArchivoCertificado, True)
        Me.txtArchivoCertificado.Location = New System.Drawing.Point(132, 26)
        Me.txtArchivoCertificado.Name = "txtArchivoCertificado"
        Me.txtArchivoCertificado.ReadOnly = True
        Me.txtArchivoCertificado.Size = New System.Drawing.Size(347, 22)
        Me.txtArchivoCertificado.TabIndex = 1
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(7, 110)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(123, 23)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "Válido hasta:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(7, 82)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(123, 23)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "Válido desde:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(7, 54)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(123, 23)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "Número de serie:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblCertificado
        '
        Me.lblCertificado.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblCertificado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCertificado.ImageTextSpacing = 0
        Me.lblCertificado.Location = New System.Drawing.Point(7, 26)
        Me.lblCertificado.Name = "lblCertificado"
        Me.lblCertificado.Size = New System.Drawing.Size(123, 23)
        Me.lblCertificado.TabIndex = 0
        Me.lblCertificado.Text = "*Archivo certificado:"
        Me.lblCertificado.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'rbpPagare
        '
        Me.rbpPagare.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.rbpPagare.Controls.Add(Me.pexPagare)
        Me.rbpPagare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpPagare.Location = New System.Drawing.Point(0, 25)
        Me.rbpPagare.Name = "rbpPagare"
        Me.rbpPagare.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpPagare.Size = New System.Drawing.Size(550, 367)
        Me.rbpPagare.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpPagare.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpPagare.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpPagare.TabIndex = 5
        Me.rbpPagare.Visible = False
        '
        'pexPagare
        '
        Me.pexPagare.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexPagare.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pexPagare.Controls.Add(Me.txtPagare)
        Me.pexPagare.Controls.Add(Me.LabelX49)
        Me.pexPagare.Controls.Add(Me.LabelX48)
        Me.pexPagare.Controls.Add(Me.LabelX52)
        Me.pexPagare.Controls.Add(Me.LabelX51)
        Me.pexPagare.Controls.Add(Me.LabelX50)
        Me.pexPagare.Controls.Add(Me.LabelX53)
        Me.pexPagare.Controls.Add(Me.LabelX47)
        Me.pexPagare.Controls.Add(Me.LabelX46)
        Me.pexPagare.Controls.Add(Me.lblPagare)
        Me.pexPagare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexPagare.Location = New System.Drawing.Point(3, 0)
        Me.pexPagare.Name = "pexPagare"
        Me.pexPagare.Size = New System.Drawing.Size(544, 364)
        Me.pexPagare.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexPagare.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexPagare.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexPagare.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexPagare.Style.GradientAngle = 90
        Me.pexPagare.TabIndex = 9
        '
        'txtPagare
        '
        Me.txtPagare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                                      Or System.Windows.Forms.AnchorStyles.Left) _
                                     Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPagare, True)
        Me.txtPagare.Location = New System.Drawing.Point(33, 48)
        Me.txtPagare.Name = "txtPagare"
        Me.txtPagare.Size = New System.Drawing.Size(480, 201)
        Me.txtPagare.TabIndex = 8
        Me.txtPagare.Text = ""
        '
        'LabelX49
        '
        Me.LabelX49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX49.AutoSize = True
        '
        '
        '
        Me.LabelX49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX49.Location = New System.Drawing.Point(137, 334)
        Me.LabelX49.Name = "LabelX49"
        Me.LabelX49.Size = New System.Drawing.Size(115, 17)
        Me.LabelX49.TabIndex = 7
        Me.LabelX49.Tag = "137, 336"
        Me.LabelX49.Text = "[LUGAR EXPEDICION]"
        '
        'LabelX48
        '
        Me.LabelX48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX48.AutoSize = True
        '
        '
        '
        Me.LabelX48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX48.Location = New System.Drawing.Point(19, 334)
        Me.LabelX48.Name = "LabelX48"
        Me.LabelX48.Size = New System.Drawing.Size(113, 17)
        Me.LabelX48.TabIndex = 7
        Me.LabelX48.Tag = "19, 336"
        Me.LabelX48.Text = "[FECHA EXPEDICION]"
        '
        'LabelX52
        '
        Me.LabelX52.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX52.AutoSize = True
        '
        '
        '
        Me.LabelX52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX52.Location = New System.Drawing.Point(342, 312)
        Me.LabelX52.Name = "LabelX52"
        Me.LabelX52.Size = New System.Drawing.Size(65, 17)
        Me.LabelX52.TabIndex = 7
        Me.LabelX52.Tag = "342, 314"
        Me.LabelX52.Text = "[RECEPTOR]"
        '
        'LabelX51
        '
        Me.LabelX51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX51.AutoSize = True
        '
        '
        '
        Me.LabelX51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX51.Location = New System.Drawing.Point(286, 312)
        Me.LabelX51.Name = "LabelX51"
        Me.LabelX51.Size = New System.Drawing.Size(52, 17)
        Me.LabelX51.TabIndex = 7
        Me.LabelX51.Tag = "286, 314"
        Me.LabelX51.Text = "[EMISOR]"
        '
        'LabelX50
        '
        Me.LabelX50.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX50.AutoSize = True
        '
        '
        '
        Me.LabelX50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX50.Location = New System.Drawing.Point(209, 312)
        Me.LabelX50.Name = "LabelX50"
        Me.LabelX50.Size = New System.Drawing.Size(75, 17)
        Me.LabelX50.TabIndex = 7
        Me.LabelX50.Tag = "209, 314"
        Me.LabelX50.Text = "[DESCUENTO]"
        '
        'LabelX53
        '
        Me.LabelX53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX53.AutoSize = True
        '
        '
        '
        Me.LabelX53.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX53.Location = New System.Drawing.Point(123, 312)
        Me.LabelX53.Name = "LabelX53"
        Me.LabelX53.Size = New System.Drawing.Size(81, 17)
        Me.LabelX53.TabIndex = 7
        Me.LabelX53.Tag = "123, 314"
        Me.LabelX53.Text = "[TOTAL LETRA]"
        '
        'LabelX47
        '
        Me.LabelX47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX47.AutoSize = True
        '
        '
        '
        Me.LabelX47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX47.Location = New System.Drawing.Point(19, 312)
        Me.LabelX47.Name = "LabelX47"
        Me.LabelX47.Size = New System.Drawing.Size(97, 17)
        Me.LabelX47.TabIndex = 7
        Me.LabelX47.Tag = "19, 314"
        Me.LabelX47.Text = "[TOTAL NUMERO]"
        '
        'LabelX46
        '
        Me.LabelX46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX46.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX46.Location = New System.Drawing.Point(26, 255)
        Me.LabelX46.Name = "LabelX46"
        Me.LabelX46.Size = New System.Drawing.Size(486, 50)
        Me.LabelX46.TabIndex = 6
        Me.LabelX46.Text = "Construya su pagaré personalizado con el formato que necesite.   Introduzca los valores" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de su comprobante <b>arrastrando</b> las etiquetas que aparecen abajo."
        '
        'lblPagare
        '
        Me.lblPagare.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblPagare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPagare.Location = New System.Drawing.Point(14, 22)
        Me.lblPagare.Name = "lblPagare"
        Me.lblPagare.Size = New System.Drawing.Size(191, 23)
        Me.lblPagare.TabIndex = 4
        Me.lblPagare.Text = "Pagaré personalizado:"
        Me.lblPagare.UseMnemonic = False
        Me.lblPagare.VerticalTextTopUp = False
        '
        'rbpSerie
        '
        Me.rbpSerie.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.rbpSerie.Controls.Add(Me.pexSerie)
        Me.rbpSerie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpSerie.Location = New System.Drawing.Point(0, 25)
        Me.rbpSerie.Name = "rbpSerie"
        Me.rbpSerie.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpSerie.Size = New System.Drawing.Size(550, 367)
        Me.rbpSerie.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSerie.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSerie.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpSerie.TabIndex = 7
        Me.rbpSerie.Visible = False
        '
        'pexSerie
        '
        Me.pexSerie.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexSerie.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pexSerie.Controls.Add(Me.lblSeries)
        Me.pexSerie.Controls.Add(Me.dgvSeries)
        Me.pexSerie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pexSerie.Location = New System.Drawing.Point(3, 0)
        Me.pexSerie.Name = "pexSerie"
        Me.pexSerie.Size = New System.Drawing.Size(544, 364)
        Me.pexSerie.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexSerie.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexSerie.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pexSerie.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexSerie.Style.GradientAngle = 90
        Me.pexSerie.TabIndex = 2
        '
        'lblSeries
        '
        Me.lblSeries.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblSeries.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSeries.Location = New System.Drawing.Point(14, 22)
        Me.lblSeries.Name = "lblSeries"
        Me.lblSeries.Size = New System.Drawing.Size(150, 23)
        Me.lblSeries.TabIndex = 5
        Me.lblSeries.Text = "Series de su empresa:"
        Me.lblSeries.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblSeries.UseMnemonic = False
        Me.lblSeries.VerticalTextTopUp = False
        '
        'dgvSeries
        '
        Me.dgvSeries.AllowUserToResizeColumns = False
        Me.dgvSeries.AllowUserToResizeRows = False
        Me.dgvSeries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                                      Or System.Windows.Forms.AnchorStyles.Left) _
                                     Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSeries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSeries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() _
                                      {Me.Sucursal, Me.eliminar, Me.ColumnID, Me.ColumnSerie, Me.ColumnInicio, Me.ColumnFin, Me.ColumnUltimo, Me.Tipo, Me.ColumnVigente})
        Me.dgvSeries.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Highlighter1.SetHighlightOnFocus(Me.dgvSeries, True)
        Me.dgvSeries.Location = New System.Drawing.Point(24, 49)
        Me.dgvSeries.Name = "dgvSeries"
        Me.dgvSeries.RowHeadersVisible = False
        Me.dgvSeries.RowHeadersWidth = 21
        Me.dgvSeries.Size = New System.Drawing.Size(499, 237)
        Me.dgvSeries.TabIndex = 1
        '
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Visible = False
        '
        'eliminar
        '
        Me.eliminar.HeaderText = ""
        Me.eliminar.Image = CType(resources.GetObject("eliminar.Image"), System.Drawing.Image)
        Me.eliminar.Name = "eliminar"
        Me.eliminar.Text = Nothing
        Me.eliminar.Width = 20
        '
        'ColumnID
        '
        Me.ColumnID.DataPropertyName = "ser_ID"
        Me.ColumnID.HeaderText = "idSerie"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.Visible = False
        '
        'ColumnSerie
        '
        Me.ColumnSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnSerie.DataPropertyName = "serie"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ColumnSerie.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColumnSerie.HeaderText = "Serie"
        Me.ColumnSerie.MaxInputLength = 25
        Me.ColumnSerie.Name = "ColumnSerie"
        '
        'ColumnInicio
        '
        Me.ColumnInicio.DataPropertyName = "inicioFolio"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = "1"
        Me.ColumnInicio.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColumnInicio.HeaderText = "Folio Inicial"
        Me.ColumnInicio.MaxInputLength = 20
        Me.ColumnInicio.Name = "ColumnInicio"
        Me.ColumnInicio.Width = 80
        '
        'ColumnFin
        '
        Me.ColumnFin.DataPropertyName = "finFolio"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = "10000"
        Me.ColumnFin.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnFin.HeaderText = "Folio Final"
        Me.ColumnFin.MaxInputLength = 20
        Me.ColumnFin.Name = "ColumnFin"
        Me.ColumnFin.ReadOnly = True
        Me.ColumnFin.Width = 80
        '
        'ColumnUltimo
        '
        Me.ColumnUltimo.DataPropertyName = "ultimoFolio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0"
        Me.ColumnUltimo.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnUltimo.HeaderText = "Folio Actual"
        Me.ColumnUltimo.MaxInputLength = 20
        Me.ColumnUltimo.Name = "ColumnUltimo"
        Me.ColumnUltimo.ReadOnly = True
        Me.ColumnUltimo.Visible = False
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Width = 150
        '
        'ColumnVigente
        '
        Me.ColumnVigente.Checked = True
        Me.ColumnVigente.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ColumnVigente.CheckValue = Nothing
        Me.ColumnVigente.DataPropertyName = "vigente"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnVigente.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColumnVigente.HeaderText = "Vigente"
        Me.ColumnVigente.Name = "ColumnVigente"
        Me.ColumnVigente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnVigente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnVigente.Width = 50
        '
        'rbpManifiesto
        '
        Me.rbpManifiesto.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.rbpManifiesto.Controls.Add(Me.pexManifiesto)
        Me.rbpManifiesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbpManifiesto.Location = New System.Drawing.Point(0, 25)
        Me.rbpManifiesto.Name = "rbpManifiesto"
        Me.rbpManifiesto.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbpManifiesto.Size = New System.Drawing.Size(550, 367)
        Me.rbpManifiesto.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpManifiesto.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpManifiesto.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbpManifiesto.TabIndex = 8
        Me.rbpManifiesto.Visible = False
        '
        'pexManifiesto
        '
        Me.pexManifiesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                                          Or System.Windows.Forms.AnchorStyles.Left) _
                                          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pexManifiesto.CanvasColor = System.Drawing.SystemColors.Control
        Me.pexManifiesto.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pexManifiesto.Controls.Add(Me.pxTitulo)
        Me.pexManifiesto.Controls.Add(Me.pxFiel)
        Me.pexManifiesto.Controls.Add(Me.btnFirmar)
        Me.pexManifiesto.Controls.Add(Me.wbManifiesto)
        Me.pexManifiesto.Controls.Add(Me.LabelX62)
        Me.pexManifiesto.Location = New System.Drawing.Point(3, 0)
        Me.pexManifiesto.Name = "pexManifiesto"
        Me.pexManifiesto.Size = New System.Drawing.Size(544, 364)
        Me.pexManifiesto.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pexManifiesto.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pexManifiesto.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pexManifiesto.Style.BorderColor.Color = System.Drawing.Color.Transparent
        Me.pexManifiesto.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pexManifiesto.Style.GradientAngle = 90
        Me.pexManifiesto.TabIndex = 4
        Me.pexManifiesto.Text = "PanelEx5"
        '
        'pxTitulo
        '
        Me.pxTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pxTitulo.CanvasColor = System.Drawing.SystemColors.Control
        Me.pxTitulo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pxTitulo.Location = New System.Drawing.Point(5, 250)
        Me.pxTitulo.Name = "pxTitulo"
        Me.pxTitulo.Size = New System.Drawing.Size(386, 24)
        Me.pxTitulo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.Style.BackColor1.Color = System.Drawing.SystemColors.ActiveCaption
        Me.pxTitulo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pxTitulo.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.pxTitulo.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.pxTitulo.Style.GradientAngle = 90
        Me.pxTitulo.StyleMouseDown.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.StyleMouseDown.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.pxTitulo.StyleMouseDown.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.pxTitulo.StyleMouseDown.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.pxTitulo.StyleMouseOver.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.StyleMouseOver.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBackground
        Me.pxTitulo.StyleMouseOver.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBorder
        Me.pxTitulo.StyleMouseOver.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotText
        Me.pxTitulo.TabIndex = 17
        Me.pxTitulo.Text = "Firma Electrónica Avanzada FIEL"
        '
        'pxFiel
        '
        Me.pxFiel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pxFiel.CanvasColor = System.Drawing.SystemColors.Control
        Me.pxFiel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pxFiel.Controls.Add(Me.lbxContrasenaFIEL)
        Me.pxFiel.Controls.Add(Me.btnLlaveFIEL)
        Me.pxFiel.Controls.Add(Me.btnCerFIEL)
        Me.pxFiel.Controls.Add(Me.txtContrasenaFIEL)
        Me.pxFiel.Controls.Add(Me.txtLlaveFIEL)
        Me.pxFiel.Controls.Add(Me.txtCerFIEL)
        Me.pxFiel.Controls.Add(Me.LabelX59)
        Me.pxFiel.Controls.Add(Me.LabelX60)
        Me.pxFiel.Controls.Add(Me.LabelX61)
        Me.pxFiel.Location = New System.Drawing.Point(3, 250)
        Me.pxFiel.Name = "pxFiel"
        Me.pxFiel.Size = New System.Drawing.Size(389, 108)
        Me.pxFiel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pxFiel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pxFiel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pxFiel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pxFiel.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.pxFiel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pxFiel.Style.GradientAngle = 90
        Me.pxFiel.TabIndex = 17
        '
        'lbxContrasenaFIEL
        '
        Me.lbxContrasenaFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxContrasenaFIEL.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbxContrasenaFIEL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxContrasenaFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxContrasenaFIEL.ForeColor = System.Drawing.Color.Green
        Me.lbxContrasenaFIEL.Location = New System.Drawing.Point(207, 80)
        Me.lbxContrasenaFIEL.Name = "lbxContrasenaFIEL"
        Me.lbxContrasenaFIEL.Size = New System.Drawing.Size(173, 20)
        Me.lbxContrasenaFIEL.TabIndex = 16
        '
        'btnLlaveFIEL
        '
        Me.btnLlaveFIEL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLlaveFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLlaveFIEL.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnLlaveFIEL, True)
        Me.btnLlaveFIEL.Location = New System.Drawing.Point(349, 54)
        Me.btnLlaveFIEL.Name = "btnLlaveFIEL"
        Me.btnLlaveFIEL.Size = New System.Drawing.Size(31, 22)
        Me.btnLlaveFIEL.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnLlaveFIEL.TabIndex = 14
        Me.btnLlaveFIEL.Text = "..."
        '
        'btnCerFIEL
        '
        Me.btnCerFIEL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerFIEL.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnCerFIEL, True)
        Me.btnCerFIEL.Location = New System.Drawing.Point(349, 30)
        Me.btnCerFIEL.Name = "btnCerFIEL"
        Me.btnCerFIEL.Size = New System.Drawing.Size(31, 22)
        Me.btnCerFIEL.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCerFIEL.TabIndex = 15
        Me.btnCerFIEL.Text = "..."
        '
        'txtContrasenaFIEL
        '
        Me.txtContrasenaFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                                             Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasenaFIEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtContrasenaFIEL.Border.Class = "TextBoxBorder"
        Me.txtContrasenaFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasenaFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrasenaFIEL.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtContrasenaFIEL, True)
        Me.txtContrasenaFIEL.Location = New System.Drawing.Point(134, 78)
        Me.txtContrasenaFIEL.Name = "txtContrasenaFIEL"
        Me.txtContrasenaFIEL.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasenaFIEL.Size = New System.Drawing.Size(67, 22)
        Me.txtContrasenaFIEL.TabIndex = 13
        '
        'txtLlaveFIEL
        '
        Me.txtLlaveFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLlaveFIEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtLlaveFIEL.Border.Class = "TextBoxBorder"
        Me.txtLlaveFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLlaveFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLlaveFIEL.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtLlaveFIEL, True)
        Me.txtLlaveFIEL.Location = New System.Drawing.Point(134, 54)
        Me.txtLlaveFIEL.Name = "txtLlaveFIEL"
        Me.txtLlaveFIEL.ReadOnly = True
        Me.txtLlaveFIEL.Size = New System.Drawing.Size(213, 22)
        Me.txtLlaveFIEL.TabIndex = 12
        '
        'txtCerFIEL
        '
        Me.txtCerFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                                      Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCerFIEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCerFIEL.Border.Class = "TextBoxBorder"
        Me.txtCerFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCerFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCerFIEL.ForeColor = System.Drawing.Color.Black
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCerFIEL, True)
        Me.txtCerFIEL.Location = New System.Drawing.Point(134, 30)
        Me.txtCerFIEL.Name = "txtCerFIEL"
        Me.txtCerFIEL.ReadOnly = True
        Me.txtCerFIEL.Size = New System.Drawing.Size(213, 22)
        Me.txtCerFIEL.TabIndex = 11
        '
        'LabelX59
        '
        Me.LabelX59.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX59.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX59.Location = New System.Drawing.Point(15, 78)
        Me.LabelX59.Name = "LabelX59"
        Me.LabelX59.Size = New System.Drawing.Size(116, 20)
        Me.LabelX59.TabIndex = 8
        Me.LabelX59.Text = "*Contraseña:"
        Me.LabelX59.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX60
        '
        Me.LabelX60.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX60.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX60.Location = New System.Drawing.Point(15, 54)
        Me.LabelX60.Name = "LabelX60"
        Me.LabelX60.Size = New System.Drawing.Size(116, 20)
        Me.LabelX60.TabIndex = 9
        Me.LabelX60.Text = "*Archivo llave privada:"
        Me.LabelX60.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX61
        '
        Me.LabelX61.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX61.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    End Sub

End Class
End Namespace
