Namespace MetroBill
Partial Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FacturaControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtPropina = New System.Windows.Forms.TextBox()
        Me.txtObservacion = New System.Windows.Forms.RichTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chbGenerarPDF = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.chbEnviarCorreo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.rbTicket = New System.Windows.Forms.RadioButton()
        Me.rbPapel = New System.Windows.Forms.RadioButton()
        Me.chbImprimir = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnADO = New DevComponents.DotNetBar.ButtonX()
        Me.btnComplementos = New DevComponents.DotNetBar.ButtonX()
        Me.btnCIEDU = New DevComponents.DotNetBar.ButtonX()
        Me.lblNuevoCFDI = New DevComponents.DotNetBar.LabelX()
        Me.btnAgregarPropina = New DevComponents.DotNetBar.ButtonX()
        Me.lblNota = New DevComponents.DotNetBar.LabelX()
        Me.chbPropinasPorcentaje = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipoDeComprobante = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblNoProv = New DevComponents.DotNetBar.LabelX()
        Me.lblOrdComp = New DevComponents.DotNetBar.LabelX()
        Me.txtOrdComp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoProv = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpHora = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblHora = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSucursal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxSucursales = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtCorreoCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFCCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombreCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.txtCodigoCliente = New DevComponents.DotNetBar.TextBoxItem()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.btnDescuento = New DevComponents.DotNetBar.ButtonX()
        Me.btnPago = New DevComponents.DotNetBar.ButtonX()
        Me.StateBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.pgbFolios = New System.Windows.Forms.ProgressBar()
        Me.lblEstatus = New DevComponents.DotNetBar.LabelItem()
        Me.pbFactura = New DevComponents.DotNetBar.ProgressBarItem()
        Me.btnVistaPreeliminar = New DevComponents.DotNetBar.ButtonX()
        Me.supTotales = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lblImpuestosLocales = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalImpuestosLocales = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.lblPropinas = New DevComponents.DotNetBar.LabelX()
        Me.txtPropinas = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalImpuestos = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotalNeto = New DevComponents.DotNetBar.LabelX()
        Me.txtDescuento = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.labelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotal = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.tabTotales = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lblTotalRetencionesLocales = New DevComponents.DotNetBar.LabelX()
        Me.dgvImpuestosLocales = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.loc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.quitarImpLoc = New System.Windows.Forms.DataGridViewImageColumn()
        Me.loc_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tipoimpuestoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ric_importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtRetencionesLocales = New DevComponents.DotNetBar.LabelX()
        Me.lbltotalTrasladosLocales = New DevComponents.DotNetBar.LabelX()
        Me.txtTrasladosLocales = New DevComponents.DotNetBar.LabelX()
        Me.tabImpLocales = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chbIVA = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtRetencionesFederales = New DevComponents.DotNetBar.LabelX()
        Me.lblTasaIVARet = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtTrasladosFederales = New DevComponents.DotNetBar.LabelX()
        Me.chbIEPS = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbISRRet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbIVARet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtIVARetenido = New DevComponents.DotNetBar.LabelX()
        Me.txtISRRetenido = New DevComponents.DotNetBar.LabelX()
        Me.lblTasaISRRetenido = New DevComponents.DotNetBar.LabelX()
        Me.txtIEPS = New DevComponents.DotNetBar.LabelX()
        Me.lblTasaIEPS = New DevComponents.DotNetBar.LabelX()
        Me.txtIVA = New DevComponents.DotNetBar.LabelX()
        Me.lblTasalIVA = New DevComponents.DotNetBar.LabelX()
        Me.tabImpuestos = New DevComponents.DotNetBar.SuperTabItem()
        Me.dgvProductos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBuscar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColumnEliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColumnAgregar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUnidad = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColDias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIvaExento = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.ColTasaIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTasaIEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteIEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTasaIVARet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteIVARet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTasaISH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImporteISH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIEDU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIncluyeIEDU = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stiImpLocales = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DataGridViewButtonXColumn1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewButtonXColumn2 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewButtonXColumn3 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.rmiISH = New DevComponents.DotNetBar.RadialMenuItem()
        Me.rmi5Mill = New DevComponents.DotNetBar.RadialMenuItem()
        Me.rmiCedular = New DevComponents.DotNetBar.RadialMenuItem()
        Me.DataGridViewButtonXColumn4 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.lblFolios1 = New DevComponents.DotNetBar.LabelX()
        Me.lblFoliosResumen1 = New DevComponents.DotNetBar.LabelX()
        Me.panelEx1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.StateBar1.SuspendLayout()
        CType(Me.supTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.supTotales.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.dgvImpuestosLocales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.txtPropina)
        Me.panelEx1.Controls.Add(Me.txtObservacion)
        Me.panelEx1.Controls.Add(Me.GroupBox2)
        Me.panelEx1.Controls.Add(Me.GroupBox1)
        Me.panelEx1.Controls.Add(Me.lblNuevoCFDI)
        Me.panelEx1.Controls.Add(Me.btnAgregarPropina)
        Me.panelEx1.Controls.Add(Me.lblNota)
        Me.panelEx1.Controls.Add(Me.chbPropinasPorcentaje)
        Me.panelEx1.Controls.Add(Me.GroupPanel2)
        Me.panelEx1.Controls.Add(Me.GroupPanel1)
        Me.panelEx1.Controls.Add(Me.btnDescuento)
        Me.panelEx1.Controls.Add(Me.btnPago)
        Me.panelEx1.Controls.Add(Me.StateBar1)
        Me.panelEx1.Controls.Add(Me.btnVistaPreeliminar)
        Me.panelEx1.Controls.Add(Me.supTotales)
        Me.panelEx1.Controls.Add(Me.dgvProductos)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(850, 550)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'txtPropina
        '
        Me.txtPropina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropina.Location = New System.Drawing.Point(647, 348)
        Me.txtPropina.Name = "txtPropina"
        Me.txtPropina.Size = New System.Drawing.Size(57, 22)
        Me.txtPropina.TabIndex = 59
        Me.txtPropina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtObservacion
        '
        Me.txtObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObservacion.Location = New System.Drawing.Point(72, 83)
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(769, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtObservacion, New DevComponents.DotNetBar.SuperTooltipInfo("Observaciones del Comprobante", "Doble click para insertar texto enriquecido.", "Agregue información adicional a su factura para que sea representada en su PDF. " & _
                "Es posible copiar y pegar texto con formato. NOTA: Esta información no es refleja" & _
                "da en el XML del CFDI.", Global.My.Resources.Resources.text_signature, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.txtObservacion.TabIndex = 1
        Me.txtObservacion.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtObservacion, "Doble click para insertar texto enriquecido.")
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chbGenerarPDF)
        Me.GroupBox2.Controls.Add(Me.Line1)
        Me.GroupBox2.Controls.Add(Me.chbEnviarCorreo)
        Me.GroupBox2.Controls.Add(Me.cbxImpresora)
        Me.GroupBox2.Controls.Add(Me.rbTicket)
        Me.GroupBox2.Controls.Add(Me.rbPapel)
        Me.GroupBox2.Controls.Add(Me.chbImprimir)
        Me.GroupBox2.Location = New System.Drawing.Point(281, 371)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(558, 61)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opciones"
        '
        'chbGenerarPDF
        '
        Me.chbGenerarPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbGenerarPDF.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbGenerarPDF.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbGenerarPDF.Location = New System.Drawing.Point(229, 16)
        Me.chbGenerarPDF.Name = "chbGenerarPDF"
        Me.chbGenerarPDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbGenerarPDF.Size = New System.Drawing.Size(294, 15)
        Me.chbGenerarPDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbGenerarPDF.TabIndex = 5
        Me.chbGenerarPDF.Text = "Generar PDF automáticamente"
        Me.ToolTip1.SetToolTip(Me.chbGenerarPDF, "Se genera de forma automática la representación impresa en formato PDF del comprob" & _
                "ante.")
        '
        'Line1
        '
        Me.Line1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Line1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.Line1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Line1.Location = New System.Drawing.Point(213, 12)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(10, 45)
        Me.Line1.TabIndex = 4
        Me.Line1.Text = "Line1"
        Me.Line1.VerticalLine = True
        '
        'chbEnviarCorreo
        '
        Me.chbEnviarCorreo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbEnviarCorreo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbEnviarCorreo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbEnviarCorreo.Location = New System.Drawing.Point(229, 37)
        Me.chbEnviarCorreo.Name = "chbEnviarCorreo"
        Me.chbEnviarCorreo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbEnviarCorreo.Size = New System.Drawing.Size(309, 25)
        Me.chbEnviarCorreo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbEnviarCorreo.TabIndex = 6
        Me.chbEnviarCorreo.Text = "Enviar al cliente por correo electrónico"
        Me.ToolTip1.SetToolTip(Me.chbEnviarCorreo, "Envía automáticamente el XML y PDF al correo del cliente al genera el comprobante" & _
                ".")
        '
        'cbxImpresora
        '
        Me.cbxImpresora.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbxImpresora.DisplayMember = "Text"
        Me.cbxImpresora.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.Enabled = False
        Me.cbxImpresora.FormattingEnabled = True
        Me.cbxImpresora.ItemHeight = 16
        Me.cbxImpresora.Location = New System.Drawing.Point(7, 34)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(195, 22)
        Me.cbxImpresora.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxImpresora.TabIndex = 3
        '
        'rbTicket
        '
        Me.rbTicket.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbTicket.AutoSize = True
        Me.rbTicket.BackColor = System.Drawing.Color.Transparent
        Me.rbTicket.Enabled = False
        Me.rbTicket.Location = New System.Drawing.Point(88, 13)
        Me.rbTicket.Name = "rbTicket"
        Me.rbTicket.Size = New System.Drawing.Size(54, 17)
        Me.rbTicket.TabIndex = 1
        Me.rbTicket.Text = "Ticket"
        Me.rbTicket.UseVisualStyleBackColor = False
        '
        'rbPapel
        '
        Me.rbPapel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPapel.AutoSize = True
        Me.rbPapel.BackColor = System.Drawing.Color.Transparent
        Me.rbPapel.Checked = True
        Me.rbPapel.Enabled = False
        Me.rbPapel.Location = New System.Drawing.Point(145, 13)
        Me.rbPapel.Name = "rbPapel"
        Me.rbPapel.Size = New System.Drawing.Size(62, 17)
        Me.rbPapel.TabIndex = 2
        Me.rbPapel.TabStop = True
        Me.rbPapel.Text = "Normal"
        Me.rbPapel.UseVisualStyleBackColor = False
        '
        'chbImprimir
        '
        Me.chbImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbImprimir.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbImprimir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbImprimir.Location = New System.Drawing.Point(8, 10)
        Me.chbImprimir.Name = "chbImprimir"
        Me.chbImprimir.Size = New System.Drawing.Size(77, 23)
        Me.chbImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbImprimir.TabIndex = 0
        Me.chbImprimir.Text = "¿Imprimir?"
        Me.ToolTip1.SetToolTip(Me.chbImprimir, "Imprime de forma automática el comprobante.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnADO)
        Me.GroupBox1.Controls.Add(Me.btnComplementos)
        Me.GroupBox1.Controls.Add(Me.btnCIEDU)
        Me.GroupBox1.Location = New System.Drawing.Point(281, 438)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(558, 51)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Complementos"
        '
        'btnADO
        '
        Me.btnADO.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnADO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnADO.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnADO.Enabled = False
        Me.btnADO.Image = Global.My.Resources.Resources.LogoADO2
        Me.btnADO.Location = New System.Drawing.Point(211, 21)
        Me.btnADO.Name = "btnADO"
        Me.btnADO.Size = New System.Drawing.Size(103, 23)
        Me.btnADO.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnADO.TabIndex = 2
        Me.btnADO.Text = "Addendas"
        '
        'btnComplementos
        '
        Me.btnComplementos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnComplementos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnComplementos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnComplementos.Enabled = False
        Me.btnComplementos.Image = Global.My.Resources.Resources.Producto
        Me.btnComplementos.Location = New System.Drawing.Point(102, 21)
        Me.btnComplementos.Name = "btnComplementos"
        Me.btnComplementos.Size = New System.Drawing.Size(103, 23)
        Me.btnComplementos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnComplementos, New DevComponents.DotNetBar.SuperTooltipInfo("Complemento de Donatarias", "Solo válido para instituciones donatarias autorizadas.", "Complemento para generar CFDI para donativos.", Global.My.Resources.Resources.heart1, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.btnComplementos.TabIndex = 1
        Me.btnComplementos.Text = "Complementos"
        '
        'btnCIEDU
        '
        Me.btnCIEDU.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCIEDU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCIEDU.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCIEDU.Enabled = False
        Me.btnCIEDU.Image = Global.My.Resources.Resources.books
        Me.btnCIEDU.Location = New System.Drawing.Point(8, 21)
        Me.btnCIEDU.Name = "btnCIEDU"
        Me.btnCIEDU.Size = New System.Drawing.Size(86, 23)
        Me.btnCIEDU.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnCIEDU, New DevComponents.DotNetBar.SuperTooltipInfo("Complemento Concepto de Instituciones Educativas Privadas", "", resources.GetString("btnCIEDU.SuperTooltip"), Global.My.Resources.Resources.books1, CType(resources.GetObject("btnCIEDU.SuperTooltip1"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.btnCIEDU.TabIndex = 0
        Me.btnCIEDU.Text = "Educativo"
        '
        'lblNuevoCFDI
        '
        Me.lblNuevoCFDI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblNuevoCFDI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNuevoCFDI.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNuevoCFDI.Location = New System.Drawing.Point(490, 344)
        Me.lblNuevoCFDI.MinimumSize = New System.Drawing.Size(113, 28)
        Me.lblNuevoCFDI.Name = "lblNuevoCFDI"
        Me.lblNuevoCFDI.Size = New System.Drawing.Size(157, 28)
        Me.lblNuevoCFDI.TabIndex = 5
        Me.lblNuevoCFDI.Text = "Nuevo CFDI"
        Me.lblNuevoCFDI.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'btnAgregarPropina
        '
        Me.btnAgregarPropina.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregarPropina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarPropina.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAgregarPropina.Location = New System.Drawing.Point(742, 348)
        Me.btnAgregarPropina.Name = "btnAgregarPropina"
        Me.btnAgregarPropina.Size = New System.Drawing.Size(91, 23)
        Me.btnAgregarPropina.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAgregarPropina.TabIndex = 8
        Me.btnAgregarPropina.Text = "Agregar Propina"
        Me.btnAgregarPropina.Visible = False
        '
        'lblNota
        '
        Me.lblNota.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblNota.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNota.Location = New System.Drawing.Point(284, 349)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(203, 21)
        Me.lblNota.TabIndex = 4
        Me.lblNota.Text = "* "
        Me.lblNota.Visible = False
        '
        'chbPropinasPorcentaje
        '
        Me.chbPropinasPorcentaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbPropinasPorcentaje.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbPropinasPorcentaje.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbPropinasPorcentaje.Location = New System.Drawing.Point(710, 349)
        Me.chbPropinasPorcentaje.Name = "chbPropinasPorcentaje"
        Me.chbPropinasPorcentaje.Size = New System.Drawing.Size(26, 23)
        Me.chbPropinasPorcentaje.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbPropinasPorcentaje.TabIndex = 7
        Me.chbPropinasPorcentaje.Text = "%"
        Me.chbPropinasPorcentaje.Visible = False
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Location = New System.Drawing.Point(0, 1)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(847, 110)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 0
        Me.GroupPanel2.Text = "Comprobante"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 10
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelX10, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cbxTipoDeComprobante, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNoProv, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblOrdComp, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtOrdComp, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNoProv, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.dtpHora, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblHora, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFolio, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelX9, 6, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 28)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(835, 27)
        Me.TableLayoutPanel2.TabIndex = 20
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX10.Location = New System.Drawing.Point(3, 3)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(52, 21)
        Me.LabelX10.TabIndex = 8
        Me.LabelX10.Text = "Tipo:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxTipoDeComprobante
        '
        Me.cbxTipoDeComprobante.DisplayMember = "Text"
        Me.cbxTipoDeComprobante.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbxTipoDeComprobante.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoDeComprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoDeComprobante.FormattingEnabled = True
        Me.cbxTipoDeComprobante.ItemHeight = 16
        Me.cbxTipoDeComprobante.Location = New System.Drawing.Point(61, 3)
        Me.cbxTipoDeComprobante.Name = "cbxTipoDeComprobante"
        Me.cbxTipoDeComprobante.Size = New System.Drawing.Size(186, 22)
        Me.cbxTipoDeComprobante.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxTipoDeComprobante.TabIndex = 9
        '
        'lblNoProv
        '
        Me.lblNoProv.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblNoProv.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNoProv.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoProv.Location = New System.Drawing.Point(253, 3)
        Me.lblNoProv.Name = "lblNoProv"
        Me.lblNoProv.Size = New System.Drawing.Size(52, 21)
        Me.lblNoProv.TabIndex = 10
        Me.lblNoProv.Text = "No. Prov.:"
        Me.lblNoProv.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblNoProv.Visible = False
        '
        'lblOrdComp
        '
        Me.lblOrdComp.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblOrdComp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOrdComp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOrdComp.Location = New System.Drawing.Point(377, 3)
        Me.lblOrdComp.Name = "lblOrdComp"
        Me.lblOrdComp.Size = New System.Drawing.Size(60, 21)
        Me.lblOrdComp.TabIndex = 12
        Me.lblOrdComp.Text = "Ord. Comp:"
        Me.lblOrdComp.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblOrdComp.Visible = False
        '
        'txtOrdComp
        '
        Me.txtOrdComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtOrdComp.Border.Class = "TextBoxBorder"
        Me.txtOrdComp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOrdComp.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOrdComp.ForeColor = System.Drawing.Color.Black
        Me.txtOrdComp.Location = New System.Drawing.Point(443, 3)
        Me.txtOrdComp.MaxLength = 255
        Me.txtOrdComp.Name = "txtOrdComp"
        Me.txtOrdComp.Size = New System.Drawing.Size(52, 22)
        Me.txtOrdComp.TabIndex = 13
        Me.txtOrdComp.Visible = False
        '
        'txtNoProv
        '
        Me.txtNoProv.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoProv.Border.Class = "TextBoxBorder"
        Me.txtNoProv.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoProv.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtNoProv.ForeColor = System.Drawing.Color.Black
        Me.txtNoProv.Location = New System.Drawing.Point(311, 3)
        Me.txtNoProv.MaxLength = 255
        Me.txtNoProv.Name = "txtNoProv"
        Me.txtNoProv.Size = New System.Drawing.Size(60, 22)
        Me.txtNoProv.TabIndex = 11
        Me.txtNoProv.Visible = False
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
        Me.dtpHora.Dock = System.Windows.Forms.DockStyle.Top
        Me.dtpHora.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.dtpHora.IsPopupCalendarOpen = False
        Me.dtpHora.Location = New System.Drawing.Point(708, 3)
        '
        '
        '
        Me.dtpHora.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHora.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHora.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpHora.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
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
        Me.dtpHora.Size = New System.Drawing.Size(124, 22)
        Me.dtpHora.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpHora.TabIndex = 17
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblHora.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHora.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHora.Location = New System.Drawing.Point(667, 3)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(35, 21)
        Me.lblHora.TabIndex = 16
        Me.lblHora.Text = "Hora:"
        Me.lblHora.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolio.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFolio.ForeColor = System.Drawing.Color.Black
        Me.txtFolio.Location = New System.Drawing.Point(546, 3)
        Me.txtFolio.MaxLength = 6
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(115, 22)
        Me.txtFolio.TabIndex = 15
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX9.Location = New System.Drawing.Point(501, 3)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(39, 21)
        Me.LabelX9.TabIndex = 14
        Me.LabelX9.Text = "Folio:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpFecha, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX8, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxEmpresa, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chbSucursal, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX7, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxSerie, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxSucursales, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(835, 27)
        Me.TableLayoutPanel1.TabIndex = 19
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX3.Location = New System.Drawing.Point(3, 3)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(52, 21)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Empresa:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.dtpFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(709, 3)
        '
        '
        '
        Me.dtpFecha.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFecha.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFecha.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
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
        Me.dtpFecha.Size = New System.Drawing.Size(123, 22)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpFecha.TabIndex = 7
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX8.Location = New System.Drawing.Point(668, 3)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(35, 21)
        Me.LabelX8.TabIndex = 6
        Me.LabelX8.Text = "Fecha:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(61, 3)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(186, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEmpresa.TabIndex = 1
        '
        'chbSucursal
        '
        Me.chbSucursal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbSucursal.Dock = System.Windows.Forms.DockStyle.Top
        Me.chbSucursal.Location = New System.Drawing.Point(253, 3)
        Me.chbSucursal.Name = "chbSucursal"
        Me.chbSucursal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbSucursal.Size = New System.Drawing.Size(60, 21)
        Me.chbSucursal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbSucursal.TabIndex = 2
        Me.chbSucursal.Text = "Sucursal:"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX7.Location = New System.Drawing.Point(502, 3)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(39, 21)
        Me.LabelX7.TabIndex = 4
        Me.LabelX7.Text = "Serie:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxSerie
        '
        Me.cbxSerie.DisplayMember = "Text"
        Me.cbxSerie.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbxSerie.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.FormattingEnabled = True
        Me.cbxSerie.ItemHeight = 16
        Me.cbxSerie.Location = New System.Drawing.Point(547, 3)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(115, 22)
        Me.cbxSerie.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxSerie.TabIndex = 5
        '
        'cbxSucursales
        '
        Me.cbxSucursales.DisplayMember = "Text"
        Me.cbxSucursales.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbxSucursales.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSucursales.Enabled = False
        Me.cbxSucursales.FormattingEnabled = True
        Me.cbxSucursales.ItemHeight = 16
        Me.cbxSucursales.Location = New System.Drawing.Point(319, 3)
        Me.cbxSucursales.Name = "cbxSucursales"
        Me.cbxSucursales.Size = New System.Drawing.Size(177, 22)
        Me.cbxSucursales.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxSucursales.TabIndex = 3
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(3, 61)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(66, 23)
        Me.LabelX2.TabIndex = 18
        Me.LabelX2.Text = "Observación:"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.txtCorreoCliente)
        Me.GroupPanel1.Controls.Add(Me.txtRFCCliente)
        Me.GroupPanel1.Controls.Add(Me.txtNombreCliente)
        Me.GroupPanel1.Controls.Add(Me.btnCliente)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 116)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(847, 58)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 2
        Me.GroupPanel1.Text = "Receptor "
        '
        'txtCorreoCliente
        '
        Me.txtCorreoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCorreoCliente.Border.Class = "TextBoxBorder"
        Me.txtCorreoCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreoCliente.ForeColor = System.Drawing.Color.Black
        Me.txtCorreoCliente.Location = New System.Drawing.Point(644, 3)
        Me.txtCorreoCliente.Name = "txtCorreoCliente"
        Me.txtCorreoCliente.ReadOnly = True
        Me.txtCorreoCliente.Size = New System.Drawing.Size(107, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCorreoCliente, New DevComponents.DotNetBar.SuperTooltipInfo("Envío por correo automático", "", "En las versiones mas avanzadas, el envío del CFDI se realiza inmediatamente despu" & _
                "és del timbrado.", Global.My.Resources.Resources.SendEmail, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.txtCorreoCliente.TabIndex = 5
        '
        'txtRFCCliente
        '
        Me.txtRFCCliente.AcceptsReturn = True
        Me.txtRFCCliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtRFCCliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRFCCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFCCliente.Border.Class = "TextBoxBorder"
        Me.txtRFCCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCCliente.ForeColor = System.Drawing.Color.Black
        Me.txtRFCCliente.Location = New System.Drawing.Point(34, 3)
        Me.txtRFCCliente.Name = "txtRFCCliente"
        Me.txtRFCCliente.Size = New System.Drawing.Size(106, 22)
        Me.txtRFCCliente.TabIndex = 1
        '
        'txtNombreCliente
        '
        Me.txtNombreCliente.AcceptsReturn = True
        Me.txtNombreCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreCliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtNombreCliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNombreCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombreCliente.Border.Class = "TextBoxBorder"
        Me.txtNombreCliente.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreCliente.ForeColor = System.Drawing.Color.Black
        Me.txtNombreCliente.Location = New System.Drawing.Point(204, 3)
        Me.txtNombreCliente.Name = "txtNombreCliente"
        Me.txtNombreCliente.Size = New System.Drawing.Size(385, 22)
        Me.txtNombreCliente.TabIndex = 3
        '
        'btnCliente
        '
        Me.btnCliente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCliente.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCliente.Image = Global.My.Resources.Resources.Cliente
        Me.btnCliente.Location = New System.Drawing.Point(766, 3)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(70, 23)
        Me.btnCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCliente.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem3, Me.txtCodigoCliente})
        Me.SuperTooltip1.SetSuperTooltip(Me.btnCliente, New DevComponents.DotNetBar.SuperTooltipInfo("Introducir datos del cliente", "Nota: Una vez agregado un cliente, puede modificar y guardar los datos de su clien" & _
                "te dando clic nuevamente.", "Agregue un receptor buscando en su catalogo de clientes. Los clientes tienen que ser " & _
                "agregados previamente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), Global.My.Resources.Resources.Cliente32, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray, True, True, New System.Drawing.Size(300, 100)))
        Me.btnCliente.TabIndex = 6
        Me.btnCliente.Text = "Cliente"
        Me.ToolTip1.SetToolTip(Me.btnCliente, "Agregar cliente (Receptor) nuevo o desde catálogo.")
        '
        'LabelItem3
        '
        Me.LabelItem3.GlobalItem = False
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "Cargar por código:"
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.GlobalItem = False
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Tag = "a"
        Me.txtCodigoCliente.TextBoxWidth = 120
        Me.txtCodigoCliente.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(142, 3)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(60, 23)
        Me.LabelX6.TabIndex = 2
        Me.LabelX6.Text = "Nombre:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(0, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(32, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "RFC:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(587, 3)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(55, 23)
        Me.LabelX11.TabIndex = 4
        Me.LabelX11.Text = "Correo:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnDescuento
        '
        Me.btnDescuento.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDescuento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDescuento.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDescuento.Image = Global.My.Resources.Resources.Descuento1
        Me.btnDescuento.Location = New System.Drawing.Point(400, 495)
        Me.btnDescuento.Name = "btnDescuento"
        Me.btnDescuento.Size = New System.Drawing.Size(86, 23)
        Me.btnDescuento.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnDescuento, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar descuento a los conceptos", "", "Puede agregar un descuento ya sea por porcentaje o cantidad a todos los conceptos d" & _
                "e su comprobante, así como una descripción que saldrá impresa.", Global.My.Resources.Resources.coins_delete, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.btnDescuento.TabIndex = 11
        Me.btnDescuento.Text = "Descto"
        '
        'btnPago
        '
        Me.btnPago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPago.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPago.Image = Global.My.Resources.Resources.Pago
        Me.btnPago.Location = New System.Drawing.Point(490, 495)
        Me.btnPago.Name = "btnPago"
        Me.btnPago.Size = New System.Drawing.Size(86, 23)
        Me.btnPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnPago, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar detalles del pago", "", "Define detalles relacionados al pago del comprobante, como: tipo, condiciones, meto" & _
                "do, número de cuenta, banco y demás.", Global.My.Resources.Resources.total_plan_cost, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.btnPago.TabIndex = 12
        Me.btnPago.Text = "Def. pago"
        '
        'StateBar1
        '
        '
        '
        '
        Me.StateBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.StateBar1.ContainerControlProcessDialogKey = True
        Me.StateBar1.Controls.Add(Me.pgbFolios)
        Me.StateBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StateBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateBar1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.StateBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblEstatus, Me.pbFactura})
        Me.StateBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.StateBar1.Location = New System.Drawing.Point(0, 528)
        Me.StateBar1.Name = "StateBar1"
        Me.StateBar1.Size = New System.Drawing.Size(850, 22)
        Me.StateBar1.TabIndex = 9
        '
        'pgbFolios
        '
        Me.pgbFolios.Location = New System.Drawing.Point(473, 2)
        Me.pgbFolios.Name = "pgbFolios"
        Me.pgbFolios.Size = New System.Drawing.Size(200, 18)
        Me.pgbFolios.TabIndex = 0
        Me.pgbFolios.Visible = False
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
        Me.pbFactura.ChunkColor = System.Drawing.Color.Silver
        Me.pbFactura.ChunkColor2 = System.Drawing.Color.Red
        Me.pbFactura.ChunkGradientAngle = 0!
        Me.pbFactura.Height = 18
        Me.pbFactura.Maximum = 4
        Me.pbFactura.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.pbFactura.Name = "pbFactura"
        Me.pbFactura.RecentlyUsed = False
        Me.pbFactura.TextVisible = True
        Me.pbFactura.Width = 250
        '
        'btnVistaPreeliminar
        '
        Me.btnVistaPreeliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVistaPreeliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVistaPreeliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnVistaPreeliminar.Image = CType(resources.GetObject("btnVistaPreeliminar.Image"), System.Drawing.Image)
        Me.btnVistaPreeliminar.Location = New System.Drawing.Point(580, 495)
        Me.btnVistaPreeliminar.Name = "btnVistaPreeliminar"
        Me.btnVistaPreeliminar.Size = New System.Drawing.Size(86, 23)
        Me.btnVistaPreeliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnVistaPreeliminar, New DevComponents.DotNetBar.SuperTooltipInfo("Muestra una vista previa del comprobante", "NOTA: Este documento NO TIENE VALIDEZ", "Genera en una vista prelimnar de su comprobante en forma impresa.", Global.My.Resources.Resources.NotaCredito, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.btnVistaPreeliminar.TabIndex = 13
        Me.btnVistaPreeliminar.Text = "Vista prev."
        '
        'supTotales
        '
        Me.supTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.supTotales.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.supTotales.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.supTotales.ControlBox.MenuBox.Name = ""
        Me.supTotales.ControlBox.MenuBox.Visible = False
        Me.supTotales.ControlBox.Name = ""
        Me.supTotales.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.supTotales.ControlBox.MenuBox, Me.supTotales.ControlBox.CloseBox})
        Me.supTotales.Controls.Add(Me.SuperTabControlPanel1)
        Me.supTotales.Controls.Add(Me.SuperTabControlPanel5)
        Me.supTotales.Controls.Add(Me.SuperTabControlPanel2)
        Me.supTotales.ForeColor = System.Drawing.Color.Black
        Me.supTotales.Location = New System.Drawing.Point(3, 348)
        Me.supTotales.Name = "supTotales"
        Me.supTotales.ReorderTabsEnabled = True
        Me.supTotales.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.supTotales.SelectedTabIndex = 0
        Me.supTotales.Size = New System.Drawing.Size(272, 176)
        Me.supTotales.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.supTotales.TabIndex = 58
        Me.supTotales.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabTotales, Me.tabImpuestos, Me.tabImpLocales})
        Me.supTotales.Text = "Impuestos"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.lblImpuestosLocales)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotalImpuestosLocales)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX31)
        Me.SuperTabControlPanel1.Controls.Add(Me.lblPropinas)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtPropinas)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX35)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotalImpuestos)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX33)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtSubtotalNeto)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtDescuento)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX30)
        Me.SuperTabControlPanel1.Controls.Add(Me.labelX4)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotal)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtSubtotal)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 27)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(272, 149)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.tabTotales
        '
        'lblImpuestosLocales
        '
        Me.lblImpuestosLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblImpuestosLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblImpuestosLocales.ForeColor = System.Drawing.Color.Black
        Me.lblImpuestosLocales.Location = New System.Drawing.Point(4, 73)
        Me.lblImpuestosLocales.Name = "lblImpuestosLocales"
        Me.lblImpuestosLocales.Size = New System.Drawing.Size(134, 15)
        Me.lblImpuestosLocales.TabIndex = 44
        Me.lblImpuestosLocales.Text = "Impuestos locales:"
        Me.lblImpuestosLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotalImpuestosLocales
        '
        Me.txtTotalImpuestosLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTotalImpuestosLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalImpuestosLocales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalImpuestosLocales.Location = New System.Drawing.Point(142, 73)
        Me.txtTotalImpuestosLocales.Name = "txtTotalImpuestosLocales"
        Me.txtTotalImpuestosLocales.Size = New System.Drawing.Size(120, 15)
        Me.txtTotalImpuestosLocales.TabIndex = 45
        Me.txtTotalImpuestosLocales.Text = "$0.00"
        Me.txtTotalImpuestosLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX31
        '
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.ForeColor = System.Drawing.Color.Black
        Me.LabelX31.Location = New System.Drawing.Point(4, 22)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(134, 15)
        Me.LabelX31.TabIndex = 38
        Me.LabelX31.Text = "Descuento:"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblPropinas
        '
        Me.lblPropinas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblPropinas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPropinas.ForeColor = System.Drawing.Color.Black
        Me.lblPropinas.Location = New System.Drawing.Point(4, 89)
        Me.lblPropinas.Name = "lblPropinas"
        Me.lblPropinas.Size = New System.Drawing.Size(134, 15)
        Me.lblPropinas.TabIndex = 42
        Me.lblPropinas.Text = "**Propinas:"
        Me.lblPropinas.TextAlignment = System.Drawing.StringAlignment.Far
        Me.ToolTip1.SetToolTip(Me.lblPropinas, "Las propinas no son reflejadas en el XML, sólo son vizualizadas en formato impres" & _
                "o.")
        Me.lblPropinas.Visible = False
        '
        'txtPropinas
        '
        Me.txtPropinas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtPropinas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPropinas.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropinas.Location = New System.Drawing.Point(142, 89)
        Me.txtPropinas.Name = "txtPropinas"
        Me.txtPropinas.Size = New System.Drawing.Size(120, 15)
        Me.txtPropinas.TabIndex = 43
        Me.txtPropinas.Text = "$0.00"
        Me.txtPropinas.TextAlignment = System.Drawing.StringAlignment.Far
        Me.ToolTip1.SetToolTip(Me.txtPropinas, "Las propinas no son reflejadas en el XML, sólo son vizualizadas en formato impres" & _
                "o.")
        Me.txtPropinas.Visible = False
        '
        'LabelX35
        '
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.ForeColor = System.Drawing.Color.Black
        Me.LabelX35.Location = New System.Drawing.Point(4, 56)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(134, 15)
        Me.LabelX35.TabIndex = 42
        Me.LabelX35.Text = "Impuestos federales:"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotalImpuestos
        '
        Me.txtTotalImpuestos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTotalImpuestos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalImpuestos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalImpuestos.Location = New System.Drawing.Point(142, 56)
        Me.txtTotalImpuestos.Name = "txtTotalImpuestos"
        Me.txtTotalImpuestos.Size = New System.Drawing.Size(120, 15)
        Me.txtTotalImpuestos.TabIndex = 43
        Me.txtTotalImpuestos.Text = "$0.00"
        Me.txtTotalImpuestos.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX33
        '
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.ForeColor = System.Drawing.Color.Black
        Me.LabelX33.Location = New System.Drawing.Point(4, 39)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(134, 15)
        Me.LabelX33.TabIndex = 40
        Me.LabelX33.Text = "Subtotal Neto:"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSubtotalNeto
        '
        Me.txtSubtotalNeto.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtSubtotalNeto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubtotalNeto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotalNeto.Location = New System.Drawing.Point(142, 39)
        Me.txtSubtotalNeto.Name = "txtSubtotalNeto"
        Me.txtSubtotalNeto.Size = New System.Drawing.Size(120, 15)
        Me.txtSubtotalNeto.TabIndex = 41
        Me.txtSubtotalNeto.Text = "$0.00"
        Me.txtSubtotalNeto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDescuento
        '
        Me.txtDescuento.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtDescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescuento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(142, 22)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(120, 15)
        Me.txtDescuento.TabIndex = 39
        Me.txtDescuento.Text = "$0.00"
        Me.txtDescuento.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX30
        '
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.ForeColor = System.Drawing.Color.Black
        Me.LabelX30.Location = New System.Drawing.Point(4, 5)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(134, 15)
        Me.LabelX30.TabIndex = 36
        Me.LabelX30.Text = "Subtotal:"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'labelX4
        '
        Me.labelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.labelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX4.ForeColor = System.Drawing.Color.Black
        Me.labelX4.Location = New System.Drawing.Point(50, 126)
        Me.labelX4.Name = "labelX4"
        Me.labelX4.Size = New System.Drawing.Size(88, 15)
        Me.labelX4.TabIndex = 36
        Me.labelX4.Text = "TOTAL:"
        Me.labelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(142, 126)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(120, 15)
        Me.txtTotal.TabIndex = 37
        Me.txtTotal.Text = "$0.00"
        Me.txtTotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSubtotal
        '
        Me.txtSubtotal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubtotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotal.Location = New System.Drawing.Point(142, 5)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(120, 15)
        Me.txtSubtotal.TabIndex = 37
        Me.txtSubtotal.Text = "$0.00"
        Me.txtSubtotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'tabTotales
        '
        Me.tabTotales.AttachedControl = Me.SuperTabControlPanel1
        Me.tabTotales.GlobalItem = False
        Me.tabTotales.Name = "tabTotales"
        Me.tabTotales.Text = "Totales"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.lblTotalRetencionesLocales)
        Me.SuperTabControlPanel5.Controls.Add(Me.dgvImpuestosLocales)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtRetencionesLocales)
        Me.SuperTabControlPanel5.Controls.Add(Me.lbltotalTrasladosLocales)
        Me.SuperTabControlPanel5.Controls.Add(Me.txtTrasladosLocales)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(272, 176)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabImpLocales
        '
        'lblTotalRetencionesLocales
        '
        Me.lblTotalRetencionesLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTotalRetencionesLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTotalRetencionesLocales.Location = New System.Drawing.Point(33, 124)
        Me.lblTotalRetencionesLocales.Name = "lblTotalRetencionesLocales"
        Me.lblTotalRetencionesLocales.Size = New System.Drawing.Size(158, 20)
        Me.lblTotalRetencionesLocales.TabIndex = 72
        Me.lblTotalRetencionesLocales.Text = "Total Retenciones Imp. Locales:"
        Me.lblTotalRetencionesLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvImpuestosLocales
        '
        Me.dgvImpuestosLocales.AllowUserToDeleteRows = False
        Me.dgvImpuestosLocales.AllowUserToResizeRows = False
        Me.dgvImpuestosLocales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvImpuestosLocales.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpuestosLocales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvImpuestosLocales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImpuestosLocales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.loc_ID, Me.quitarImpLoc, Me.loc_nombre, Me.loc_tasa, Me.loc_tipoimpuestoID, Me.ric_importe})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvImpuestosLocales.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvImpuestosLocales.EnableHeadersVisualStyles = False
        Me.dgvImpuestosLocales.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvImpuestosLocales.Location = New System.Drawing.Point(3, 3)
        Me.dgvImpuestosLocales.Name = "dgvImpuestosLocales"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpuestosLocales.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvImpuestosLocales.RowHeadersVisible = False
        Me.dgvImpuestosLocales.RowHeadersWidth = 20
        Me.dgvImpuestosLocales.Size = New System.Drawing.Size(266, 124)
        Me.dgvImpuestosLocales.TabIndex = 1
        '
        'loc_ID
        '
        Me.loc_ID.DataPropertyName = "loc_ID"
        Me.loc_ID.HeaderText = "ID"
        Me.loc_ID.Name = "loc_ID"
        Me.loc_ID.Visible = False
        Me.loc_ID.Width = 25
        '
        'quitarImpLoc
        '
        Me.quitarImpLoc.HeaderText = ""
        Me.quitarImpLoc.Name = "quitarImpLoc"
        Me.quitarImpLoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.quitarImpLoc.Width = 20
        '
        'loc_nombre
        '
        Me.loc_nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.loc_nombre.DataPropertyName = "loc_nombre"
        Me.loc_nombre.HeaderText = "Impuesto"
        Me.loc_nombre.Name = "loc_nombre"
        '
        'loc_tasa
        '
        Me.loc_tasa.DataPropertyName = "loc_tasa"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.loc_tasa.DefaultCellStyle = DataGridViewCellStyle24
        Me.loc_tasa.HeaderText = "%Tasa"
        Me.loc_tasa.Name = "loc_tasa"
        Me.loc_tasa.Width = 50
        '
        'loc_tipoimpuestoID
        '
        Me.loc_tipoimpuestoID.DataPropertyName = "loc_tipoimpuestoID"
        DataGridViewCellStyle28.NullValue = "1"
        Me.loc_tipoimpuestoID.DefaultCellStyle = DataGridViewCellStyle28
        Me.loc_tipoimpuestoID.HeaderText = "TipoImpuesto"
        Me.loc_tipoimpuestoID.Name = "loc_tipoimpuestoID"
        Me.loc_tipoimpuestoID.Visible = False
        Me.loc_tipoimpuestoID.Width = 20
        '
        'ric_importe
        '
        Me.ric_importe.DataPropertyName = "ric_importe"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "C"
        Me.ric_importe.DefaultCellStyle = DataGridViewCellStyle29
        Me.ric_importe.HeaderText = "Importe"
        Me.ric_importe.Name = "ric_importe"
        Me.ric_importe.Width = 70
        '
        'txtRetencionesLocales
        '
        Me.txtRetencionesLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtRetencionesLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRetencionesLocales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetencionesLocales.Location = New System.Drawing.Point(176, 123)
        Me.txtRetencionesLocales.Name = "txtRetencionesLocales"
        Me.txtRetencionesLocales.Size = New System.Drawing.Size(86, 20)
        Me.txtRetencionesLocales.TabIndex = 71
        Me.txtRetencionesLocales.Text = "$0.00"
        Me.txtRetencionesLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbltotalTrasladosLocales
        '
        Me.lbltotalTrasladosLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbltotalTrasladosLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbltotalTrasladosLocales.Location = New System.Drawing.Point(33, 107)
        Me.lbltotalTrasladosLocales.Name = "lbltotalTrasladosLocales"
        Me.lbltotalTrasladosLocales.Size = New System.Drawing.Size(158, 20)
        Me.lbltotalTrasladosLocales.TabIndex = 70
        Me.lbltotalTrasladosLocales.Text = "Total Traslados Imp. Locales:"
        Me.lbltotalTrasladosLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTrasladosLocales
        '
        Me.txtTrasladosLocales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTrasladosLocales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTrasladosLocales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrasladosLocales.Location = New System.Drawing.Point(176, 106)
        Me.txtTrasladosLocales.Name = "txtTrasladosLocales"
        Me.txtTrasladosLocales.Size = New System.Drawing.Size(86, 20)
        Me.txtTrasladosLocales.TabIndex = 69
        Me.txtTrasladosLocales.Text = "$0.00"
        Me.txtTrasladosLocales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'tabImpLocales
        '
        Me.tabImpLocales.AttachedControl = Me.SuperTabControlPanel5
        Me.tabImpLocales.GlobalItem = False
        Me.tabImpLocales.Name = "tabImpLocales"
        Me.tabImpLocales.Text = "Imp. Locales"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.chbIVA)
        Me.SuperTabControlPanel2.Controls.Add(Me.LabelX5)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtRetencionesFederales)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblTasaIVARet)
        Me.SuperTabControlPanel2.Controls.Add(Me.LabelX13)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtTrasladosFederales)
        Me.SuperTabControlPanel2.Controls.Add(Me.chbIEPS)
        Me.SuperTabControlPanel2.Controls.Add(Me.chbISRRet)
        Me.SuperTabControlPanel2.Controls.Add(Me.chbIVARet)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtIVARetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtISRRetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblTasaISRRetenido)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtIEPS)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblTasaIEPS)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtIVA)
        Me.SuperTabControlPanel2.Controls.Add(Me.lblTasalIVA)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(272, 176)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabImpuestos
        '
        'chbIVA
        '
        Me.chbIVA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbIVA.Checked = True
        Me.chbIVA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbIVA.CheckValue = "Y"
        Me.chbIVA.Location = New System.Drawing.Point(13, 13)
        Me.chbIVA.Name = "chbIVA"
        Me.chbIVA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbIVA.Size = New System.Drawing.Size(117, 21)
        Me.chbIVA.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbIVA.TabIndex = 77
        Me.chbIVA.Text = "Suma IVA"
        Me.chbIVA.ThreeState = True
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(5, 123)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(165, 20)
        Me.LabelX5.TabIndex = 76
        Me.LabelX5.Text = "Total Retenciones Imp. Federales:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRetencionesFederales
        '
        Me.txtRetencionesFederales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtRetencionesFederales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRetencionesFederales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetencionesFederales.Location = New System.Drawing.Point(176, 123)
        Me.txtRetencionesFederales.Name = "txtRetencionesFederales"
        Me.txtRetencionesFederales.Size = New System.Drawing.Size(86, 20)
        Me.txtRetencionesFederales.TabIndex = 75
        Me.txtRetencionesFederales.Text = "$0.00"
        Me.txtRetencionesFederales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblTasaIVARet
        '
        Me.lblTasaIVARet.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTasaIVARet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTasaIVARet.Location = New System.Drawing.Point(136, 76)
        Me.lblTasaIVARet.Name = "lblTasaIVARet"
        Me.lblTasaIVARet.Size = New System.Drawing.Size(50, 20)
        Me.lblTasaIVARet.TabIndex = 62
        Me.lblTasaIVARet.Text = "%:"
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(4, 106)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(166, 20)
        Me.LabelX13.TabIndex = 74
        Me.LabelX13.Text = "Total Traslados Imp. Federales:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTrasladosFederales
        '
        Me.txtTrasladosFederales.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtTrasladosFederales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTrasladosFederales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrasladosFederales.Location = New System.Drawing.Point(175, 106)
        Me.txtTrasladosFederales.Name = "txtTrasladosFederales"
        Me.txtTrasladosFederales.Size = New System.Drawing.Size(87, 20)
        Me.txtTrasladosFederales.TabIndex = 73
        Me.txtTrasladosFederales.Text = "$0.00"
        Me.txtTrasladosFederales.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chbIEPS
        '
        Me.chbIEPS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbIEPS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbIEPS.Location = New System.Drawing.Point(13, 34)
        Me.chbIEPS.Name = "chbIEPS"
        Me.chbIEPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbIEPS.Size = New System.Drawing.Size(117, 21)
        Me.chbIEPS.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbIEPS.TabIndex = 60
        Me.chbIEPS.Text = "Suma IEPS"
        '
        'chbISRRet
        '
        Me.chbISRRet.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbISRRet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbISRRet.Location = New System.Drawing.Point(13, 55)
        Me.chbISRRet.Name = "chbISRRet"
        Me.chbISRRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbISRRet.Size = New System.Drawing.Size(117, 21)
        Me.chbISRRet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbISRRet.TabIndex = 60
        Me.chbISRRet.Text = "Suma ISR Ret "
        '
        'chbIVARet
        '
        Me.chbIVARet.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chbIVARet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbIVARet.Location = New System.Drawing.Point(13, 76)
        Me.chbIVARet.Name = "chbIVARet"
        Me.chbIVARet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbIVARet.Size = New System.Drawing.Size(117, 21)
        Me.chbIVARet.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbIVARet.TabIndex = 60
        Me.chbIVARet.Text = "Suma IVA Ret "
        '
        'txtIVARetenido
        '
        Me.txtIVARetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtIVARetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIVARetenido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVARetenido.Location = New System.Drawing.Point(175, 76)
        Me.txtIVARetenido.Name = "txtIVARetenido"
        Me.txtIVARetenido.Size = New System.Drawing.Size(86, 20)
        Me.txtIVARetenido.TabIndex = 46
        Me.txtIVARetenido.Text = "$0.00"
        Me.txtIVARetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtISRRetenido
        '
        Me.txtISRRetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtISRRetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtISRRetenido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISRRetenido.Location = New System.Drawing.Point(175, 55)
        Me.txtISRRetenido.Name = "txtISRRetenido"
        Me.txtISRRetenido.Size = New System.Drawing.Size(86, 20)
        Me.txtISRRetenido.TabIndex = 42
        Me.txtISRRetenido.Text = "$0.00"
        Me.txtISRRetenido.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblTasaISRRetenido
        '
        Me.lblTasaISRRetenido.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTasaISRRetenido.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTasaISRRetenido.Location = New System.Drawing.Point(136, 55)
        Me.lblTasaISRRetenido.Name = "lblTasaISRRetenido"
        Me.lblTasaISRRetenido.Size = New System.Drawing.Size(50, 20)
        Me.lblTasaISRRetenido.TabIndex = 41
        Me.lblTasaISRRetenido.Text = "%:"
        '
        'txtIEPS
        '
        Me.txtIEPS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtIEPS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIEPS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIEPS.Location = New System.Drawing.Point(175, 34)
        Me.txtIEPS.Name = "txtIEPS"
        Me.txtIEPS.Size = New System.Drawing.Size(86, 20)
        Me.txtIEPS.TabIndex = 40
        Me.txtIEPS.Text = "$0.00"
        Me.txtIEPS.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblTasaIEPS
        '
        Me.lblTasaIEPS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTasaIEPS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTasaIEPS.Location = New System.Drawing.Point(136, 34)
        Me.lblTasaIEPS.Name = "lblTasaIEPS"
        Me.lblTasaIEPS.Size = New System.Drawing.Size(50, 20)
        Me.lblTasaIEPS.TabIndex = 39
        Me.lblTasaIEPS.Text = "%:"
        '
        'txtIVA
        '
        Me.txtIVA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.txtIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVA.Location = New System.Drawing.Point(175, 13)
        Me.txtIVA.Name = "txtIVA"
        Me.txtIVA.Size = New System.Drawing.Size(86, 20)
        Me.txtIVA.TabIndex = 38
        Me.txtIVA.Text = "$0.00"
        Me.txtIVA.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblTasalIVA
        '
        Me.lblTasalIVA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTasalIVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTasalIVA.Location = New System.Drawing.Point(136, 13)
        Me.lblTasalIVA.Name = "lblTasalIVA"
        Me.lblTasalIVA.Size = New System.Drawing.Size(50, 20)
        Me.lblTasalIVA.TabIndex = 0
        Me.lblTasalIVA.Text = "%:"
        '
        'tabImpuestos
        '
        Me.tabImpuestos.AttachedControl = Me.SuperTabControlPanel2
        Me.tabImpuestos.GlobalItem = False
        Me.tabImpuestos.Name = "tabImpuestos"
        Me.tabImpuestos.Text = "Imp. Federales"
        '
        'dgvProductos
        '
        Me.dgvProductos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProductos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.dgvProductos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNumero, Me.ColumnBuscar, Me.ColumnEliminar, Me.ColumnAgregar, Me.ColID, Me.ColCodigo, Me.ColDescripcion, Me.ColUnidad, Me.ColDias, Me.ColCantidad, Me.ColPrecio, Me.ColCosto, Me.ColDescuento, Me.ColIvaExento, Me.ColTasaIVA, Me.ColImporteIVA, Me.ColTasaIEPS, Me.ColImporteIEPS, Me.ColTasaIVARet, Me.ColImporteIVARet, Me.colTasaISH, Me.colImporteISH, Me.ColImporte, Me.ColIEDU, Me.ColIncluyeIEDU})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProductos.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvProductos.EnableHeadersVisualStyles = False
        Me.dgvProductos.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvProductos.Location = New System.Drawing.Point(1, 181)
        Me.dgvProductos.Name = "dgvProductos"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvProductos.RowHeadersVisible = False
        Me.dgvProductos.RowHeadersWidth = 21
        Me.dgvProductos.Size = New System.Drawing.Size(847, 161)
        Me.dgvProductos.TabIndex = 3
        '
        'ColNumero
        '
        Me.ColNumero.HeaderText = "#"
        Me.ColNumero.Name = "ColNumero"
        Me.ColNumero.ReadOnly = True
        Me.ColNumero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColNumero.Width = 25
        '
        'ColumnBuscar
        '
        Me.ColumnBuscar.HeaderText = ""
        Me.ColumnBuscar.Image = CType(resources.GetObject("ColumnBuscar.Image"), System.Drawing.Image)
        Me.ColumnBuscar.Name = "ColumnBuscar"
        Me.ColumnBuscar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnBuscar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnBuscar.Text = Nothing
        Me.ColumnBuscar.Width = 25
        '
        'ColumnEliminar
        '
        Me.ColumnEliminar.HeaderText = ""
        Me.ColumnEliminar.Image = CType(resources.GetObject("ColumnEliminar.Image"), System.Drawing.Image)
        Me.ColumnEliminar.Name = "ColumnEliminar"
        Me.ColumnEliminar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnEliminar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnEliminar.Text = Nothing
        Me.ColumnEliminar.Width = 25
        '
        'ColumnAgregar
        '
        Me.ColumnAgregar.HeaderText = "IEDU"
        Me.ColumnAgregar.HoverImage = CType(resources.GetObject("ColumnAgregar.HoverImage"), System.Drawing.Image)
        Me.ColumnAgregar.Image = CType(resources.GetObject("ColumnAgregar.Image"), System.Drawing.Image)
        Me.ColumnAgregar.Name = "ColumnAgregar"
        Me.ColumnAgregar.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnAgregar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnAgregar.Text = Nothing
        Me.ColumnAgregar.ToolTipText = "Agregar complemento educativo"
        Me.ColumnAgregar.Visible = False
        Me.ColumnAgregar.Width = 40
        '
        'ColID
        '
        DataGridViewCellStyle26.NullValue = "1"
        Me.ColID.DefaultCellStyle = DataGridViewCellStyle26
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Visible = False
        '
        'ColCodigo
        '
        DataGridViewCellStyle27.NullValue = " 1"
        Me.ColCodigo.DefaultCellStyle = DataGridViewCellStyle27
        Me.ColCodigo.HeaderText = "Código"
        Me.ColCodigo.Name = "ColCodigo"
        Me.ColCodigo.Width = 55
        '
        'ColDescripcion
        '
        Me.ColDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.NullValue = " "
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDescripcion.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColDescripcion.HeaderText = "Descripción"
        Me.ColDescripcion.MaxInputLength = 2000
        Me.ColDescripcion.Name = "ColDescripcion"
        '
        'ColUnidad
        '
        Me.ColUnidad.HeaderText = "Unidad"
        Me.ColUnidad.Name = "ColUnidad"
        Me.ColUnidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColUnidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColUnidad.Width = 70
        '
        'ColDias
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = "1"
        Me.ColDias.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColDias.HeaderText = "Dias"
        Me.ColDias.Name = "ColDias"
        Me.ColDias.Visible = False
        Me.ColDias.Width = 35
        '
        'ColCantidad
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.NullValue = "1"
        Me.ColCantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColCantidad.HeaderText = "Cant"
        Me.ColCantidad.Name = "ColCantidad"
        Me.ColCantidad.Width = 35
        '
        'ColPrecio
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "C"
        DataGridViewCellStyle5.NullValue = "1"
        Me.ColPrecio.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColPrecio.HeaderText = "Precio U."
        Me.ColPrecio.Name = "ColPrecio"
        Me.ColPrecio.Width = 70
        '
        'ColCosto
        '
        DataGridViewCellStyle6.NullValue = "0"
        Me.ColCosto.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColCosto.HeaderText = "Costo"
        Me.ColCosto.Name = "ColCosto"
        Me.ColCosto.Visible = False
        '
        'ColDescuento
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.NullValue = "0"
        Me.ColDescuento.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColDescuento.HeaderText = "Dsc$"
        Me.ColDescuento.Name = "ColDescuento"
        Me.ColDescuento.ReadOnly = True
        Me.ColDescuento.Width = 40
        '
        'ColIvaExento
        '
        Me.ColIvaExento.Checked = True
        Me.ColIvaExento.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ColIvaExento.CheckValue = Nothing
        Me.ColIvaExento.DataPropertyName = "ColIvaExento"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIvaExento.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColIvaExento.HeaderText = "Exento IVA"
        Me.ColIvaExento.Name = "ColIvaExento"
        Me.ColIvaExento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIvaExento.Width = 70
        '
        'ColTasaIVA
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.NullValue = "16"
        Me.ColTasaIVA.DefaultCellStyle = DataGridViewCellStyle16
        Me.ColTasaIVA.HeaderText = "IVA"
        Me.ColTasaIVA.Name = "ColTasaIVA"
        Me.ColTasaIVA.Width = 30
        '
        'ColImporteIVA
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.NullValue = "0.16"
        Me.ColImporteIVA.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColImporteIVA.HeaderText = "Imp. IVA"
        Me.ColImporteIVA.Name = "ColImporteIVA"
        Me.ColImporteIVA.Width = 55
        '
        'ColTasaIEPS
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.NullValue = "0"
        Me.ColTasaIEPS.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColTasaIEPS.HeaderText = "IEPS"
        Me.ColTasaIEPS.Name = "ColTasaIEPS"
        Me.ColTasaIEPS.Visible = False
        Me.ColTasaIEPS.Width = 35
        '
        'ColImporteIEPS
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle14.NullValue = "0"
        Me.ColImporteIEPS.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColImporteIEPS.HeaderText = "ImporteIEPS"
        Me.ColImporteIEPS.Name = "ColImporteIEPS"
        Me.ColImporteIEPS.ReadOnly = True
        Me.ColImporteIEPS.Visible = False
        '
        'ColTasaIVARet
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.NullValue = "0"
        Me.ColTasaIVARet.DefaultCellStyle = DataGridViewCellStyle21
        Me.ColTasaIVARet.FillWeight = 59.0!
        Me.ColTasaIVARet.HeaderText = "IVARet"
        Me.ColTasaIVARet.Name = "ColTasaIVARet"
        Me.ColTasaIVARet.Visible = False
        Me.ColTasaIVARet.Width = 59
        '
        'ColImporteIVARet
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.NullValue = "0"
        Me.ColImporteIVARet.DefaultCellStyle = DataGridViewCellStyle22
        Me.ColImporteIVARet.HeaderText = "ImporteIVARet"
        Me.ColImporteIVARet.Name = "ColImporteIVARet"
        Me.ColImporteIVARet.ReadOnly = True
        Me.ColImporteIVARet.Visible = False
        '
        'colTasaISH
        '
        Me.colTasaISH.DataPropertyName = "colTasaISH"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.NullValue = "3"
        Me.colTasaISH.DefaultCellStyle = DataGridViewCellStyle11
        Me.colTasaISH.HeaderText = "ISH"
        Me.colTasaISH.Name = "colTasaISH"
        Me.colTasaISH.Width = 30
        '
        'colImporteISH
        '
        Me.colImporteISH.DataPropertyName = "colImporteISH"
        DataGridViewCellStyle12.NullValue = "0"
        Me.colImporteISH.DefaultCellStyle = DataGridViewCellStyle12
        Me.colImporteISH.HeaderText = "ImporteISH"
        Me.colImporteISH.Name = "colImporteISH"
        Me.colImporteISH.Visible = False
        '
        'ColImporte
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.NullValue = "1"
        Me.ColImporte.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.ReadOnly = True
        Me.ColImporte.Width = 80
        '
        'ColIEDU
        '
        Me.ColIEDU.HeaderText = "ColumnIEDU"
        Me.ColIEDU.Name = "ColIEDU"
        Me.ColIEDU.Visible = False
        '
        'ColIncluyeIEDU
        '
        Me.ColIncluyeIEDU.HeaderText = "IEDU"
        Me.ColIncluyeIEDU.Name = "ColIncluyeIEDU"
        Me.ColIncluyeIEDU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIncluyeIEDU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColIncluyeIEDU.Visible = False
        Me.ColIncluyeIEDU.Width = 25
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Image = Global.My.Resources.Resources.Cancelar
        Me.cancelButton.Location = New System.Drawing.Point(754, 495)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(86, 23)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cancelButton, New DevComponents.DotNetBar.SuperTooltipInfo("Cancelar nuevo CFDI", "", "Cancela su operación de creación de nuevo CFDI y sale al menú anterior.", Global.My.Resources.Resources.Cancelar32, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.cancelButton.TabIndex = 15
        Me.cancelButton.Text = "&Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Image = Global.My.Resources.Resources.Aceptar
        Me.saveButton.Location = New System.Drawing.Point(670, 495)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(80, 23)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.saveButton, New DevComponents.DotNetBar.SuperTooltipInfo("Genera y envía su comprobante", "Nota: Sólo podrá generar su CFDI si cuenta con todos los datos necesarios.", "Generara su CFDI y lo envía al SAT con nuestro servicio web. Si no cuenta con conex" & _
                "ión a internet puede guardarlo una vez generado y enviarlo posteriormente.", Global.My.Resources.Resources.Aceptar32, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.saveButton.TabIndex = 14
        Me.saveButton.Text = "&Generar"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 27)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(245, 109)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.stiImpLocales
        '
        'stiImpLocales
        '
        Me.stiImpLocales.AttachedControl = Me.SuperTabControlPanel4
        Me.stiImpLocales.GlobalItem = False
        Me.stiImpLocales.Name = "stiImpLocales"
        Me.stiImpLocales.Text = "Imp Locales"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "SuperTabItem1"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 27)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(245, 109)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem1
        '
        'DataGridViewButtonXColumn1
        '
        Me.DataGridViewButtonXColumn1.HeaderText = ""
        Me.DataGridViewButtonXColumn1.Image = CType(resources.GetObject("DataGridViewButtonXColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn1.Name = "DataGridViewButtonXColumn1"
        Me.DataGridViewButtonXColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn1.Text = Nothing
        Me.DataGridViewButtonXColumn1.Width = 25
        '
        'DataGridViewButtonXColumn2
        '
        Me.DataGridViewButtonXColumn2.HeaderText = ""
        Me.DataGridViewButtonXColumn2.Image = CType(resources.GetObject("DataGridViewButtonXColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn2.Name = "DataGridViewButtonXColumn2"
        Me.DataGridViewButtonXColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn2.Text = Nothing
        Me.DataGridViewButtonXColumn2.Width = 25
        '
        'DataGridViewButtonXColumn3
        '
        Me.DataGridViewButtonXColumn3.HeaderText = ""
        Me.DataGridViewButtonXColumn3.HoverImage = CType(resources.GetObject("DataGridViewButtonXColumn3.HoverImage"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn3.Image = CType(resources.GetObject("DataGridViewButtonXColumn3.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn3.Name = "DataGridViewButtonXColumn3"
        Me.DataGridViewButtonXColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn3.Text = Nothing
        Me.DataGridViewButtonXColumn3.ToolTipText = "Agregar complemento educativo"
        Me.DataGridViewButtonXColumn3.Visible = False
        Me.DataGridViewButtonXColumn3.Width = 25
        '
        'rmiISH
        '
        Me.rmiISH.Image = Global.My.Resources.Resources.house_two
        Me.rmiISH.Name = "rmiISH"
        Me.rmiISH.ShowSubItems = False
        Me.rmiISH.Text = "ISH"
        Me.rmiISH.Tooltip = "Impuesto Sobre Hospedaje"
        '
        'rmi5Mill
        '
        Me.rmi5Mill.Image = Global.My.Resources.Resources.account_balances
        Me.rmi5Mill.Name = "rmi5Mill"
        Me.rmi5Mill.ShowSubItems = False
        Me.rmi5Mill.Text = "5 Millar"
        Me.rmi5Mill.Tooltip = "5 al millar"
        '
        'rmiCedular
        '
        Me.rmiCedular.Image = Global.My.Resources.Resources.user_red
        Me.rmiCedular.Name = "rmiCedular"
        Me.rmiCedular.Text = "Imp Ced"
        Me.rmiCedular.Tooltip = "Impuesto Cedular"
        '
        'DataGridViewButtonXColumn4
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewButtonXColumn4.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewButtonXColumn4.HeaderText = ""
        Me.DataGridViewButtonXColumn4.HoverImage = CType(resources.GetObject("DataGridViewButtonXColumn4.HoverImage"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn4.Image = CType(resources.GetObject("DataGridViewButtonXColumn4.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn4.Name = "DataGridViewButtonXColumn4"
        Me.DataGridViewButtonXColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonXColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonXColumn4.Text = Nothing
        Me.DataGridViewButtonXColumn4.ToolTipText = "Agregar complemento educativo"
        Me.DataGridViewButtonXColumn4.Visible = False
        Me.DataGridViewButtonXColumn4.Width = 25
        '
        'lblFolios1
        '
        Me.lblFolios1.AutoSize = True
        Me.lblFolios1.BackColor = System.Drawing.SystemColors.HotTrack
        '
        '
        '
        Me.lblFolios1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFolios1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFolios1.ForeColor = System.Drawing.Color.White
        Me.lblFolios1.Location = New System.Drawing.Point(429, 527)
        Me.lblFolios1.Name = "lblFolios1"
        Me.lblFolios1.Size = New System.Drawing.Size(39, 17)
        Me.lblFolios1.TabIndex = 3
        Me.lblFolios1.Text = "Folios"
        Me.lblFolios1.Visible = False
        '
        'lblFoliosResumen1
        '
        Me.lblFoliosResumen1.AutoSize = True
        Me.lblFoliosResumen1.BackColor = System.Drawing.SystemColors.HotTrack
        '
        '
        '
        Me.lblFoliosResumen1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFoliosResumen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFoliosResumen1.ForeColor = System.Drawing.Color.White
        Me.lblFoliosResumen1.Location = New System.Drawing.Point(680, 531)
        Me.lblFoliosResumen1.Name = "lblFoliosResumen1"
        Me.lblFoliosResumen1.Size = New System.Drawing.Size(0, 0)
        Me.lblFoliosResumen1.TabIndex = 4
        Me.lblFoliosResumen1.Visible = False
        '
        'FacturaControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.lblFoliosResumen1)
        Me.Controls.Add(Me.lblFolios1)
        Me.Controls.Add(Me.panelEx1)
        Me.MinimumSize = New System.Drawing.Size(850, 550)
        Me.Name = "FacturaControl"
        Me.Size = New System.Drawing.Size(850, 550)
        Me.panelEx1.ResumeLayout(False)
        Me.panelEx1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.StateBar1.ResumeLayout(False)
        CType(Me.supTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.supTotales.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.dgvImpuestosLocales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
