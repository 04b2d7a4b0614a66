Partial Class NominaControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NominaControl))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LabelX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(19, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(841, 31)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "PERCEPCIONES:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'dgvPercepciones
        '
        Me.dgvPercepciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvPercepciones.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPercepciones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvPercepciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPercepciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar0, Me.clavePercepcion, Me.conceptoPercepcion, Me.codigoPercepcion, Me.tipoPercepcion, Me.Percepcion, Me.importeGravadoPer, Me.importeExentoPer, Me.importeGravadoPer0, Me.importeExentoPer0})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPercepciones.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPercepciones.EnableHeadersVisualStyles = False
        Me.dgvPercepciones.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvPercepciones.Location = New System.Drawing.Point(20, 45)
        Me.dgvPercepciones.Name = "dgvPercepciones"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPercepciones.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvPercepciones.RowHeadersWidth = 20
        Me.dgvPercepciones.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPercepciones.Size = New System.Drawing.Size(837, 114)
        Me.dgvPercepciones.TabIndex = 1
        '
        'Eliminar0
        '
        Me.Eliminar0.HeaderText = ""
        Me.Eliminar0.Image = CType(resources.GetObject("Eliminar0.Image"), System.Drawing.Image)
        Me.Eliminar0.Name = "Eliminar0"
        Me.Eliminar0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Eliminar0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Eliminar0.Text = Nothing
        Me.Eliminar0.Width = 25
        '
        'clavePercepcion
        '
        Me.clavePercepcion.HeaderText = "Clave"
        Me.clavePercepcion.MaxInputLength = 3
        Me.clavePercepcion.Name = "clavePercepcion"
        Me.clavePercepcion.Width = 50
        '
        'conceptoPercepcion
        '
        Me.conceptoPercepcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.conceptoPercepcion.HeaderText = "Concepto"
        Me.conceptoPercepcion.Name = "conceptoPercepcion"
        Me.conceptoPercepcion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.conceptoPercepcion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'codigoPercepcion
        '
        Me.codigoPercepcion.HeaderText = "Cod. SAT"
        Me.codigoPercepcion.MaxInputLength = 3
        Me.codigoPercepcion.Name = "codigoPercepcion"
        Me.codigoPercepcion.ReadOnly = True
        Me.codigoPercepcion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.codigoPercepcion.Width = 60
        '
        'tipoPercepcion
        '
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.tipoPercepcion.DefaultCellStyle = DataGridViewCellStyle25
        Me.tipoPercepcion.HeaderText = "Tipo"
        Me.tipoPercepcion.MaxInputLength = 3
        Me.tipoPercepcion.Name = "tipoPercepcion"
        Me.tipoPercepcion.Visible = False
        Me.tipoPercepcion.Width = 30
        '
        'Percepcion
        '
        Me.Percepcion.DisplayMember = "Text"
        Me.Percepcion.DropDownHeight = 106
        Me.Percepcion.DropDownWidth = 121
        Me.Percepcion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Percepcion.HeaderText = "Percepcion"
        Me.Percepcion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Percepcion.IntegralHeight = False
        Me.Percepcion.ItemHeight = 15
        Me.Percepcion.Name = "Percepcion"
        Me.Percepcion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Percepcion.Visible = False
        Me.Percepcion.Width = 200
        '
        'importeGravadoPer
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "C"
        DataGridViewCellStyle26.NullValue = "0"
        Me.importeGravadoPer.DefaultCellStyle = DataGridViewCellStyle26
        Me.importeGravadoPer.HeaderText = "Importe Gravado"
        Me.importeGravadoPer.Name = "importeGravadoPer"
        '
        'importeExentoPer
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "C"
        DataGridViewCellStyle27.NullValue = "0"
        Me.importeExentoPer.DefaultCellStyle = DataGridViewCellStyle27
        Me.importeExentoPer.HeaderText = "Importe Exento"
        Me.importeExentoPer.Name = "importeExentoPer"
        '
        'importeGravadoPer0
        '
        Me.importeGravadoPer0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.importeGravadoPer0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.importeGravadoPer0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.importeGravadoPer0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.importeGravadoPer0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        Me.importeGravadoPer0.HeaderText = "Importe Gravado"
        Me.importeGravadoPer0.Increment = 1.0R
        Me.importeGravadoPer0.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.importeGravadoPer0.MinValue = 0.0R
        Me.importeGravadoPer0.Name = "importeGravadoPer0"
        Me.importeGravadoPer0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.importeGravadoPer0.Visible = False
        '
        'importeExentoPer0
        '
        Me.importeExentoPer0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.importeExentoPer0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.importeExentoPer0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.importeExentoPer0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.importeExentoPer0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        Me.importeExentoPer0.HeaderText = "Importe Exento"
        Me.importeExentoPer0.Increment = 1.0R
        Me.importeExentoPer0.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.importeExentoPer0.MinValue = 0.0R
        Me.importeExentoPer0.Name = "importeExentoPer0"
        Me.importeExentoPer0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.importeExentoPer0.Visible = False
        '
        'stiPercepciones
        '
        Me.stiPercepciones.AttachedControl = Me.SuperTabControlPanel1
        Me.stiPercepciones.GlobalItem = False
        Me.stiPercepciones.Image = Global.My.Resources.Resources.money_add1
        Me.stiPercepciones.ImageAlignment = DevComponents.DotNetBar.ImageAlignment.TopRight
        Me.stiPercepciones.Name = "stiPercepciones"
        Me.stiPercepciones.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.stiPercepciones.Text = "Percepciones"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.PanelEx6)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(886, 223)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.stiOtrosPagos
        '
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx6.Controls.Add(Me.txtSubsidioCausado)
        Me.PanelEx6.Controls.Add(Me.lblSubsidioCausado)
        Me.PanelEx6.Controls.Add(Me.LabelX51)
        Me.PanelEx6.Controls.Add(Me.lblSumaOtrosPagos)
        Me.PanelEx6.Controls.Add(Me.LabelX52)
        Me.PanelEx6.Controls.Add(Me.dgvOtrosPagos)
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(886, 223)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 1
        '
        'txtSubsidioCausado
        '
        Me.txtSubsidioCausado.BackColor = System.Drawing.Color.White
        Me.txtSubsidioCausado.Border.Class = "TextBoxBorder"
        Me.txtSubsidioCausado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubsidioCausado.ForeColor = System.Drawing.Color.Black
        Me.txtSubsidioCausado.Location = New System.Drawing.Point(132, 165)
        Me.txtSubsidioCausado.Name = "txtSubsidioCausado"
        Me.txtSubsidioCausado.Size = New System.Drawing.Size(100, 20)
        Me.txtSubsidioCausado.TabIndex = 6
        Me.txtSubsidioCausado.Text = "$0.00"
        Me.txtSubsidioCausado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSubsidioCausado.Visible = False
        '
        'lblSubsidioCausado
        '
        Me.lblSubsidioCausado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSubsidioCausado.Location = New System.Drawing.Point(20, 165)
        Me.lblSubsidioCausado.Name = "lblSubsidioCausado"
        Me.lblSubsidioCausado.Size = New System.Drawing.Size(106, 23)
        Me.lblSubsidioCausado.TabIndex = 5
        Me.lblSubsidioCausado.Text = "Subsidio Causado"
        Me.lblSubsidioCausado.Visible = False
        '
        'LabelX51
        '
        Me.LabelX51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX51.ForeColor = System.Drawing.Color.Black
        Me.LabelX51.Location = New System.Drawing.Point(677, 193)
        Me.LabelX51.Name = "LabelX51"
        Me.LabelX51.Size = New System.Drawing.Size(75, 23)
        Me.LabelX51.TabIndex = 4
        Me.LabelX51.Text = "Suma"
        Me.LabelX51.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblSumaOtrosPagos
        '
        Me.lblSumaOtrosPagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumaOtrosPagos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSumaOtrosPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumaOtrosPagos.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSumaOtrosPagos.Location = New System.Drawing.Point(759, 193)
        Me.lblSumaOtrosPagos.Name = "lblSumaOtrosPagos"
        Me.lblSumaOtrosPagos.Size = New System.Drawing.Size(124, 23)
        Me.lblSumaOtrosPagos.TabIndex = 4
        Me.lblSumaOtrosPagos.Text = "$0.00"
        '
        'LabelX52
        '
        Me.LabelX52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX52.Location = New System.Drawing.Point(19, 12)
        Me.LabelX52.Name = "LabelX52"
        Me.LabelX52.Size = New System.Drawing.Size(841, 31)
        Me.LabelX52.TabIndex = 0
        Me.LabelX52.Text = "OTROS PAGOS:"
        Me.LabelX52.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'dgvOtrosPagos
        '
        Me.dgvOtrosPagos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOtrosPagos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOtrosPagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvOtrosPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvOtrosPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EliminarOtrosPagos, Me.claveOtrosPagos, Me.conceptoOtrosPagos, Me.codigoOtrosPagos, Me.tipoOtrosPagos, Me.OtrosPagos, Me.importeOtr})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOtrosPagos.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvOtrosPagos.EnableHeadersVisualStyles = False
        Me.dgvOtrosPagos.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvOtrosPagos.Location = New System.Drawing.Point(20, 45)
        Me.dgvOtrosPagos.Name = "dgvOtrosPagos"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOtrosPagos.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvOtrosPagos.RowHeadersWidth = 20
        Me.dgvOtrosPagos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvOtrosPagos.Size = New System.Drawing.Size(837, 136)
        Me.dgvOtrosPagos.TabIndex = 1
        '
        'EliminarOtrosPagos
        '
        Me.EliminarOtrosPagos.HeaderText = ""
        Me.EliminarOtrosPagos.Image = CType(resources.GetObject("EliminarOtrosPagos.Image"), System.Drawing.Image)
        Me.EliminarOtrosPagos.Name = "EliminarOtrosPagos"
        Me.EliminarOtrosPagos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EliminarOtrosPagos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EliminarOtrosPagos.Text = Nothing
        Me.EliminarOtrosPagos.Width = 25
        '
        'claveOtrosPagos
        '
        Me.claveOtrosPagos.HeaderText = "Clave"
        Me.claveOtrosPagos.MaxInputLength = 3
        Me.claveOtrosPagos.Name = "claveOtrosPagos"
        Me.claveOtrosPagos.Width = 50
        '
        'conceptoOtrosPagos
        '
        Me.conceptoOtrosPagos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.conceptoOtrosPagos.HeaderText = "Concepto"
        Me.conceptoOtrosPagos.Name = "conceptoOtrosPagos"
        Me.conceptoOtrosPagos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.conceptoOtrosPagos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'codigoOtrosPagos
        '
        Me.codigoOtrosPagos.HeaderText = "Cod. SAT"
        Me.codigoOtrosPagos.MaxInputLength = 3
        Me.codigoOtrosPagos.Name = "codigoOtrosPagos"
        Me.codigoOtrosPagos.ReadOnly = True
        Me.codigoOtrosPagos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.codigoOtrosPagos.Width = 60
        '
        'tipoOtrosPagos
        '
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.tipoOtrosPagos.DefaultCellStyle = DataGridViewCellStyle24
        Me.tipoOtrosPagos.HeaderText = "Tipo"
        Me.tipoOtrosPagos.MaxInputLength = 3
        Me.tipoOtrosPagos.Name = "tipoOtrosPagos"
        Me.tipoOtrosPagos.Visible = False
        Me.tipoOtrosPagos.Width = 30
        '
        'OtrosPagos
        '
        Me.OtrosPagos.DisplayMember = "Text"
        Me.OtrosPagos.DropDownHeight = 106
        Me.OtrosPagos.DropDownWidth = 121
        Me.OtrosPagos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OtrosPagos.HeaderText = "Otros Pagos"
        Me.OtrosPagos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OtrosPagos.IntegralHeight = False
        Me.OtrosPagos.ItemHeight = 15
        Me.OtrosPagos.Name = "OtrosPagos"
        Me.OtrosPagos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtrosPagos.Visible = False
        Me.OtrosPagos.Width = 200
        '
        'importeOtr
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "C"
        DataGridViewCellStyle23.NullValue = "0"
        Me.importeOtr.DefaultCellStyle = DataGridViewCellStyle23
        Me.importeOtr.HeaderText = "Importe"
        Me.importeOtr.Name = "importeOtr"
        '
        'stiOtrosPagos
        '
        Me.stiOtrosPagos.AttachedControl = Me.SuperTabControlPanel8
        Me.stiOtrosPagos.GlobalItem = False
        Me.stiOtrosPagos.Image = Global.My.Resources.Resources.books
        Me.stiOtrosPagos.Name = "stiOtrosPagos"
        Me.stiOtrosPagos.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F3)
        Me.stiOtrosPagos.Text = "Otros pagos"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.PanelEx5)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(886, 223)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.stiDeducciones
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.LabelX48)
        Me.PanelEx5.Controls.Add(Me.lblSumaDeducciones)
        Me.PanelEx5.Controls.Add(Me.dgvDeducciones)
        Me.PanelEx5.Controls.Add(Me.LabelX2)
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(886, 223)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 0
        '
        'LabelX48
        '
        Me.LabelX48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX48.ForeColor = System.Drawing.Color.Black
        Me.LabelX48.Location = New System.Drawing.Point(677, 193)
        Me.LabelX48.Name = "LabelX48"
        Me.LabelX48.Size = New System.Drawing.Size(75, 23)
        Me.LabelX48.TabIndex = 18
        Me.LabelX48.Text = "Suma"
        Me.LabelX48.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblSumaDeducciones
        '
        Me.lblSumaDeducciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumaDeducciones.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSumaDeducciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumaDeducciones.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSumaDeducciones.Location = New System.Drawing.Point(759, 193)
        Me.lblSumaDeducciones.Name = "lblSumaDeducciones"
        Me.lblSumaDeducciones.Size = New System.Drawing.Size(124, 23)
        Me.lblSumaDeducciones.TabIndex = 17
        Me.lblSumaDeducciones.Text = "$0.00"
        '
        'dgvDeducciones
        '
        Me.dgvDeducciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDeducciones.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDeducciones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvDeducciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDeducciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar1, Me.claveDeduccion, Me.conceptoDeduccion, Me.codigoDeduccion, Me.tipoDeduccion, Me.Deducciones, Me.importeDed})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDeducciones.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgvDeducciones.EnableHeadersVisualStyles = False
        Me.dgvDeducciones.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvDeducciones.Location = New System.Drawing.Point(20, 45)
        Me.dgvDeducciones.Name = "dgvDeducciones"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDeducciones.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvDeducciones.RowHeadersWidth = 20
        Me.dgvDeducciones.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDeducciones.Size = New System.Drawing.Size(837, 136)
        Me.dgvDeducciones.TabIndex = 117
        '
        'Eliminar1
        '
        Me.Eliminar1.HeaderText = ""
        Me.Eliminar1.Image = CType(resources.GetObject("Eliminar1.Image"), System.Drawing.Image)
        Me.Eliminar1.Name = "Eliminar1"
        Me.Eliminar1.Text = Nothing
        Me.Eliminar1.Width = 25
        '
        'claveDeduccion
        '
        Me.claveDeduccion.HeaderText = "Clave"
        Me.claveDeduccion.MaxInputLength = 3
        Me.claveDeduccion.Name = "claveDeduccion"
        Me.claveDeduccion.Width = 50
        '
        'conceptoDeduccion
        '
        Me.conceptoDeduccion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.conceptoDeduccion.HeaderText = "Concepto"
        Me.conceptoDeduccion.Name = "conceptoDeduccion"
        Me.conceptoDeduccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.conceptoDeduccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'codigoDeduccion
        '
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.codigoDeduccion.DefaultCellStyle = DataGridViewCellStyle21
        Me.codigoDeduccion.HeaderText = "Cod. SAT"
        Me.codigoDeduccion.MaxInputLength = 3
        Me.codigoDeduccion.Name = "codigoDeduccion"
        Me.codigoDeduccion.ReadOnly = True
        Me.codigoDeduccion.Width = 60
        '
        'tipoDeduccion
        '
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.tipoDeduccion.DefaultCellStyle = DataGridViewCellStyle22
        Me.tipoDeduccion.HeaderText = "Tipo"
        Me.tipoDeduccion.MaxInputLength = 3
        Me.tipoDeduccion.Name = "tipoDeduccion"
        Me.tipoDeduccion.Visible = False
        Me.tipoDeduccion.Width = 30
        '
        'Deducciones
        '
        Me.Deducciones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Deducciones.DisplayMember = "Text"
        Me.Deducciones.DropDownHeight = 106
        Me.Deducciones.DropDownWidth = 121
        Me.Deducciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Deducciones.HeaderText = "Deducciones"
        Me.Deducciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Deducciones.IntegralHeight = False
        Me.Deducciones.ItemHeight = 15
        Me.Deducciones.Name = "Deducciones"
        Me.Deducciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Deducciones.Visible = False
        '
        'importeDed
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "C"
        DataGridViewCellStyle2.NullValue = "0"
        Me.importeDed.DefaultCellStyle = DataGridViewCellStyle2
        Me.importeDed.HeaderText = "Importe"
        Me.importeDed.Name = "importeDed"
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(20, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(836, 31)
        Me.LabelX2.TabIndex = 118
        Me.LabelX2.Text = "DEDUCCIONES:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'stiDeducciones
        '
        Me.stiDeducciones.AttachedControl = Me.SuperTabControlPanel4
        Me.stiDeducciones.GlobalItem = False
        Me.stiDeducciones.Image = Global.My.Resources.Resources.money_delete1
        Me.stiDeducciones.Name = "stiDeducciones"
        Me.stiDeducciones.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.stiDeducciones.Text = "Deducciones"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.PanelEx4)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(886, 223)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.stiHorasExtra
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.LabelX50)
        Me.PanelEx4.Controls.Add(Me.lblSumaHorasExtra)
        Me.PanelEx4.Controls.Add(Me.LabelX30)
        Me.PanelEx4.Controls.Add(Me.dgvHorasExtra)
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(886, 223)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 0
        '
        'LabelX50
        '
        Me.LabelX50.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX50.ForeColor = System.Drawing.Color.Black
        Me.LabelX50.Location = New System.Drawing.Point(677, 193)
        Me.LabelX50.Name = "LabelX50"
        Me.LabelX50.Size = New System.Drawing.Size(75, 23)
        Me.LabelX50.TabIndex = 124
        Me.LabelX50.Text = "Suma"
        Me.LabelX50.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblSumaHorasExtra
        '
        Me.lblSumaHorasExtra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumaHorasExtra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSumaHorasExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumaHorasExtra.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSumaHorasExtra.Location = New System.Drawing.Point(759, 193)
        Me.lblSumaHorasExtra.Name = "lblSumaHorasExtra"
        Me.lblSumaHorasExtra.Size = New System.Drawing.Size(124, 23)
        Me.lblSumaHorasExtra.TabIndex = 123
        Me.lblSumaHorasExtra.Text = "$0.00"
        '
        'LabelX30
        '
        Me.LabelX30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX30.Location = New System.Drawing.Point(20, 14)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(837, 25)
        Me.LabelX30.TabIndex = 120
        Me.LabelX30.Text = "HORAS EXTRA:"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'dgvHorasExtra
        '
        Me.dgvHorasExtra.AllowUserToAddRows = False
        Me.dgvHorasExtra.AllowUserToDeleteRows = False
        Me.dgvHorasExtra.AllowUserToResizeRows = False
        Me.dgvHorasExtra.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvHorasExtra.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasExtra.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHorasExtra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rowPercepcion, Me.Eliminar3, Me.diasHoras0, Me.diasHoras, Me.horasExtra0, Me.horasExtra, Me.tipoHoras, Me.importeHoras0, Me.importeHoras})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorasExtra.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvHorasExtra.EnableHeadersVisualStyles = False
        Me.dgvHorasExtra.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvHorasExtra.Location = New System.Drawing.Point(20, 45)
        Me.dgvHorasExtra.Name = "dgvHorasExtra"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasExtra.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorasExtra.RowHeadersWidth = 20
        Me.dgvHorasExtra.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvHorasExtra.Size = New System.Drawing.Size(837, 136)
        Me.dgvHorasExtra.TabIndex = 119
        '
        'rowPercepcion
        '
        Me.rowPercepcion.HeaderText = "rowPercepciones"
        Me.rowPercepcion.Name = "rowPercepcion"
        Me.rowPercepcion.Visible = False
        '
        'Eliminar3
        '
        Me.Eliminar3.FillWeight = 63.45178!
        Me.Eliminar3.HeaderText = ""
        Me.Eliminar3.Image = CType(resources.GetObject("Eliminar3.Image"), System.Drawing.Image)
        Me.Eliminar3.Name = "Eliminar3"
        Me.Eliminar3.Text = Nothing
        Me.Eliminar3.Width = 21
        '
        'diasHoras0
        '
        Me.diasHoras0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.diasHoras0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.diasHoras0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.diasHoras0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.diasHoras0.DefaultCellStyle = DataGridViewCellStyle6
        Me.diasHoras0.DisplayFormat = "N0"
        Me.diasHoras0.FillWeight = 109.1371!
        Me.diasHoras0.HeaderText = "Días"
        Me.diasHoras0.Increment = 1.0R
        Me.diasHoras0.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.diasHoras0.MinValue = 1.0R
        Me.diasHoras0.Name = "diasHoras0"
        Me.diasHoras0.Visible = False
        Me.diasHoras0.Width = 55
        '
        'diasHoras
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.diasHoras.DefaultCellStyle = DataGridViewCellStyle1
        Me.diasHoras.HeaderText = "Días"
        Me.diasHoras.Name = "diasHoras"
        Me.diasHoras.Width = 55
        '
        'horasExtra0
        '
        Me.horasExtra0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.horasExtra0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.horasExtra0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.horasExtra0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.horasExtra0.DefaultCellStyle = DataGridViewCellStyle28
        Me.horasExtra0.DisplayFormat = "N0"
        Me.horasExtra0.FillWeight = 109.1371!
        Me.horasExtra0.HeaderText = "Horas extra"
        Me.horasExtra0.Increment = 1.0R
        Me.horasExtra0.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.horasExtra0.Name = "horasExtra0"
        Me.horasExtra0.Visible = False
        Me.horasExtra0.Width = 86
        '
        'horasExtra
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.horasExtra.DefaultCellStyle = DataGridViewCellStyle10
        Me.horasExtra.HeaderText = "Horas Extra"
        Me.horasExtra.Name = "horasExtra"
        Me.horasExtra.Width = 86
        '
        'tipoHoras
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.NullValue = "..."
        Me.tipoHoras.DefaultCellStyle = DataGridViewCellStyle14
        Me.tipoHoras.FillWeight = 109.1371!
        Me.tipoHoras.HeaderText = "Tipo Horas"
        Me.tipoHoras.Items.AddRange(New Object() {"Dobles", "Triples", "Simples"})
        Me.tipoHoras.Name = "tipoHoras"
        Me.tipoHoras.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.tipoHoras.Width = 84
        '
        'importeHoras0
        '
        Me.importeHoras0.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.importeHoras0.BackgroundStyle.Class = "DataGridViewNumericBorder"
        Me.importeHoras0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.importeHoras0.BackgroundStyle.TextColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.importeHoras0.DefaultCellStyle = DataGridViewCellStyle8
        Me.importeHoras0.HeaderText = "Importe"
        Me.importeHoras0.Increment = 1.0R
        Me.importeHoras0.Name = "importeHoras0"
        Me.importeHoras0.Visible = False
        Me.importeHoras0.Width = 67
        '
        'importeHoras
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.importeHoras.DefaultCellStyle = DataGridViewCellStyle7
        Me.importeHoras.HeaderText = "Importe"
        Me.importeHoras.Name = "importeHoras"
        Me.importeHoras.Width = 67
        '
        'stiHorasExtra
        '
        Me.stiHorasExtra.AttachedControl = Me.SuperTabControlPanel3
        Me.stiHorasExtra.Enabled = False
        Me.stiHorasExtra.GlobalItem = False
        Me.stiHorasExtra.Image = Global.My.Resources.Resources.time1
        Me.stiHorasExtra.Name = "stiHorasExtra"
        Me.stiHorasExtra.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F4)
        Me.stiHorasExtra.Text = "Horas Extra"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.PanelEx2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

End Class
