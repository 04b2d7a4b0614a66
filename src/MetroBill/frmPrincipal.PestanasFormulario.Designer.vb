Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Metro.ColorTables
Namespace MetroBill
Partial Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComprobantesEnt.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvComprobantesEnt.RowHeadersVisible = false
        Me.dgvComprobantesEnt.RowHeadersWidth = 21
        Me.dgvComprobantesEnt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComprobantesEnt.Size = New System.Drawing.Size(864, 376)
        Me.dgvComprobantesEnt.TabIndex = 5
        '
        'IDEnt
        '
        Me.IDEnt.DataPropertyName = "IDEnt"
        Me.IDEnt.HeaderText = "ID"
        Me.IDEnt.Name = "IDEnt"
        Me.IDEnt.ReadOnly = true
        Me.IDEnt.Visible = false
        '
        'EmpresaEnt
        '
        Me.EmpresaEnt.DataPropertyName = "EmpresaEnt"
        Me.EmpresaEnt.HeaderText = "Empresa"
        Me.EmpresaEnt.Name = "EmpresaEnt"
        Me.EmpresaEnt.ReadOnly = true
        Me.EmpresaEnt.Visible = false
        '
        'serieEnt
        '
        Me.serieEnt.DataPropertyName = "serieEnt"
        Me.serieEnt.HeaderText = "Serie"
        Me.serieEnt.Name = "serieEnt"
        Me.serieEnt.ReadOnly = true
        Me.serieEnt.Width = 50
        '
        'folioEnt
        '
        Me.folioEnt.DataPropertyName = "folioEnt"
        Me.folioEnt.HeaderText = "Folio"
        Me.folioEnt.Name = "folioEnt"
        Me.folioEnt.ReadOnly = true
        Me.folioEnt.Width = 50
        '
        'codigoProveedor
        '
        Me.codigoProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.codigoProveedor.DataPropertyName = "codigoProveedor"
        Me.codigoProveedor.HeaderText = "Cod Prov"
        Me.codigoProveedor.Name = "codigoProveedor"
        Me.codigoProveedor.ReadOnly = true
        Me.codigoProveedor.Visible = false
        '
        'rfceEnt
        '
        Me.rfceEnt.DataPropertyName = "rfceEnt"
        Me.rfceEnt.HeaderText = "RFC"
        Me.rfceEnt.Name = "rfceEnt"
        Me.rfceEnt.ReadOnly = true
        Me.rfceEnt.Width = 90
        '
        'nombreeEnt
        '
        Me.nombreeEnt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombreeEnt.DataPropertyName = "nombreeEnt"
        Me.nombreeEnt.HeaderText = "Nombre Proveedor"
        Me.nombreeEnt.Name = "nombreeEnt"
        Me.nombreeEnt.ReadOnly = true
        '
        'fechaeEnt
        '
        Me.fechaeEnt.DataPropertyName = "fechaEEnt"
        Me.fechaeEnt.HeaderText = "Fecha Em"
        Me.fechaeEnt.Name = "fechaeEnt"
        Me.fechaeEnt.ReadOnly = true
        Me.fechaeEnt.Width = 120
        '
        'fecheREnt
        '
        Me.fecheREnt.DataPropertyName = "fecheREnt"
        Me.fecheREnt.HeaderText = "Fecha Rec"
        Me.fecheREnt.Name = "fecheREnt"
        Me.fecheREnt.ReadOnly = true
        Me.fecheREnt.Visible = false
        Me.fecheREnt.Width = 120
        '
        'totalEnt
        '
        Me.totalEnt.DataPropertyName = "totalEnt"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle16.Format = "C2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.totalEnt.DefaultCellStyle = DataGridViewCellStyle16
        Me.totalEnt.HeaderText = "Total"
        Me.totalEnt.Name = "totalEnt"
        Me.totalEnt.ReadOnly = true
        Me.totalEnt.Width = 90
        '
        'clasificacionEnt
        '
        Me.clasificacionEnt.DataPropertyName = "clasificacionEnt"
        Me.clasificacionEnt.HeaderText = "Tipo"
        Me.clasificacionEnt.Name = "clasificacionEnt"
        Me.clasificacionEnt.ReadOnly = true
        Me.clasificacionEnt.Visible = false
        Me.clasificacionEnt.Width = 60
        '
        'MetodoDePagoEnt
        '
        Me.MetodoDePagoEnt.DataPropertyName = "MetodoDePagoEnt"
        Me.MetodoDePagoEnt.HeaderText = "Método"
        Me.MetodoDePagoEnt.Name = "MetodoDePagoEnt"
        Me.MetodoDePagoEnt.ReadOnly = true
        Me.MetodoDePagoEnt.Visible = false
        Me.MetodoDePagoEnt.Width = 120
        '
        'estatusEnt
        '
        Me.estatusEnt.DataPropertyName = "estatusEnt"
        Me.estatusEnt.HeaderText = "Est."
        Me.estatusEnt.Name = "estatusEnt"
        Me.estatusEnt.ReadOnly = true
        Me.estatusEnt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.estatusEnt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.estatusEnt.Visible = false
        Me.estatusEnt.Width = 30
        '
        'xmlEnt
        '
        Me.xmlEnt.DataPropertyName = "xmlEnt"
        DataGridViewCellStyle22.NullValue = "Sin timbre"
        Me.xmlEnt.DefaultCellStyle = DataGridViewCellStyle22
        Me.xmlEnt.HeaderText = "XML"
        Me.xmlEnt.Name = "xmlEnt"
        Me.xmlEnt.ReadOnly = true
        Me.xmlEnt.Visible = false
        '
        'uuidEnt
        '
        Me.uuidEnt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.uuidEnt.DataPropertyName = "uuidEnt"
        Me.uuidEnt.HeaderText = "UUID"
        Me.uuidEnt.Name = "uuidEnt"
        Me.uuidEnt.ReadOnly = true
        Me.uuidEnt.Width = 59
        '
        'pagoEnt
        '
        Me.pagoEnt.Checked = true
        Me.pagoEnt.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.pagoEnt.CheckValue = "N"
        Me.pagoEnt.DataPropertyName = "pagoEnt"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.pagoEnt.DefaultCellStyle = DataGridViewCellStyle18
        Me.pagoEnt.HeaderText = "Pago"
        Me.pagoEnt.Name = "pagoEnt"
        Me.pagoEnt.ReadOnly = true
        Me.pagoEnt.Width = 35
        '
        'archivopagoEnt
        '
        Me.archivopagoEnt.DataPropertyName = "archivopagoEnt"
        Me.archivopagoEnt.HeaderText = "archivopagoEnt"
        Me.archivopagoEnt.Name = "archivopagoEnt"
        Me.archivopagoEnt.ReadOnly = true
        Me.archivopagoEnt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.archivopagoEnt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.archivopagoEnt.Visible = false
        '
        'tabCFDI
        '
        Me.tabCFDI.Checked = true
        Me.tabCFDI.Name = "tabCFDI"
        Me.tabCFDI.Panel = Me.PanelCFDI
        Me.tabCFDI.Text = "FACTURAS"
        '
        'tabClientes
        '
        Me.tabClientes.Name = "tabClientes"
        Me.tabClientes.Panel = Me.PanelClientes
        Me.tabClientes.Text = "CLIENTES"
        '
        'tabEmpresas
        '
        Me.tabEmpresas.Name = "tabEmpresas"
        Me.tabEmpresas.Panel = Me.PanelEmpresas
        Me.tabEmpresas.Text = "EMPRESAS"
        '
        'tabProductos
        '
        Me.tabProductos.Name = "tabProductos"
        Me.tabProductos.Panel = Me.PanelProductos
        Me.tabProductos.Text = "PRODUCTOS"
        '
        'tabEntradas
        '
        Me.tabEntradas.Name = "tabEntradas"
        Me.tabEntradas.Panel = Me.MetroTabPanel1
        Me.tabEntradas.Text = "ENTRADAS"
        Me.tabEntradas.Visible = false
        '
        'tabProveedores
        '
        Me.tabProveedores.Name = "tabProveedores"
        Me.tabProveedores.Panel = Me.PanelProveedores
        Me.tabProveedores.Text = "PROVEEDORES"
        '
        'tabEmpleados
        '
        Me.tabEmpleados.Name = "tabEmpleados"
        Me.tabEmpleados.Panel = Me.MetroTabPanel2
        Me.tabEmpleados.Text = "EMPLEADOS"
        '
        'colorThemeButton
        '
        Me.colorThemeButton.AutoExpandOnClick = true
        Me.colorThemeButton.Image = Global.My.Resources.Resources.ColorScheme
        Me.colorThemeButton.Name = "colorThemeButton"
        Me.colorThemeButton.Tooltip = "Choose Metro Color Theme"
        '
        'btnProbarInternet
        '
        Me.btnProbarInternet.Image = Global.My.Resources.Resources.ok
        Me.btnProbarInternet.Name = "btnProbarInternet"
        Me.btnProbarInternet.ShowSubItems = false
        Me.btnProbarInternet.Tooltip = "Probar conexión a internet"
        Me.btnProbarInternet.Visible = false
        '
        'lblEspacio
        '
        Me.lblEspacio.Name = "lblEspacio"
        Me.lblEspacio.Text = "                                           "
        Me.lblEspacio.Visible = false
        '
        'lblRegresar
        '
        Me.lblRegresar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRegresar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblRegresar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.[Square]
        Me.lblRegresar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegresar.ForeColor = System.Drawing.Color.Black
        Me.lblRegresar.Location = New System.Drawing.Point(874, 250)
        Me.lblRegresar.Name = "lblRegresar"
        Me.lblRegresar.Size = New System.Drawing.Size(23, 83)
        Me.lblRegresar.TabIndex = 6
        Me.lblRegresar.Text = "REGRESAR"
        Me.lblRegresar.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblRegresar.TextOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.lblRegresar.VerticalTextTopUp = false
        '
        'MetroToolbar5
        '
        Me.MetroToolbar5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.MetroToolbar5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.[Square]
        Me.MetroToolbar5.ContainerControlProcessDialogKey = true
        Me.MetroToolbar5.ExtraItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1})
        Me.MetroToolbar5.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.MetroToolbar5.ForeColor = System.Drawing.Color.Black
        Me.MetroToolbar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem12, Me.ButtonItem13})
        Me.MetroToolbar5.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.MetroToolbar5.Location = New System.Drawing.Point(4, 25)
        Me.MetroToolbar5.Name = "MetroToolbar5"
        Me.MetroToolbar5.Size = New System.Drawing.Size(466, 0)
        Me.MetroToolbar5.TabIndex = 5
        Me.MetroToolbar5.Text = "Clients"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.Enabled = false
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "Eliminar Cliente"
        Me.ButtonItem1.Tooltip = "Deletes selected client"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "Add new client"
        Me.ButtonItem9.Tooltip = "Add new client"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "Client Report"
        Me.ButtonItem10.Tooltip = "Client Activity Report"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "Buscar cliente"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.Enabled = false
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "Editar Cliente"
        '
        'ElementStyle3
        '
        Me.ElementStyle3.CornerType = DevComponents.DotNetBar.eCornerType.[Square]
        Me.ElementStyle3.Name = "ElementStyle3"
        Me.ElementStyle3.TextColor = System.Drawing.Color.Black
        '
        'stmPrincipal
        '
        Me.stmPrincipal.ManagerStyle = DevComponents.DotNetBar.eStyle.Metro
        Me.stmPrincipal.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(198, Byte), Integer)))
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "Consultar XML"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'BubbleButton2
        '
        Me.BubbleButton2.Image = CType(resources.GetObject("BubbleButton2.Image"),System.Drawing.Image)
        Me.BubbleButton2.ImageLarge = CType(resources.GetObject("BubbleButton2.ImageLarge"),System.Drawing.Image)
        Me.BubbleButton2.Name = "BubbleButton2"
        '
        'BubbleButton3
        '
        Me.BubbleButton3.Image = CType(resources.GetObject("BubbleButton3.Image"),System.Drawing.Image)
        Me.BubbleButton3.ImageLarge = CType(resources.GetObject("BubbleButton3.ImageLarge"),System.Drawing.Image)
        Me.BubbleButton3.Name = "BubbleButton3"
        '
        'BubbleButton4
        '
        Me.BubbleButton4.Image = CType(resources.GetObject("BubbleButton4.Image"),System.Drawing.Image)
        Me.BubbleButton4.ImageLarge = CType(resources.GetObject("BubbleButton4.ImageLarge"),System.Drawing.Image)
        Me.BubbleButton4.Name = "BubbleButton4"
        '
        'BubbleButton5
        '
        Me.BubbleButton5.Image = CType(resources.GetObject("BubbleButton5.Image"),System.Drawing.Image)
        Me.BubbleButton5.ImageLarge = CType(resources.GetObject("BubbleButton5.ImageLarge"),System.Drawing.Image)
        Me.BubbleButton5.Name = "BubbleButton5"
        '
        'BubbleButton1
        '
        Me.BubbleButton1.Image = CType(resources.GetObject("BubbleButton1.Image"),System.Drawing.Image)
        Me.BubbleButton1.ImageLarge = CType(resources.GetObject("BubbleButton1.ImageLarge"),System.Drawing.Image)
        Me.BubbleButton1.Name = "BubbleButton1"
        '
        'BubbleButton6
        '
        Me.BubbleButton6.Image = Global.My.Resources.Resources.export_excel
        Me.BubbleButton6.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.BubbleButton6.Name = "BubbleButton6"
        Me.BubbleButton6.TooltipText = "Exportar clientes a Excel"
        '
        'BubbleButton7
        '
        Me.BubbleButton7.Image = Global.My.Resources.Resources.export_excel
        Me.BubbleButton7.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.BubbleButton7.Name = "BubbleButton7"
        Me.BubbleButton7.TooltipText = "Exportar clientes a Excel"
        '
        'BubbleButton11
        '
        Me.BubbleButton11.Image = Global.My.Resources.Resources.export_excel
        Me.BubbleButton11.ImageLarge = Global.My.Resources.Resources.export_excel
        Me.BubbleButton11.Name = "BubbleButton11"
        Me.BubbleButton11.TooltipText = "Exportar clientes a Excel"
        '
        'BubbleButton10
        '
        Me.BubbleButton10.Image = Global.My.Resources.Resources.pencil
        Me.BubbleButton10.ImageLarge = Global.My.Resources.Resources.pencil
        Me.BubbleButton10.Name = "BubbleButton10"
        Me.BubbleButton10.TooltipText = "Editar empresa"
        '
        'MetroTabItem1
        '
        Me.MetroTabItem1.Checked = true
        Me.MetroTabItem1.Name = "MetroTabItem1"
        Me.MetroTabItem1.Panel = Me.PanelCFDI
        Me.MetroTabItem1.Text = "FACTURAS"
        '
        'resaltador
        '
        Me.resaltador.ContainerControl = Me
        Me.resaltador.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'lblFolios1
        '
        Me.lblFolios1.AutoSize = true
        Me.lblFolios1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblFolios1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.[Square]
        Me.lblFolios1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFolios1.ForeColor = System.Drawing.Color.Black
        Me.lblFolios1.Location = New System.Drawing.Point(498, 581)
        Me.lblFolios1.Name = "lblFolios1"
        Me.lblFolios1.Size = New System.Drawing.Size(33, 15)
        Me.lblFolios1.TabIndex = 6
        Me.lblFolios1.Text = "Folios"
        Me.lblFolios1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblFoliosResumen1
        '
        Me.lblFoliosResumen1.AutoSize = true
        Me.lblFoliosResumen1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblFoliosResumen1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.[Square]
        Me.lblFoliosResumen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFoliosResumen1.ForeColor = System.Drawing.Color.Black
        Me.lblFoliosResumen1.Location = New System.Drawing.Point(741, 581)
        Me.lblFoliosResumen1.Name = "lblFoliosResumen1"
        Me.lblFoliosResumen1.Size = New System.Drawing.Size(24, 15)
        Me.lblFoliosResumen1.TabIndex = 7
        Me.lblFoliosResumen1.Text = "algo"
        Me.lblFoliosResumen1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'frmPrincipal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.lblRegresar)
        Me.Controls.Add(Me.lblFolios1)
        Me.Controls.Add(Me.lblFoliosResumen1)
        Me.Controls.Add(Me.metroShell1)
        Me.Controls.Add(Me.metroStatusBar1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SystemMenuClose = "Cerrar"
        Me.SystemMenuMaximize = "Maximizar"
        Me.SystemMenuMinimize = "Minimizar"
        Me.SystemMenuMove = "Mover"
        Me.SystemMenuRestore = "Restaurar"
        Me.SystemMenuSize = "Redimensionar"
        Me.Text = "devenv - Facturación"
        Me.metroStatusBar1.ResumeLayout(false)
        Me.metroShell1.ResumeLayout(false)
        Me.metroShell1.PerformLayout
        Me.PanelEmpresas.ResumeLayout(false)
        CType(Me.BubbleBarEmpresas,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgvEmpresa,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelCFDI.ResumeLayout(false)
        CType(Me.BubbleBarFacturas,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgvComprobantes,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx1.ResumeLayout(false)
        Me.PanelEx1.PerformLayout
        CType(Me.dtpFechaFin,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dtpFechaInicio,System.ComponentModel.ISupportInitialize).EndInit
        Me.MetroTabPanel2.ResumeLayout(false)
        CType(Me.BubbleBarEmpleados,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx5.ResumeLayout(false)
        CType(Me.dgvEmpleados,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelProductos.ResumeLayout(false)
        CType(Me.BubbleBarProductos,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx4.ResumeLayout(false)
        CType(Me.txtPrecioMaximo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPrecioMinimo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgvProductos,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelClientes.ResumeLayout(false)
        CType(Me.BubbleBarClientes,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx3.ResumeLayout(false)
        CType(Me.dgvClientes,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelProveedores.ResumeLayout(false)
        CType(Me.BubbleBar1,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx6.ResumeLayout(false)
        CType(Me.dgvProveedor,System.ComponentModel.ISupportInitialize).EndInit
        Me.MetroTabPanel1.ResumeLayout(false)
        CType(Me.BubbleBar2,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelEx2.ResumeLayout(false)
        CType(Me.dtpFechaFinEnt,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dtpFechaInicioEnt,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgvComprobantesEnt,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
End Namespace
