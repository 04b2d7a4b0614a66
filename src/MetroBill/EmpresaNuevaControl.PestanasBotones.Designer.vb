Namespace MetroBill
Partial Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmpresaNuevaControl))
        '
        'LabelX61
        '
        Me.LabelX61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX61.Location = New System.Drawing.Point(3, 30)
        Me.LabelX61.Name = "LabelX61"
        Me.LabelX61.Size = New System.Drawing.Size(128, 20)
        Me.LabelX61.TabIndex = 10
        Me.LabelX61.Text = "*Archivo del certificado:"
        Me.LabelX61.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnFirmar
        '
        Me.btnFirmar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFirmar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnFirmar.Enabled = False
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFirmar, True)
        Me.btnFirmar.Image = Global.My.Resources.Resources.draw_calligraphic
        Me.btnFirmar.Location = New System.Drawing.Point(398, 319)
        Me.btnFirmar.Name = "btnFirmar"
        Me.btnFirmar.Size = New System.Drawing.Size(132, 36)
        Me.btnFirmar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnFirmar.SubItemsExpandWidth = 20
        Me.btnFirmar.TabIndex = 2
        Me.btnFirmar.Text = "&Aceptar y firmar"
        '
        'wbManifiesto
        '
        Me.wbManifiesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbManifiesto.Location = New System.Drawing.Point(9, 60)
        Me.wbManifiesto.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbManifiesto.Name = "wbManifiesto"
        Me.wbManifiesto.Size = New System.Drawing.Size(521, 253)
        Me.wbManifiesto.TabIndex = 1
        '
        'LabelX62
        '
        Me.LabelX62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX62.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX62.Location = New System.Drawing.Point(9, 8)
        Me.LabelX62.Name = "LabelX62"
        Me.LabelX62.Size = New System.Drawing.Size(521, 47)
        Me.LabelX62.TabIndex = 0
        Me.LabelX62.Text = resources.GetString("LabelX62.Text")
        Me.LabelX62.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX62.WordWrap = True
        '
        'tabDatosGenerales
        '
        Me.tabDatosGenerales.Checked = True
        Me.tabDatosGenerales.Name = "tabDatosGenerales"
        Me.tabDatosGenerales.Panel = Me.rbpEmpresa
        Me.tabDatosGenerales.Text = "Empresa"
        '
        'tabDomicilioFiscal
        '
        Me.tabDomicilioFiscal.Name = "tabDomicilioFiscal"
        Me.tabDomicilioFiscal.Panel = Me.rbpDomicilio
        Me.tabDomicilioFiscal.Text = "Domicilio fiscal"
        '
        'tabSucursales
        '
        Me.tabSucursales.Name = "tabSucursales"
        Me.tabSucursales.Panel = Me.rbpSucursales
        Me.tabSucursales.Text = "Sucursales"
        '
        'tabDatosCFDI
        '
        Me.tabDatosCFDI.Name = "tabDatosCFDI"
        Me.tabDatosCFDI.Panel = Me.rbpCertificados
        Me.tabDatosCFDI.Text = "Datos CFDI"
        '
        'tabAlmacenamiento
        '
        Me.tabAlmacenamiento.Name = "tabAlmacenamiento"
        Me.tabAlmacenamiento.Panel = Me.rbpAlmacenamiento
        Me.tabAlmacenamiento.Text = "Almacenamiento"
        '
        'tabPagare
        '
        Me.tabPagare.Name = "tabPagare"
        Me.tabPagare.Panel = Me.rbpPagare
        Me.tabPagare.Text = "Pagaré"
        '
        'tabSeries
        '
        Me.tabSeries.Name = "tabSeries"
        Me.tabSeries.Panel = Me.rbpSerie
        Me.tabSeries.Text = "Serie"
        '
        'tabManifiesto
        '
        Me.tabManifiesto.Name = "tabManifiesto"
        Me.tabManifiesto.Panel = Me.rbpManifiesto
        Me.tabManifiesto.Text = "Manifiesto"
        Me.tabManifiesto.Visible = False
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.cancelButton, True)
        Me.cancelButton.Location = New System.Drawing.Point(445, 400)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cancelButton.TabIndex = 2
        Me.cancelButton.Text = "Cancelar"
        Me.cancelButton.Tooltip = "Salir sin guardar"
        '
        'btnSincronizar
        '
        Me.btnSincronizar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSincronizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSincronizar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.btnSincronizar, True)
        Me.btnSincronizar.Location = New System.Drawing.Point(11, 400)
        Me.btnSincronizar.Name = "btnSincronizar"
        Me.btnSincronizar.Size = New System.Drawing.Size(88, 29)
        Me.btnSincronizar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnSincronizar.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnRecuperarDatosFenix})
        Me.btnSincronizar.TabIndex = 1
        Me.btnSincronizar.Text = "Sincronizar"
        Me.btnSincronizar.Tooltip = "Guardar datos de empresa"
        Me.btnSincronizar.Visible = False
        '
        'btnRecuperarDatosFenix
        '
        Me.btnRecuperarDatosFenix.GlobalItem = False
        Me.btnRecuperarDatosFenix.Name = "btnRecuperarDatosFenix"
        Me.btnRecuperarDatosFenix.Text = "Consultar "
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.Highlighter1.SetHighlightOnFocus(Me.saveButton, True)
        Me.saveButton.Location = New System.Drawing.Point(351, 400)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.saveButton.TabIndex = 1
        Me.saveButton.Text = "Guardar"
        Me.saveButton.Tooltip = "Guardar datos de empresa"
        '
        'labelItem1
        '
        Me.labelItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.labelItem1.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.labelItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.labelItem1.Name = "labelItem1"
        Me.labelItem1.PaddingBottom = 1
        Me.labelItem1.PaddingTop = 1
        Me.labelItem1.SingleLineColor = System.Drawing.Color.DarkGray
        Me.labelItem1.Text = "Stock"
        '
        'itemContainer1
        '
        Me.itemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer1.Name = "itemContainer1"
        Me.itemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonItem2, Me.buttonItem3, Me.buttonItem4, Me.buttonItem5})
        Me.itemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonItem2
        '
        Me.buttonItem2.Image = CType(resources.GetObject("buttonItem2.Image"), System.Drawing.Image)
        Me.buttonItem2.Name = "buttonItem2"
        Me.buttonItem2.Text = "Stock-Line"
        '
        'buttonItem3
        '
        Me.buttonItem3.Image = CType(resources.GetObject("buttonItem3.Image"), System.Drawing.Image)
        Me.buttonItem3.Name = "buttonItem3"
        Me.buttonItem3.Text = "Stock Line 2"
        '
        'buttonItem4
        '
        Me.buttonItem4.Image = CType(resources.GetObject("buttonItem4.Image"), System.Drawing.Image)
        Me.buttonItem4.Name = "buttonItem4"
        Me.buttonItem4.Text = "Stock Line 3"
        '
        'buttonItem5
        '
        Me.buttonItem5.Image = CType(resources.GetObject("buttonItem5.Image"), System.Drawing.Image)
        Me.buttonItem5.Name = "buttonItem5"
        Me.buttonItem5.Text = "Stock Line 4"
        '
        'labelItem2
        '
        Me.labelItem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.labelItem2.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.labelItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.labelItem2.Name = "labelItem2"
        Me.labelItem2.PaddingBottom = 1
        Me.labelItem2.PaddingTop = 1
        Me.labelItem2.SingleLineColor = System.Drawing.Color.DarkGray
        Me.labelItem2.Text = "Surface"
        '
        'itemContainer2
        '
        Me.itemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer2.Name = "itemContainer2"
        Me.itemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonItem6, Me.buttonItem7, Me.buttonItem8, Me.buttonItem9})
        Me.itemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonItem6
        '
        Me.buttonItem6.Image = CType(resources.GetObject("buttonItem6.Image"), System.Drawing.Image)
        Me.buttonItem6.Name = "buttonItem6"
        Me.buttonItem6.Text = "Surface Graph 1"
        '
        'buttonItem7
        '
        Me.buttonItem7.Image = CType(resources.GetObject("buttonItem7.Image"), System.Drawing.Image)
        Me.buttonItem7.Name = "buttonItem7"
        Me.buttonItem7.Text = "Surface Graph 2"
        '
        'buttonItem8
        '
        Me.buttonItem8.Image = CType(resources.GetObject("buttonItem8.Image"), System.Drawing.Image)
        Me.buttonItem8.Name = "buttonItem8"
        Me.buttonItem8.Text = "Surface Graph 3"
        '
        'buttonItem9
        '
        Me.buttonItem9.Image = CType(resources.GetObject("buttonItem9.Image"), System.Drawing.Image)
        Me.buttonItem9.Name = "buttonItem9"
        Me.buttonItem9.Text = "Surface Graph 4"
        '
        'labelItem3
        '
        Me.labelItem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.labelItem3.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.labelItem3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.labelItem3.Name = "labelItem3"
        Me.labelItem3.PaddingBottom = 1
        Me.labelItem3.PaddingTop = 1
        Me.labelItem3.SingleLineColor = System.Drawing.Color.DarkGray
        Me.labelItem3.Text = "Doughnut"
        '
        'itemContainer3
        '
        Me.itemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer3.Name = "itemContainer3"
        Me.itemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonItem10, Me.buttonItem11})
        Me.itemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonItem10
        '
        Me.buttonItem10.Image = CType(resources.GetObject("buttonItem10.Image"), System.Drawing.Image)
        Me.buttonItem10.Name = "buttonItem10"
        Me.buttonItem10.Text = "Doughnut Graph 1"
        '
        'buttonItem11
        '
        Me.buttonItem11.Image = CType(resources.GetObject("buttonItem11.Image"), System.Drawing.Image)
        Me.buttonItem11.Name = "buttonItem11"
        Me.buttonItem11.Text = "Doughnut Graph 2"
        '
        'labelItem4
        '
        Me.labelItem4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.labelItem4.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.labelItem4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.labelItem4.Name = "labelItem4"
        Me.labelItem4.PaddingBottom = 1
        Me.labelItem4.PaddingTop = 1
        Me.labelItem4.SingleLineColor = System.Drawing.Color.DarkGray
        Me.labelItem4.Text = "Bubble"
        '
        'itemContainer4
        '
        Me.itemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer4.Name = "itemContainer4"
        Me.itemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonItem12, Me.buttonItem13})
        Me.itemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonItem12
        '
        Me.buttonItem12.Image = CType(resources.GetObject("buttonItem12.Image"), System.Drawing.Image)
        Me.buttonItem12.Name = "buttonItem12"
        Me.buttonItem12.Text = "Bubble Graph 1"
        '
        'buttonItem13
        '
        Me.buttonItem13.Image = CType(resources.GetObject("buttonItem13.Image"), System.Drawing.Image)
        Me.buttonItem13.Name = "buttonItem13"
        Me.buttonItem13.Text = "Bubble Graph 2"
        '
        'DataGridViewButtonXColumn1
        '
        Me.DataGridViewButtonXColumn1.HeaderText = ""
        Me.DataGridViewButtonXColumn1.Image = CType(resources.GetObject("DataGridViewButtonXColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn1.Name = "DataGridViewButtonXColumn1"
        Me.DataGridViewButtonXColumn1.Text = Nothing
        Me.DataGridViewButtonXColumn1.Width = 20
        '
        'buttonItem14
        '
        Me.buttonItem14.Image = CType(resources.GetObject("buttonItem14.Image"), System.Drawing.Image)
        Me.buttonItem14.Name = "buttonItem14"
        Me.buttonItem14.Text = "buttonItem14"
        '
        'buttonItem15
        '
        Me.buttonItem15.Image = CType(resources.GetObject("buttonItem15.Image"), System.Drawing.Image)
        Me.buttonItem15.Name = "buttonItem15"
        Me.buttonItem15.Text = "buttonItem15"
        '
        'buttonItem16
        '
        Me.buttonItem16.Image = CType(resources.GetObject("buttonItem16.Image"), System.Drawing.Image)
        Me.buttonItem16.Name = "buttonItem16"
        Me.buttonItem16.Text = "buttonItem16"
        '
        'buttonItem17
        '
        Me.buttonItem17.Image = CType(resources.GetObject("buttonItem17.Image"), System.Drawing.Image)
        Me.buttonItem17.Name = "buttonItem17"
        Me.buttonItem17.Text = "buttonItem17"
        '
        'buttonItem18
        '
        Me.buttonItem18.Image = CType(resources.GetObject("buttonItem18.Image"), System.Drawing.Image)
        Me.buttonItem18.Name = "buttonItem18"
        Me.buttonItem18.Text = "buttonItem18"
        '
        'buttonItem19
        '
        Me.buttonItem19.Image = CType(resources.GetObject("buttonItem19.Image"), System.Drawing.Image)
        Me.buttonItem19.Name = "buttonItem19"
        Me.buttonItem19.Text = "buttonItem19"
        '
        'buttonItem20
        '
        Me.buttonItem20.Image = CType(resources.GetObject("buttonItem20.Image"), System.Drawing.Image)
        Me.buttonItem20.Name = "buttonItem20"
        Me.buttonItem20.Text = "buttonItem20"
        '
        'buttonItem21
        '
        Me.buttonItem21.Image = CType(resources.GetObject("buttonItem21.Image"), System.Drawing.Image)
        Me.buttonItem21.Name = "buttonItem21"
        Me.buttonItem21.Text = "buttonItem21"
        '
        'buttonItem22
        '
        Me.buttonItem22.Image = CType(resources.GetObject("buttonItem22.Image"), System.Drawing.Image)
        Me.buttonItem22.Name = "buttonItem22"
        Me.buttonItem22.Text = "buttonItem22"
        '
        'buttonItem23
        '
        Me.buttonItem23.Image = CType(resources.GetObject("buttonItem23.Image"), System.Drawing.Image)
        Me.buttonItem23.Name = "buttonItem23"
        Me.buttonItem23.Text = "buttonItem23"
        '
        'buttonItem24
        '
        Me.buttonItem24.Image = CType(resources.GetObject("buttonItem24.Image"), System.Drawing.Image)
        Me.buttonItem24.Name = "buttonItem24"
        Me.buttonItem24.Text = "buttonItem24"
        '
        'buttonItem25
        '
        Me.buttonItem25.Image = CType(resources.GetObject("buttonItem25.Image"), System.Drawing.Image)
        Me.buttonItem25.Name = "buttonItem25"
        Me.buttonItem25.Text = "buttonItem25"
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'EmpresaNuevaControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(550, 450)
        Me.Name = "EmpresaNuevaControl"
        Me.Size = New System.Drawing.Size(550, 450)
        Me.panelEx1.ResumeLayout(False)
        Me.rbcPestanas.ResumeLayout(False)
        Me.rbcPestanas.PerformLayout()
        Me.rbpEmpresa.ResumeLayout(False)
        Me.pexEmpresa.ResumeLayout(False)
        CType(Me.dgvRegimen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rbpSucursales.ResumeLayout(False)
        Me.pexSucursales.ResumeLayout(False)
        CType(Me.stcSucursales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stcSucursales.ResumeLayout(False)
        Me.tabSucGenerales.ResumeLayout(False)
        Me.tabSucLogo.ResumeLayout(False)
        CType(Me.pibLogoSuc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSucDireccion.ResumeLayout(False)
        Me.rbpDomicilio.ResumeLayout(False)
        Me.pexDomicilio.ResumeLayout(False)
        Me.rbpAlmacenamiento.ResumeLayout(False)
        Me.pexAlmacenamiento.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.pibLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.rbpCertificados.ResumeLayout(False)
        Me.pexCertificados.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.rbpPagare.ResumeLayout(False)
        Me.pexPagare.ResumeLayout(False)
        Me.pexPagare.PerformLayout()
        Me.rbpSerie.ResumeLayout(False)
        Me.pexSerie.ResumeLayout(False)
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rbpManifiesto.ResumeLayout(False)
        Me.pexManifiesto.ResumeLayout(False)
        Me.pxFiel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
