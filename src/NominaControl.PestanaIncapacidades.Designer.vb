Partial Class NominaControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NominaControl))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(886, 223)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.stiIncapacidades
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.LabelX49)
        Me.PanelEx2.Controls.Add(Me.lblSumaIncapacidades)
        Me.PanelEx2.Controls.Add(Me.LabelX11)
        Me.PanelEx2.Controls.Add(Me.dgvIncapacidades)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(886, 223)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 0
        '
        'LabelX49
        '
        Me.LabelX49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX49.ForeColor = System.Drawing.Color.Black
        Me.LabelX49.Location = New System.Drawing.Point(677, 193)
        Me.LabelX49.Name = "LabelX49"
        Me.LabelX49.Size = New System.Drawing.Size(75, 23)
        Me.LabelX49.TabIndex = 120
        Me.LabelX49.Text = "Suma"
        Me.LabelX49.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblSumaIncapacidades
        '
        Me.lblSumaIncapacidades.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblSumaIncapacidades.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSumaIncapacidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumaIncapacidades.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSumaIncapacidades.Location = New System.Drawing.Point(759, 193)
        Me.lblSumaIncapacidades.Name = "lblSumaIncapacidades"
        Me.lblSumaIncapacidades.Size = New System.Drawing.Size(124, 23)
        Me.lblSumaIncapacidades.TabIndex = 119
        Me.lblSumaIncapacidades.Text = "$0.00"
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.Location = New System.Drawing.Point(20, 14)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(837, 25)
        Me.LabelX11.TabIndex = 112
        Me.LabelX11.Text = "INCAPACIDADES:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'dgvIncapacidades
        '
        Me.dgvIncapacidades.AllowUserToAddRows = False
        Me.dgvIncapacidades.AllowUserToDeleteRows = False
        Me.dgvIncapacidades.AllowUserToResizeRows = False
        Me.dgvIncapacidades.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgvIncapacidades.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncapacidades.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvIncapacidades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvIncapacidades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar2, Me.diasIncapacidad0, Me.diasIncapacidad, Me.tipoIncapacidad, Me.descuentoIncapacidad, Me.descuentoIncapacidad0})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIncapacidades.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvIncapacidades.EnableHeadersVisualStyles = False
        Me.dgvIncapacidades.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvIncapacidades.Location = New System.Drawing.Point(20, 45)
        Me.dgvIncapacidades.Name = "dgvIncapacidades"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncapacidades.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvIncapacidades.RowHeadersWidth = 20
        Me.dgvIncapacidades.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvIncapacidades.Size = New System.Drawing.Size(837, 136)
        Me.dgvIncapacidades.TabIndex = 0
        '
        'Eliminar2
        '
        Me.Eliminar2.HeaderText = ""
        Me.Eliminar2.Image = CType(resources.GetObject("Eliminar2.Image"), System.Drawing.Image)
        Me.Eliminar2.Name = "Eliminar2"
        Me.Eliminar2.Text = Nothing
        Me.Eliminar2.Width = 25
        '
        'diasIncapacidad0
        '
        Me.diasIncapacidad0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        '
        '
        '
        Me.diasIncapacidad0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.diasIncapacidad0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.diasIncapacidad0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.diasIncapacidad0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.NullValue = "0"
        Me.diasIncapacidad0.DefaultCellStyle = DataGridViewCellStyle13
        Me.diasIncapacidad0.DisplayFormat = "N0"
        Me.diasIncapacidad0.HeaderText = "Días"
        Me.diasIncapacidad0.Increment = 1.0R
        Me.diasIncapacidad0.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.diasIncapacidad0.MinValue = 1.0R
        Me.diasIncapacidad0.Name = "diasIncapacidad0"
        Me.diasIncapacidad0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.diasIncapacidad0.Visible = False
        '
        'diasIncapacidad
        '
        DataGridViewCellStyle14.Format = "N"
        DataGridViewCellStyle14.NullValue = "1"
        Me.diasIncapacidad.DefaultCellStyle = DataGridViewCellStyle14
        Me.diasIncapacidad.HeaderText = "Días"
        Me.diasIncapacidad.Name = "diasIncapacidad"
        Me.diasIncapacidad.Width = 55
        '
        'tipoIncapacidad
        '
        Me.tipoIncapacidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.NullValue = "..."
        Me.tipoIncapacidad.DefaultCellStyle = DataGridViewCellStyle15
        Me.tipoIncapacidad.HeaderText = "Tipo"
        Me.tipoIncapacidad.Items.AddRange(New Object() {"Riesgo de trabajo", "Enfermedad en general", "Maternidad "})
        Me.tipoIncapacidad.Name = "tipoIncapacidad"
        Me.tipoIncapacidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tipoIncapacidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'descuentoIncapacidad
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "C"
        DataGridViewCellStyle16.NullValue = "0"
        Me.descuentoIncapacidad.DefaultCellStyle = DataGridViewCellStyle16
        Me.descuentoIncapacidad.HeaderText = "Descuento"
        Me.descuentoIncapacidad.Name = "descuentoIncapacidad"
        '
        'descuentoIncapacidad0
        '
        Me.descuentoIncapacidad0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        '
        '
        '
        Me.descuentoIncapacidad0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.descuentoIncapacidad0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.descuentoIncapacidad0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.descuentoIncapacidad0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.NullValue = "0.0"
        Me.descuentoIncapacidad0.DefaultCellStyle = DataGridViewCellStyle17
        Me.descuentoIncapacidad0.HeaderText = "Descuento"
        Me.descuentoIncapacidad0.Increment = 1.0R
        Me.descuentoIncapacidad0.MinValue = 0.0R
        Me.descuentoIncapacidad0.Name = "descuentoIncapacidad0"
        Me.descuentoIncapacidad0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.descuentoIncapacidad0.Visible = False
        '
        'stiIncapacidades
        '
        Me.stiIncapacidades.AttachedControl = Me.SuperTabControlPanel2
        Me.stiIncapacidades.Enabled = False
        Me.stiIncapacidades.GlobalItem = False
        Me.stiIncapacidades.Image = Global.My.Resources.Resources.health1
        Me.stiIncapacidades.Name = "stiIncapacidades"
        Me.stiIncapacidades.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F5)
        Me.stiIncapacidades.Text = "Incapacidades"
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.Location = New System.Drawing.Point(8, 489)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(401, 10)
        Me.Line1.TabIndex = 5
        Me.Line1.Text = "Line1"
        '
        'lblPerJubilacion
        '
        Me.lblPerJubilacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblPerJubilacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPerJubilacion.Location = New System.Drawing.Point(156, 456)
        Me.lblPerJubilacion.Name = "lblPerJubilacion"
        Me.lblPerJubilacion.Size = New System.Drawing.Size(64, 14)
        Me.lblPerJubilacion.TabIndex = 8
        Me.lblPerJubilacion.Text = "$0.00"
        Me.lblPerJubilacion.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(11, 454)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(139, 14)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Jubilación/Pensión/Retiro:"
        '
        'lblHorasExtra
        '
        Me.lblHorasExtra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblHorasExtra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHorasExtra.Location = New System.Drawing.Point(484, 441)
        Me.lblHorasExtra.Name = "lblHorasExtra"
        Me.lblHorasExtra.Size = New System.Drawing.Size(64, 14)
        Me.lblHorasExtra.TabIndex = 8
        Me.lblHorasExtra.Text = "$0.00"
        Me.lblHorasExtra.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX27
        '
        Me.LabelX27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Location = New System.Drawing.Point(11, 439)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(139, 14)
        Me.LabelX27.TabIndex = 4
        Me.LabelX27.Text = "Separación/Indemnización:"
        '
        'SuperTabItem11
        '
        Me.SuperTabItem11.GlobalItem = False
        Me.SuperTabItem11.Name = "SuperTabItem11"
        Me.SuperTabItem11.Text = "Emisor"
        Me.SuperTabItem11.Visible = False
        '
        'NominaControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.MinimumSize = New System.Drawing.Size(892, 540)
        Me.Name = "NominaControl"
        Me.Size = New System.Drawing.Size(892, 540)
        CType(Me.dtpFechaFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFechaInicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFechaPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.dgvPercepciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.dgvOtrosPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.dgvHorasExtra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.dgvIncapacidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
