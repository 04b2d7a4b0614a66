Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelCFDI.TabIndex = 1
        '
        'btnEncinas
        '
        Me.btnEncinas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEncinas.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnEncinas.Location = New System.Drawing.Point(17, 495)
        Me.btnEncinas.Name = "btnEncinas"
        Me.btnEncinas.Size = New System.Drawing.Size(75, 23)
        Me.btnEncinas.TabIndex = 9
        Me.btnEncinas.Text = "Encinas"
        '
        'toolbarCFDI
        '
        Me.toolbarCFDI.ContainerControlProcessDialogKey = True
        Me.toolbarCFDI.ExtraItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.deleteButton})
        Me.toolbarCFDI.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.newInvoiceButton, Me.editInvoiceButton, Me.findButton, Me.printInvoiceButton, Me.PDFButton, Me.XMLButton, Me.mailButton, Me.stampButton, Me.payArchiveButton, Me.showPayButton, Me.AcuseButton})
        Me.toolbarCFDI.Location = New System.Drawing.Point(801, 523)
        Me.toolbarCFDI.Name = "toolbarCFDI"
        Me.toolbarCFDI.Size = New System.Drawing.Size(163, 25)
        Me.toolbarCFDI.TabIndex = 8
        Me.toolbarCFDI.Text = "Facturas"
        '
        'deleteButton
        '
        Me.deleteButton.Name = "deleteButton"
        Me.deleteButton.Text = "Cancelar factura"
        Me.deleteButton.Tooltip = "Cancelar la factura seleccionada"
        '
        'newInvoiceButton
        '
        Me.newInvoiceButton.Name = "newInvoiceButton"
        Me.newInvoiceButton.Text = "Nueva factura"
        Me.newInvoiceButton.Tooltip = "Crear una nueva factura"
        '
        'editInvoiceButton
        '
        Me.editInvoiceButton.Name = "editInvoiceButton"
        Me.editInvoiceButton.Text = "Editar factura"
        Me.editInvoiceButton.Tooltip = "Editar la factura seleccionada"
        '
        'findButton
        '
        Me.findButton.Name = "findButton"
        Me.findButton.Text = "Buscar"
        Me.findButton.Tooltip = "Buscar facturas"
        '
        'printInvoiceButton
        '
        Me.printInvoiceButton.Name = "printInvoiceButton"
        Me.printInvoiceButton.Text = "Imprimir"
        Me.printInvoiceButton.Tooltip = "Imprimir la factura seleccionada"
        '
        'PDFButton
        '
        Me.PDFButton.Name = "PDFButton"
        Me.PDFButton.Text = "PDF"
        Me.PDFButton.Tooltip = "Exportar la factura seleccionada a PDF"
        '
        'XMLButton
        '
        Me.XMLButton.Name = "XMLButton"
        Me.XMLButton.Text = "XML"
        Me.XMLButton.Tooltip = "Exportar la factura seleccionada a XML"
        '
        'mailButton
        '
        Me.mailButton.Name = "mailButton"
        Me.mailButton.Text = "Correo"
        Me.mailButton.Tooltip = "Enviar la factura seleccionada por correo electrónico"
        '
        'stampButton
        '
        Me.stampButton.Name = "stampButton"
        Me.stampButton.Text = "Timbrar"
        Me.stampButton.Tooltip = "Timbrar la factura seleccionada"
        '
        'payArchiveButton
        '
        Me.payArchiveButton.Name = "payArchiveButton"
        Me.payArchiveButton.Text = "Adjuntar pago"
        Me.payArchiveButton.Tooltip = "Adjuntar imagen o PDF de pago"
        '
        'showPayButton
        '
        Me.showPayButton.Name = "showPayButton"
        Me.showPayButton.Text = "Ver pago"
        Me.showPayButton.Tooltip = "Ver archivo de pago adjunto"
        '
        'AcuseButton
        '
        Me.AcuseButton.Name = "AcuseButton"
        Me.AcuseButton.Text = "Exportar a Excel"
        Me.AcuseButton.Tooltip = "Exportar las facturas a Excel"
        '
        'lblAvanzadas
        '
        Me.lblAvanzadas.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblAvanzadas.BackColor = System.Drawing.Color.Transparent
        Me.lblAvanzadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAvanzadas.Location = New System.Drawing.Point(724, 495)
        Me.lblAvanzadas.Name = "lblAvanzadas"
        Me.lblAvanzadas.Size = New System.Drawing.Size(90, 23)
        Me.lblAvanzadas.TabIndex = 7
        Me.lblAvanzadas.Text = "<b><font color=""#1F497D"">MÁS</font></b>"
        '
        'BubbleBarFacturas
        '
        Me.BubbleBarFacturas.Alignment = DevComponents.DotNetBar.eBubbleButtonAlignment.Bottom
        Me.BubbleBarFacturas.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BubbleBarFacturas.AntiAlias = True
        Me.BubbleBarFacturas.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarFacturas.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarFacturas.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarFacturas.ButtonBackAreaStyle.BackColor = System.Drawing.Color.Transparent
        Me.BubbleBarFacturas.ButtonBackAreaStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.BubbleBarFacturas.ForeColor = System.Drawing.Color.Black
        Me.BubbleBarFacturas.ImageSizeNormal = New System.Drawing.Size(32, 32)
        Me.BubbleBarFacturas.Location = New System.Drawing.Point(178, 487)
        Me.BubbleBarFacturas.Name = "BubbleBarFacturas"
        Me.BubbleBarFacturas.SelectedTab = Me.BubbleBarTab1
        Me.BubbleBarFacturas.Size = New System.Drawing.Size(542, 38)
        Me.BubbleBarFacturas.TabIndex = 6
        Me.BubbleBarFacturas.Tabs.Add(Me.BubbleBarTab1)
        Me.BubbleBarFacturas.Tabs.Add(Me.BubbleBarTab2)
        Me.BubbleBarFacturas.Text = "Facturas"
        '
        'BubbleBarTab1
        '
        Me.BubbleBarTab1.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbFacturaNueva, Me.bbFacturaBusqueda, Me.bbFacturaEditar, Me.bbFacturaVisualizar, Me.bbFacturaImprimir, Me.bbFacturaExportarPDF, Me.bbFacturaGenerarXML, Me.bbFacturaEnviarCorreo, Me.bbFacturaTimbrar, Me.bbFacturaCancelar})
        Me.BubbleBarTab1.Name = "BubbleBarTab1"
        Me.BubbleBarTab1.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Blue
        Me.BubbleBarTab1.Text = "Básicos"
        Me.BubbleBarTab1.TextColor = System.Drawing.Color.Black
        '
        'bbFacturaNueva
        '
        Me.bbFacturaNueva.Image = Global.My.Resources.Resources.Agregar32
        Me.bbFacturaNueva.ImageLarge = Global.My.Resources.Resources.Agregar32
        Me.bbFacturaNueva.Name = "bbFacturaNueva"
        Me.bbFacturaNueva.Tag = "True"
        Me.bbFacturaNueva.TagString = "True"
        Me.bbFacturaNueva.TooltipText = "Nueva factura"
        '
        'bbFacturaBusqueda
        '
        Me.bbFacturaBusqueda.Image = Global.My.Resources.Resources.magnifier
        Me.bbFacturaBusqueda.ImageLarge = Global.My.Resources.Resources.magnifier
        Me.bbFacturaBusqueda.Name = "bbFacturaBusqueda"
        Me.bbFacturaBusqueda.Tag = "True"
        Me.bbFacturaBusqueda.TagString = "True"
        Me.bbFacturaBusqueda.TooltipText = "Actualizar/Buscar facturas"
        '
        'bbFacturaEditar
        '
        Me.bbFacturaEditar.Image = Global.My.Resources.Resources.pencil
        Me.bbFacturaEditar.ImageLarge = Global.My.Resources.Resources.pencil
        Me.bbFacturaEditar.Name = "bbFacturaEditar"
        Me.bbFacturaEditar.Tag = "True"
        Me.bbFacturaEditar.TagString = "True"
        Me.bbFacturaEditar.TooltipText = "Editar factura"
        '
        'bbFacturaVisualizar
        '
        Me.bbFacturaVisualizar.Image = Global.My.Resources.Resources.page_white_magnify
        Me.bbFacturaVisualizar.ImageLarge = Global.My.Resources.Resources.page_white_magnify
        Me.bbFacturaVisualizar.Name = "bbFacturaVisualizar"
        Me.bbFacturaVisualizar.Tag = "True"
        Me.bbFacturaVisualizar.TagString = "True"
        Me.bbFacturaVisualizar.TooltipText = "Visualizar factura"
        '
        'bbFacturaImprimir
        '
        Me.bbFacturaImprimir.Image = Global.My.Resources.Resources.printer2
        Me.bbFacturaImprimir.ImageLarge = Global.My.Resources.Resources.printer2
        Me.bbFacturaImprimir.Name = "bbFacturaImprimir"
        Me.bbFacturaImprimir.Tag = "True"
        Me.bbFacturaImprimir.TagString = "True"
        Me.bbFacturaImprimir.TooltipText = "Imprimir factura"
        '
        'bbFacturaExportarPDF
        '
        Me.bbFacturaExportarPDF.Image = Global.My.Resources.Resources.file_extension_pdf
        Me.bbFacturaExportarPDF.ImageLarge = Global.My.Resources.Resources.file_extension_pdf
        Me.bbFacturaExportarPDF.Name = "bbFacturaExportarPDF"
        Me.bbFacturaExportarPDF.Tag = "True"
        Me.bbFacturaExportarPDF.TagString = "True"
        Me.bbFacturaExportarPDF.TooltipText = "Exportar factura a PDF"
        '
        'bbFacturaGenerarXML
        '
        Me.bbFacturaGenerarXML.Image = Global.My.Resources.Resources.page_white_code
        Me.bbFacturaGenerarXML.ImageLarge = Global.My.Resources.Resources.page_white_code
        Me.bbFacturaGenerarXML.Name = "bbFacturaGenerarXML"
        Me.bbFacturaGenerarXML.Tag = "True"
        Me.bbFacturaGenerarXML.TagString = "True"
        Me.bbFacturaGenerarXML.TooltipText = "Exportar factura a XML"
        '
        'bbFacturaEnviarCorreo
        '
        Me.bbFacturaEnviarCorreo.Image = Global.My.Resources.Resources.email_go
        Me.bbFacturaEnviarCorreo.ImageLarge = Global.My.Resources.Resources.email_go
        Me.bbFacturaEnviarCorreo.Name = "bbFacturaEnviarCorreo"
        Me.bbFacturaEnviarCorreo.Tag = "True"
        Me.bbFacturaEnviarCorreo.TagString = "True"
        Me.bbFacturaEnviarCorreo.TooltipText = "Enviar factura por correo electrónico"
        '
        'bbFacturaTimbrar
        '
        Me.bbFacturaTimbrar.Image = Global.My.Resources.Resources.stamp_pattern
        Me.bbFacturaTimbrar.ImageLarge = Global.My.Resources.Resources.stamp_pattern
        Me.bbFacturaTimbrar.Name = "bbFacturaTimbrar"
        Me.bbFacturaTimbrar.Tag = "True"
        Me.bbFacturaTimbrar.TagString = "True"
        Me.bbFacturaTimbrar.TooltipText = "Timbrar factura"
        '
        'bbFacturaCancelar
        '
        Me.bbFacturaCancelar.Image = Global.My.Resources.Resources.Cancelar32
        Me.bbFacturaCancelar.ImageLarge = Global.My.Resources.Resources.Cancelar32
        Me.bbFacturaCancelar.Name = "bbFacturaCancelar"
        Me.bbFacturaCancelar.Tag = "True"
        Me.bbFacturaCancelar.TagString = "True"
        Me.bbFacturaCancelar.TooltipText = "Cancelar factura"
        '
        'BubbleBarTab2
        '
        Me.BubbleBarTab2.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.bbFacturaAdjuntarPago, Me.bbFacturaVerPago, Me.bbFacturaCorroborarCFDI, Me.bbFacturaAcuse})
        Me.BubbleBarTab2.Name = "BubbleBarTab2"
        Me.BubbleBarTab2.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Teal
        Me.BubbleBarTab2.Text = "Avanzadas"
        Me.BubbleBarTab2.TextColor = System.Drawing.Color.Black
        '
        'bbFacturaAdjuntarPago
        '
        Me.bbFacturaAdjuntarPago.Image = Global.My.Resources.Resources.Cheque
        Me.bbFacturaAdjuntarPago.ImageLarge = Global.My.Resources.Resources.Cheque
        Me.bbFacturaAdjuntarPago.Name = "bbFacturaAdjuntarPago"
        Me.bbFacturaAdjuntarPago.Tag = "True"
        Me.bbFacturaAdjuntarPago.TagString = "True"
        Me.bbFacturaAdjuntarPago.TooltipText = "Adjuntar imagen o PDF de pago"
        '
        'bbFacturaVerPago
        '
        Me.bbFacturaVerPago.Image = Global.My.Resources.Resources.cheque_lupa
        Me.bbFacturaVerPago.ImageLarge = Global.My.Resources.Resources.cheque_lupa
        Me.bbFacturaVerPago.Name = "bbFacturaVerPago"
        Me.bbFacturaVerPago.Tag = "True"
        Me.bbFacturaVerPago.TagString = "True"
        Me.bbFacturaVerPago.TooltipText = "Ver archivo de pago adjunto"
        '
        'bbFacturaCorroborarCFDI
        '
        Me.bbFacturaCorroborarCFDI.Image = Global.My.Resources.Resources.SAT_transparente32
        Me.bbFacturaCorroborarCFDI.ImageLarge = Global.My.Resources.Resources.SAT_transparente_grande
        Me.bbFacturaCorroborarCFDI.Name = "bbFacturaCorroborarCFDI"
        Me.bbFacturaCorroborarCFDI.Tag = "True"
        Me.bbFacturaCorroborarCFDI.TagString = "True"
        Me.bbFacturaCorroborarCFDI.TooltipText = "Verificar vigencia del comprobante en el SAT"
        '
        'bbFacturaAcuse
        '
        Me.bbFacturaAcuse.Image = Global.My.Resources.Resources.page_white_medal
        Me.bbFacturaAcuse.ImageLarge = Global.My.Resources.Resources.page_white_medal
        Me.bbFacturaAcuse.Name = "bbFacturaAcuse"
        Me.bbFacturaAcuse.Tag = "True"
        Me.bbFacturaAcuse.TagString = "True"
        Me.bbFacturaAcuse.TooltipText = "Generar acuse de CFDI"
        '
        'dgvComprobantes
        '
        Me.dgvComprobantes.AllowUserToAddRows = False
        Me.dgvComprobantes.AllowUserToDeleteRows = False
        Me.dgvComprobantes.AllowUserToResizeRows = False
        Me.dgvComprobantes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvComprobantes.BackgroundColor = System.Drawing.Color.White
        Me.dgvComprobantes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComprobantes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.VERSION, Me.empresa, Me.SERIE, Me.FOLIO, Me.CODCLI, Me.RFCE, Me.nombree, Me.FECHA, Me.TOTAL, Me.TIPO, Me.MetodoDePago, Me.ESTATUS, Me.XML, Me.clasificacion, Me.UUID, Me.pago, Me.archivoPago})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvComprobantes.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvComprobantes.Location = New System.Drawing.Point(17, 105)
        Me.dgvComprobantes.Name = "dgvComprobantes"
        Me.dgvComprobantes.Size = New System.Drawing.Size(864, 376)
        Me.dgvComprobantes.ReadOnly = True
        Me.dgvComprobantes.RowHeadersVisible = False
        Me.dgvComprobantes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComprobantes.TabIndex = 5
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'VERSION
        '
        Me.VERSION.DataPropertyName = "version"
        Me.VERSION.HeaderText = "Versión"
        Me.VERSION.Name = "VERSION"
        Me.VERSION.ReadOnly = True
        Me.VERSION.Visible = False
        Me.VERSION.Width = 40
        '
        'empresa
        '
        Me.empresa.DataPropertyName = "empresa"
        Me.empresa.HeaderText = "Empresa"
        Me.empresa.Name = "empresa"
        Me.empresa.ReadOnly = True
        Me.empresa.Visible = False
        '
        'SERIE
        '
        Me.SERIE.DataPropertyName = "serie"
        Me.SERIE.HeaderText = "Serie"
        Me.SERIE.Name = "SERIE"
        Me.SERIE.ReadOnly = True
        Me.SERIE.Width = 50
        '
        'FOLIO
        '
        Me.FOLIO.DataPropertyName = "folio"
        Me.FOLIO.HeaderText = "Folio"
        Me.FOLIO.Name = "FOLIO"
        Me.FOLIO.ReadOnly = True
        Me.FOLIO.Width = 50
        '
        'CODCLI
        '
        Me.CODCLI.DataPropertyName = "codigo"
        Me.CODCLI.HeaderText = "Cod Cli"
        Me.CODCLI.Name = "CODCLI"
        Me.CODCLI.ReadOnly = True
        Me.CODCLI.Visible = False
        Me.CODCLI.Width = 60
        '
        'RFCE
        '
        Me.RFCE.DataPropertyName = "rfc"
        Me.RFCE.HeaderText = "RFC"
        Me.RFCE.Name = "RFCE"
        Me.RFCE.ReadOnly = True
        Me.RFCE.Width = 95
        '
        'nombree
        '
        Me.nombree.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombree.MinimumWidth = 120
        Me.nombree.DataPropertyName = "nombre"
        Me.nombree.HeaderText = "Nombre Cliente"
        Me.nombree.Name = "nombree"
        Me.nombree.ReadOnly = True
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "fecha"
        Me.FECHA.HeaderText = "Fecha"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Width = 110
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "total"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "C2"
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle8
        Me.TOTAL.HeaderText = "Total"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.Width = 90
        '
        'TIPO
        '
        Me.TIPO.DataPropertyName = "tipocomprobante"
        Me.TIPO.HeaderText = "Tipo"
        Me.TIPO.Name = "TIPO"
        Me.TIPO.ReadOnly = True
        Me.TIPO.Width = 70
        '
        'MetodoDePago
        '
        Me.MetodoDePago.DataPropertyName = "metodopago"
        Me.MetodoDePago.HeaderText = "Método"
        Me.MetodoDePago.Name = "MetodoDePago"
        Me.MetodoDePago.ReadOnly = True
        Me.MetodoDePago.Width = 90
        '
        'ESTATUS
        '
        Me.ESTATUS.DataPropertyName = "estatus"
        Me.ESTATUS.HeaderText = "Est."
        Me.ESTATUS.Name = "ESTATUS"
        Me.ESTATUS.ReadOnly = True
        Me.ESTATUS.Visible = False
        Me.ESTATUS.Width = 30
        '
        'XML
        '
        Me.XML.DataPropertyName = "xml"
        Me.XML.HeaderText = "XML"
        Me.XML.Name = "XML"
        Me.XML.ReadOnly = True
        Me.XML.Visible = False
        '
        'clasificacion
        '
        Me.clasificacion.DataPropertyName = "clasificacion"
        Me.clasificacion.HeaderText = "Clasificación"
        Me.clasificacion.Name = "clasificacion"
        Me.clasificacion.ReadOnly = True
        Me.clasificacion.Visible = False
        Me.clasificacion.Width = 80
        '
        'UUID
        '
        Me.UUID.DataPropertyName = "UUID"
        Me.UUID.HeaderText = "UUID"
        Me.UUID.Name = "UUID"
        Me.UUID.ReadOnly = True
        Me.UUID.Width = 140
        '
        'pago
        '
        Me.pago.DataPropertyName = "pago"
        Me.pago.HeaderText = "Pago"
        Me.pago.Name = "pago"
        Me.pago.ReadOnly = True
        Me.pago.Width = 35
        '
        'archivoPago
        '
        Me.archivoPago.DataPropertyName = "archivoPago"
        Me.archivoPago.HeaderText = "archivoPago"
        Me.archivoPago.Name = "archivoPago"
        Me.archivoPago.ReadOnly = True
        Me.archivoPago.Visible = False
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX7)
        Me.PanelEx1.Controls.Add(Me.cbxEmpresa)
        Me.PanelEx1.Controls.Add(Me.chbRFC)
        Me.PanelEx1.Controls.Add(Me.txtRFC)
        Me.PanelEx1.Controls.Add(Me.chbNombre)
        Me.PanelEx1.Controls.Add(Me.txtCliente)
        Me.PanelEx1.Controls.Add(Me.lblDesde)
        Me.PanelEx1.Controls.Add(Me.dtpFechaInicio)
        Me.PanelEx1.Controls.Add(Me.chbRango)
        Me.PanelEx1.Controls.Add(Me.dtpFechaFin)
        Me.PanelEx1.Controls.Add(Me.chbSerie)
        Me.PanelEx1.Controls.Add(Me.cbxSerie)
        Me.PanelEx1.Controls.Add(Me.Line1)
        Me.PanelEx1.Controls.Add(Me.rbtPapelBond)
        Me.PanelEx1.Controls.Add(Me.rbtTicket)
        Me.PanelEx1.Controls.Add(Me.cbxImpresora)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.txtCorreo)
        Me.PanelEx1.Location = New System.Drawing.Point(17, 6)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(864, 93)
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.TabIndex = 4
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.Location = New System.Drawing.Point(3, 3)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(54, 23)
        Me.LabelX7.Text = "Empresa:"
        Me.LabelX7.TabIndex = 0
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.Location = New System.Drawing.Point(3, 25)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(197, 22)
        Me.cbxEmpresa.TabIndex = 1
        '
        'chbRFC
        '
        Me.chbRFC.Location = New System.Drawing.Point(206, 3)
        Me.chbRFC.Name = "chbRFC"
        Me.chbRFC.Size = New System.Drawing.Size(100, 23)
        Me.chbRFC.Text = "RFC"
        Me.chbRFC.TabIndex = 2
        '
        'txtRFC
        '
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Location = New System.Drawing.Point(206, 25)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(100, 22)
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.TabIndex = 3
        '
        'chbNombre
        '
        Me.chbNombre.Location = New System.Drawing.Point(312, 3)
        Me.chbNombre.Name = "chbNombre"
        Me.chbNombre.Size = New System.Drawing.Size(214, 23)
        Me.chbNombre.Text = "Nombre o razón social"
        Me.chbNombre.TabIndex = 4
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.Border.Class = "TextBoxBorder"
        Me.txtCliente.Location = New System.Drawing.Point(312, 25)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(261, 22)
        Me.txtCliente.TabIndex = 5
        '
        'lblDesde
        '
        Me.lblDesde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDesde.BackColor = System.Drawing.Color.Transparent
        Me.lblDesde.Location = New System.Drawing.Point(579, 3)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(75, 22)
        Me.lblDesde.Text = "Desde"
        Me.lblDesde.TabIndex = 6
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpFechaInicio.ButtonDropDown.Visible = True
        Me.dtpFechaInicio.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.dtpFechaInicio.Location = New System.Drawing.Point(579, 25)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(90, 22)
        Me.dtpFechaInicio.TabIndex = 7
        '
        'chbRango
        '
        Me.chbRango.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbRango.Location = New System.Drawing.Point(675, 4)
        Me.chbRango.Name = "chbRango"
        Me.chbRango.Size = New System.Drawing.Size(90, 23)
        Me.chbRango.Text = "Hasta"
        Me.chbRango.TabIndex = 8
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpFechaFin.ButtonDropDown.Visible = True
        Me.dtpFechaFin.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.dtpFechaFin.Location = New System.Drawing.Point(675, 25)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(90, 22)
        Me.dtpFechaFin.Enabled = False
        Me.dtpFechaFin.TabIndex = 9
        '
        'chbSerie
        '
        Me.chbSerie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbSerie.Location = New System.Drawing.Point(771, 4)
        Me.chbSerie.Name = "chbSerie"
        Me.chbSerie.Size = New System.Drawing.Size(90, 23)
        Me.chbSerie.Text = "Serie"
        Me.chbSerie.TabIndex = 10
        '
        'cbxSerie
        '
        Me.cbxSerie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.Location = New System.Drawing.Point(771, 25)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(68, 22)
        Me.cbxSerie.TabIndex = 11
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.ForeColor = System.Drawing.Color.DarkGray
        Me.Line1.Location = New System.Drawing.Point(4, 50)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(857, 10)
        Me.Line1.TabIndex = 12
        '
        'rbtPapelBond
        '
        Me.rbtPapelBond.BackColor = System.Drawing.Color.Transparent
        Me.rbtPapelBond.Checked = True
        Me.rbtPapelBond.Location = New System.Drawing.Point(7, 64)
        Me.rbtPapelBond.Name = "rbtPapelBond"
        Me.rbtPapelBond.Size = New System.Drawing.Size(100, 20)
        Me.rbtPapelBond.TabStop = True
        Me.rbtPapelBond.Text = "Papel bond"
        Me.rbtPapelBond.TabIndex = 13
        '
        'rbtTicket
        '
        Me.rbtTicket.BackColor = System.Drawing.Color.Transparent
        Me.rbtTicket.Location = New System.Drawing.Point(108, 64)
        Me.rbtTicket.Name = "rbtTicket"
        Me.rbtTicket.Size = New System.Drawing.Size(62, 20)
        Me.rbtTicket.Text = "Ticket"
        Me.rbtTicket.TabIndex = 14
        '
        'cbxImpresora
        '
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.Location = New System.Drawing.Point(172, 63)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(146, 22)
        Me.cbxImpresora.TabIndex = 15
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.Location = New System.Drawing.Point(324, 63)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(117, 23)
        Me.LabelX2.Text = "Correo electrónico:"
        Me.LabelX2.TabIndex = 16
        '
        'txtCorreo
        '
        Me.txtCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreo.Border.Class = "TextBoxBorder"
        Me.txtCorreo.Location = New System.Drawing.Point(447, 63)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(392, 22)
        Me.txtCorreo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCorreo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCorreo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreo.TabIndex = 17
        '
        'MetroTabPanel2
        '
        Me.MetroTabPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MetroTabPanel2.Controls.Add(Me.BubbleBarEmpleados)
        Me.MetroTabPanel2.Controls.Add(Me.PanelEx5)
        Me.MetroTabPanel2.Controls.Add(Me.toolBarEmpleados)
        Me.MetroTabPanel2.Controls.Add(Me.dgvEmpleados)
    End Sub

End Class
End Namespace
