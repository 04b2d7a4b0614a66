Namespace MetroBill
Partial Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.gbxGeneral = New System.Windows.Forms.GroupBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSucursal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxSucursales = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblHora = New DevComponents.DotNetBar.LabelX()
        Me.dtpHora = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFCCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtCorreoCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoObra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreObra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalObra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnObra = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtUnidad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtInformacion = New System.Windows.Forms.RichTextBox()
        Me.stcConstructores = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stiDeducciones = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stiOtrosGastos = New DevComponents.DotNetBar.SuperTabItem()
        Me.dgvDeducciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.ColQuitar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalDeducciones = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dgvOtrosGastos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColGastos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteGastos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chbAfectaTotal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalOtrosGastos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewButtonXColumn1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.gbxCalculo = New System.Windows.Forms.GroupBox()
        Me.lblmporteEstimacion = New DevComponents.DotNetBar.LabelX()
        Me.txtEstimacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbEstimacion = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.lbEstimacionConIVA = New DevComponents.DotNetBar.LabelX()
        Me.lblExtimacionConIVA = New DevComponents.DotNetBar.LabelX()
        Me.chbAnticipoSinIVA = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtAmortizacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbOtrosGastos = New DevComponents.DotNetBar.LabelX()
        Me.lblOtrosGastos = New DevComponents.DotNetBar.LabelX()
        Me.lbSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.txtSubtotal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbIVA = New DevComponents.DotNetBar.LabelX()
        Me.txtImporteIVA = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbTotal = New DevComponents.DotNetBar.LabelX()
        Me.txtTotal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbMenosDeducciones = New DevComponents.DotNetBar.LabelX()
        Me.lblDeducciones = New DevComponents.DotNetBar.LabelX()
        Me.lbSaldoAPagar = New DevComponents.DotNetBar.LabelX()
        Me.lblSaldoAPagar = New DevComponents.DotNetBar.LabelX()
        Me.chbIncluirDedSubtotal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbSubtotalPDF = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbImprimir = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbEnviarCorreoElectronico = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnPago = New DevComponents.DotNetBar.ButtonX()
        Me.btnVistaPreeliminar = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.pbFactura = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.panelEx1.SuspendLayout()
        Me.gbxGeneral.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbxCalculo.SuspendLayout()
        CType(Me.stcConstructores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stcConstructores.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOtrosGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.Controls.Add(Me.gbxGeneral)
        Me.panelEx1.Controls.Add(Me.GroupBox1)
        Me.panelEx1.Controls.Add(Me.GroupBox5)
        Me.panelEx1.Controls.Add(Me.GroupBox2)
        Me.panelEx1.Controls.Add(Me.stcConstructores)
        Me.panelEx1.Controls.Add(Me.gbxCalculo)
        Me.panelEx1.Controls.Add(Me.chbImprimir)
        Me.panelEx1.Controls.Add(Me.cbxImpresora)
        Me.panelEx1.Controls.Add(Me.chbEnviarCorreoElectronico)
        Me.panelEx1.Controls.Add(Me.btnPago)
        Me.panelEx1.Controls.Add(Me.btnVistaPreeliminar)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.pbFactura)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(850, 550)
        Me.panelEx1.TabIndex = 0
        '
        'gbxGeneral
        '
        Me.gbxGeneral.Controls.Add(Me.LabelX3)
        Me.gbxGeneral.Controls.Add(Me.cbxEmpresa)
        Me.gbxGeneral.Controls.Add(Me.chbSucursal)
        Me.gbxGeneral.Controls.Add(Me.cbxSucursales)
        Me.gbxGeneral.Controls.Add(Me.cbxSerie)
        Me.gbxGeneral.Controls.Add(Me.LabelX7)
        Me.gbxGeneral.Controls.Add(Me.LabelX9)
        Me.gbxGeneral.Controls.Add(Me.txtFolio)
        Me.gbxGeneral.Controls.Add(Me.LabelX8)
        Me.gbxGeneral.Controls.Add(Me.dtpFecha)
        Me.gbxGeneral.Controls.Add(Me.lblHora)
        Me.gbxGeneral.Controls.Add(Me.dtpHora)
        Me.gbxGeneral.Location = New System.Drawing.Point(8, 4)
        Me.gbxGeneral.Name = "gbxGeneral"
        Me.gbxGeneral.Size = New System.Drawing.Size(834, 70)
        Me.gbxGeneral.TabIndex = 40
        Me.gbxGeneral.TabStop = False
        Me.gbxGeneral.Text = "Datos generales"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.txtRFCCliente)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.txtNombreCliente)
        Me.GroupBox1.Controls.Add(Me.LabelX11)
        Me.GroupBox1.Controls.Add(Me.txtCorreoCliente)
        Me.GroupBox1.Controls.Add(Me.btnCliente)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(834, 46)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cliente"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LabelX26)
        Me.GroupBox5.Controls.Add(Me.txtNoObra)
        Me.GroupBox5.Controls.Add(Me.LabelX27)
        Me.GroupBox5.Controls.Add(Me.txtNombreObra)
        Me.GroupBox5.Controls.Add(Me.LabelX1)
        Me.GroupBox5.Controls.Add(Me.txtTotalObra)
        Me.GroupBox5.Controls.Add(Me.btnObra)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(834, 46)
        Me.GroupBox5.TabIndex = 42
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Obra"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelX2)
        Me.GroupBox2.Controls.Add(Me.txtDescripcion)
        Me.GroupBox2.Controls.Add(Me.LabelX10)
        Me.GroupBox2.Controls.Add(Me.txtUnidad)
        Me.GroupBox2.Controls.Add(Me.txtInformacion)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(834, 84)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Concepto"
        '
        'gbxCalculo
        '
        Me.gbxCalculo.Controls.Add(Me.lblmporteEstimacion)
        Me.gbxCalculo.Controls.Add(Me.txtEstimacion)
        Me.gbxCalculo.Controls.Add(Me.chbEstimacion)
        Me.gbxCalculo.Controls.Add(Me.lbEstimacionConIVA)
        Me.gbxCalculo.Controls.Add(Me.lblExtimacionConIVA)
        Me.gbxCalculo.Controls.Add(Me.chbAnticipoSinIVA)
        Me.gbxCalculo.Controls.Add(Me.txtAmortizacion)
        Me.gbxCalculo.Controls.Add(Me.lbOtrosGastos)
        Me.gbxCalculo.Controls.Add(Me.lblOtrosGastos)
        Me.gbxCalculo.Controls.Add(Me.lbSubtotal)
        Me.gbxCalculo.Controls.Add(Me.txtSubtotal)
        Me.gbxCalculo.Controls.Add(Me.lbIVA)
        Me.gbxCalculo.Controls.Add(Me.txtImporteIVA)
        Me.gbxCalculo.Controls.Add(Me.lbTotal)
        Me.gbxCalculo.Controls.Add(Me.txtTotal)
        Me.gbxCalculo.Controls.Add(Me.lbMenosDeducciones)
        Me.gbxCalculo.Controls.Add(Me.lblDeducciones)
        Me.gbxCalculo.Controls.Add(Me.lbSaldoAPagar)
        Me.gbxCalculo.Controls.Add(Me.lblSaldoAPagar)
        Me.gbxCalculo.Controls.Add(Me.chbIncluirDedSubtotal)
        Me.gbxCalculo.Controls.Add(Me.chbSubtotalPDF)
        Me.gbxCalculo.Location = New System.Drawing.Point(444, 258)
        Me.gbxCalculo.Name = "gbxCalculo"
        Me.gbxCalculo.Size = New System.Drawing.Size(398, 232)
        Me.gbxCalculo.TabIndex = 44
        Me.gbxCalculo.TabStop = False
        Me.gbxCalculo.Text = "CÁLCULOS DE LA ESTIMACIÓN"
        '
        'stcConstructores
        '
        Me.stcConstructores.Controls.Add(Me.SuperTabControlPanel1)
        Me.stcConstructores.Controls.Add(Me.SuperTabControlPanel2)
        Me.stcConstructores.Location = New System.Drawing.Point(8, 258)
        Me.stcConstructores.Name = "stcConstructores"
        Me.stcConstructores.Size = New System.Drawing.Size(430, 232)
        Me.stcConstructores.SelectedTabIndex = 0
        Me.stcConstructores.TabIndex = 45
        Me.stcConstructores.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stiDeducciones, Me.stiOtrosGastos})
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvDeducciones)
        Me.SuperTabControlPanel1.Controls.Add(Me.LabelX24)
        Me.SuperTabControlPanel1.Controls.Add(Me.txtTotalDeducciones)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(430, 206)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.stiDeducciones
        '
        'stiDeducciones
        '
        Me.stiDeducciones.AttachedControl = Me.SuperTabControlPanel1
        Me.stiDeducciones.GlobalItem = False
        Me.stiDeducciones.Name = "stiDeducciones"
        Me.stiDeducciones.Text = "Deducciones"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvOtrosGastos)
        Me.SuperTabControlPanel2.Controls.Add(Me.chbAfectaTotal)
        Me.SuperTabControlPanel2.Controls.Add(Me.LabelX12)
        Me.SuperTabControlPanel2.Controls.Add(Me.txtTotalOtrosGastos)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(430, 206)
        Me.SuperTabControlPanel2.TabIndex = 1
        Me.SuperTabControlPanel2.TabItem = Me.stiOtrosGastos
        '
        'stiOtrosGastos
        '
        Me.stiOtrosGastos.AttachedControl = Me.SuperTabControlPanel2
        Me.stiOtrosGastos.GlobalItem = False
        Me.stiOtrosGastos.Name = "stiOtrosGastos"
        Me.stiOtrosGastos.Text = "Otros gastos"
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(6, 18)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(58, 20)
        Me.LabelX3.Text = "Empresa:"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.Location = New System.Drawing.Point(66, 18)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(200, 22)
        Me.cbxEmpresa.TabIndex = 0
        '
        'chbSucursal
        '
        Me.chbSucursal.Location = New System.Drawing.Point(274, 18)
        Me.chbSucursal.Name = "chbSucursal"
        Me.chbSucursal.Size = New System.Drawing.Size(75, 20)
        Me.chbSucursal.TabIndex = 1
        Me.chbSucursal.Text = "Sucursal:"
        '
        'cbxSucursales
        '
        Me.cbxSucursales.DisplayMember = "Text"
        Me.cbxSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSucursales.Location = New System.Drawing.Point(351, 18)
        Me.cbxSucursales.Name = "cbxSucursales"
        Me.cbxSucursales.Size = New System.Drawing.Size(170, 22)
        Me.cbxSucursales.TabIndex = 2
        '
        'cbxSerie
        '
        Me.cbxSerie.DisplayMember = "Text"
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.Location = New System.Drawing.Point(573, 18)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(90, 22)
        Me.cbxSerie.TabIndex = 3
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(529, 18)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(42, 20)
        Me.LabelX7.Text = "Serie:"
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(670, 18)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(40, 20)
        Me.LabelX9.Text = "Folio:"
        '
        'txtFolio
        '
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.ReadOnly = True
        Me.txtFolio.Location = New System.Drawing.Point(712, 18)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(115, 20)
        Me.txtFolio.TabIndex = 4
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(6, 44)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(58, 20)
        Me.LabelX8.Text = "Fecha:"
        '
        'dtpFecha
        '
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.dtpFecha.Location = New System.Drawing.Point(66, 44)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(120, 22)
        Me.dtpFecha.TabIndex = 5
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(192, 44)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(40, 20)
        Me.lblHora.Text = "Hora:"
        '
        'dtpHora
        '
        Me.dtpHora.ButtonDropDown.Visible = False
        Me.dtpHora.Format = DevComponents.Editors.eDateTimePickerFormat.ShortTime
        Me.dtpHora.Location = New System.Drawing.Point(235, 44)
        Me.dtpHora.Name = "dtpHora"
        Me.dtpHora.Size = New System.Drawing.Size(100, 22)
        Me.dtpHora.TabIndex = 6
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(6, 17)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(35, 20)
        Me.LabelX4.Text = "RFC:"
        '
        'txtRFCCliente
        '
        Me.txtRFCCliente.Border.Class = "TextBoxBorder"
        Me.txtRFCCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCCliente.Location = New System.Drawing.Point(43, 17)
        Me.txtRFCCliente.Name = "txtRFCCliente"
        Me.txtRFCCliente.Size = New System.Drawing.Size(110, 20)
        Me.txtRFCCliente.TabIndex = 7
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(160, 17)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(55, 20)
        Me.LabelX6.Text = "Nombre:"
        '
        'txtNombreCliente
        '
        Me.txtNombreCliente.Border.Class = "TextBoxBorder"
        Me.txtNombreCliente.Location = New System.Drawing.Point(217, 17)
        Me.txtNombreCliente.Name = "txtNombreCliente"
        Me.txtNombreCliente.Size = New System.Drawing.Size(330, 20)
        Me.txtNombreCliente.TabIndex = 8
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(553, 17)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(50, 20)
        Me.LabelX11.Text = "Correo:"
        '
        'txtCorreoCliente
        '
        Me.txtCorreoCliente.Border.Class = "TextBoxBorder"
        Me.txtCorreoCliente.Location = New System.Drawing.Point(605, 17)
        Me.txtCorreoCliente.Name = "txtCorreoCliente"
        Me.txtCorreoCliente.Size = New System.Drawing.Size(142, 20)
        Me.txtCorreoCliente.TabIndex = 9
        '
        'btnCliente
        '
        Me.btnCliente.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCliente.Location = New System.Drawing.Point(752, 16)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(75, 23)
        Me.btnCliente.TabIndex = 10
        Me.btnCliente.Text = "Cliente"
        '
        'LabelX26
        '
        Me.LabelX26.Location = New System.Drawing.Point(6, 17)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(60, 20)
        Me.LabelX26.Text = "No. obra:"
        '
        'txtNoObra
        '
        Me.txtNoObra.Border.Class = "TextBoxBorder"
        Me.txtNoObra.ReadOnly = True
        Me.txtNoObra.Location = New System.Drawing.Point(68, 17)
        Me.txtNoObra.Name = "txtNoObra"
        Me.txtNoObra.Size = New System.Drawing.Size(100, 20)
        Me.txtNoObra.TabIndex = 11
        '
        'LabelX27
        '
        Me.LabelX27.Location = New System.Drawing.Point(175, 17)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(55, 20)
        Me.LabelX27.Text = "Nombre:"
        '
        'txtNombreObra
        '
        Me.txtNombreObra.Border.Class = "TextBoxBorder"
        Me.txtNombreObra.ReadOnly = True
        Me.txtNombreObra.Location = New System.Drawing.Point(232, 17)
        Me.txtNombreObra.Name = "txtNombreObra"
        Me.txtNombreObra.Size = New System.Drawing.Size(330, 20)
        Me.txtNombreObra.TabIndex = 12
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(568, 17)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(55, 20)
        Me.LabelX1.Text = "Importe:"
        '
        'txtTotalObra
        '
        Me.txtTotalObra.Border.Class = "TextBoxBorder"
        Me.txtTotalObra.ReadOnly = True
        Me.txtTotalObra.Location = New System.Drawing.Point(625, 17)
        Me.txtTotalObra.Name = "txtTotalObra"
        Me.txtTotalObra.Size = New System.Drawing.Size(122, 20)
        Me.txtTotalObra.TabIndex = 13
        '
        'btnObra
        '
        Me.btnObra.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnObra.Location = New System.Drawing.Point(752, 16)
        Me.btnObra.Name = "btnObra"
        Me.btnObra.Size = New System.Drawing.Size(75, 23)
        Me.btnObra.TabIndex = 14
        Me.btnObra.Text = "Obra"
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(6, 17)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.Text = "Descripción:"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Border.Class = "TextBoxBorder"
        Me.txtDescripcion.Location = New System.Drawing.Point(88, 17)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(560, 20)
        Me.txtDescripcion.TabIndex = 15
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(655, 17)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(50, 20)
        Me.LabelX10.Text = "Unidad:"
        '
        'txtUnidad
        '
        Me.txtUnidad.Border.Class = "TextBoxBorder"
        Me.txtUnidad.Location = New System.Drawing.Point(707, 17)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.Size = New System.Drawing.Size(120, 20)
        Me.txtUnidad.TabIndex = 16
        '
        'txtInformacion
        '
        Me.txtInformacion.Location = New System.Drawing.Point(88, 41)
        Me.txtInformacion.Name = "txtInformacion"
        Me.txtInformacion.Size = New System.Drawing.Size(739, 38)
        Me.txtInformacion.TabIndex = 17
        '
        'dgvDeducciones
        '
        Me.dgvDeducciones.AllowUserToDeleteRows = False
        Me.dgvDeducciones.AllowUserToResizeRows = False
        Me.dgvDeducciones.BackgroundColor = System.Drawing.Color.White
        Me.dgvDeducciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDeducciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColQuitar, Me.ColID, Me.ColImpuesto, Me.ColTasa, Me.ColImporte, Me.ColTipoImpuesto})
        Me.dgvDeducciones.Location = New System.Drawing.Point(3, 3)
        Me.dgvDeducciones.Name = "dgvDeducciones"
        Me.dgvDeducciones.Size = New System.Drawing.Size(424, 170)
        Me.dgvDeducciones.RowHeadersVisible = False
        Me.dgvDeducciones.TabIndex = 18
        '
        'ColQuitar
        '
        Me.ColQuitar.HeaderText = ""
        Me.ColQuitar.Name = "ColQuitar"
        Me.ColQuitar.ReadOnly = True
        Me.ColQuitar.Width = 30
        '
        'ColID
        '
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Visible = False
        '
        'ColImpuesto
        '
        Me.ColImpuesto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColImpuesto.HeaderText = "Deducción"
        Me.ColImpuesto.Name = "ColImpuesto"
        '
        'ColTasa
        '
        Me.ColTasa.HeaderText = "Tasa %"
        ' Spelled as ConstructoresControl.Captura looks it up with Columns(), which is case-sensitive under Mono
        Me.ColTasa.Name = "Coltasa"
        Me.ColTasa.Width = 70
        '
        'ColImporte
        '
        Me.ColImporte.HeaderText = "Importe"
        ' Spelled as ConstructoresControl.Captura looks it up with Columns(), which is case-sensitive under Mono
        Me.ColImporte.Name = "Colimporte"
        Me.ColImporte.ReadOnly = True
        Me.ColImporte.Width = 100
        '
        'ColTipoImpuesto
        '
        Me.ColTipoImpuesto.HeaderText = "Tipo"
        Me.ColTipoImpuesto.Name = "ColTipoImpuesto"
        Me.ColTipoImpuesto.Visible = False
        '
        'LabelX24
        '
        Me.LabelX24.Location = New System.Drawing.Point(200, 178)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(110, 20)
        Me.LabelX24.Text = "Total deducciones:"
        '
        'txtTotalDeducciones
        '
        Me.txtTotalDeducciones.Border.Class = "TextBoxBorder"
        Me.txtTotalDeducciones.ReadOnly = True
        Me.txtTotalDeducciones.Location = New System.Drawing.Point(312, 178)
        Me.txtTotalDeducciones.Name = "txtTotalDeducciones"
        Me.txtTotalDeducciones.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalDeducciones.TabIndex = 19
        '
        'dgvOtrosGastos
        '
        Me.dgvOtrosGastos.AllowUserToDeleteRows = False
        Me.dgvOtrosGastos.AllowUserToResizeRows = False
        Me.dgvOtrosGastos.BackgroundColor = System.Drawing.Color.White
        Me.dgvOtrosGastos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOtrosGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar, Me.ColGastos, Me.ColImporteGastos})
        Me.dgvOtrosGastos.Location = New System.Drawing.Point(3, 3)
        Me.dgvOtrosGastos.Name = "dgvOtrosGastos"
        Me.dgvOtrosGastos.Size = New System.Drawing.Size(424, 170)
        Me.dgvOtrosGastos.RowHeadersVisible = False
        Me.dgvOtrosGastos.TabIndex = 20
        '
        'Eliminar
        '
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Text = "Quitar"
        Me.Eliminar.Width = 60
        '
        'ColGastos
        '
        Me.ColGastos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColGastos.HeaderText = "Concepto"
        Me.ColGastos.Name = "ColGastos"
        '
        'ColImporteGastos
        '
        Me.ColImporteGastos.HeaderText = "Importe"
        Me.ColImporteGastos.Name = "ColImporteGastos"
        Me.ColImporteGastos.Width = 100
        '
        'chbAfectaTotal
        '
        Me.chbAfectaTotal.Location = New System.Drawing.Point(3, 178)
        Me.chbAfectaTotal.Name = "chbAfectaTotal"
        Me.chbAfectaTotal.Size = New System.Drawing.Size(190, 20)
        Me.chbAfectaTotal.TabIndex = 21
        Me.chbAfectaTotal.Text = "Descontar de la estimación"
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(200, 178)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(110, 20)
        Me.LabelX12.Text = "Total otros gastos:"
        '
        'txtTotalOtrosGastos
        '
        Me.txtTotalOtrosGastos.Border.Class = "TextBoxBorder"
        Me.txtTotalOtrosGastos.ReadOnly = True
        Me.txtTotalOtrosGastos.Location = New System.Drawing.Point(312, 178)
        Me.txtTotalOtrosGastos.Name = "txtTotalOtrosGastos"
        Me.txtTotalOtrosGastos.Size = New System.Drawing.Size(112, 20)
        Me.txtTotalOtrosGastos.TabIndex = 22
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        '
        'DataGridViewButtonXColumn1
        '
        Me.DataGridViewButtonXColumn1.Name = "DataGridViewButtonXColumn1"
        '
        'lblmporteEstimacion
        '
        Me.lblmporteEstimacion.Location = New System.Drawing.Point(6, 16)
        Me.lblmporteEstimacion.Name = "lblmporteEstimacion"
        Me.lblmporteEstimacion.Size = New System.Drawing.Size(205, 20)
        Me.lblmporteEstimacion.Text = "Importe de estimación"
        '
        'txtEstimacion
        '
        Me.txtEstimacion.Border.Class = "TextBoxBorder"
        Me.txtEstimacion.Location = New System.Drawing.Point(214, 16)
        Me.txtEstimacion.Name = "txtEstimacion"
        Me.txtEstimacion.Size = New System.Drawing.Size(110, 20)
        Me.txtEstimacion.TabIndex = 23
        '
        'chbEstimacion
        '
        Me.chbEstimacion.Location = New System.Drawing.Point(328, 16)
        Me.chbEstimacion.Name = "chbEstimacion"
        Me.chbEstimacion.Size = New System.Drawing.Size(66, 20)
        Me.chbEstimacion.TabIndex = 24
        Me.chbEstimacion.Text = "Sin IVA"
        '
        'lbEstimacionConIVA
        '
        Me.lbEstimacionConIVA.Location = New System.Drawing.Point(6, 37)
        Me.lbEstimacionConIVA.Name = "lbEstimacionConIVA"
        Me.lbEstimacionConIVA.Size = New System.Drawing.Size(205, 20)
        Me.lbEstimacionConIVA.Text = "Estimación con IVA"
        '
        'lblExtimacionConIVA
        '
        Me.lblExtimacionConIVA.Location = New System.Drawing.Point(214, 37)
        Me.lblExtimacionConIVA.Name = "lblExtimacionConIVA"
        Me.lblExtimacionConIVA.Size = New System.Drawing.Size(110, 20)
        Me.lblExtimacionConIVA.Text = "0.00"
        '
        'chbAnticipoSinIVA
        '
        Me.chbAnticipoSinIVA.Location = New System.Drawing.Point(6, 58)
        Me.chbAnticipoSinIVA.Name = "chbAnticipoSinIVA"
        Me.chbAnticipoSinIVA.Size = New System.Drawing.Size(205, 20)
        Me.chbAnticipoSinIVA.TabIndex = 25
        Me.chbAnticipoSinIVA.Text = "Amortización del anticipo (Con IVA)"
        '
        'txtAmortizacion
        '
        Me.txtAmortizacion.Border.Class = "TextBoxBorder"
        Me.txtAmortizacion.Location = New System.Drawing.Point(214, 58)
        Me.txtAmortizacion.Name = "txtAmortizacion"
        Me.txtAmortizacion.Size = New System.Drawing.Size(110, 20)
        Me.txtAmortizacion.TabIndex = 26
        '
        'lbOtrosGastos
        '
        Me.lbOtrosGastos.Location = New System.Drawing.Point(6, 79)
        Me.lbOtrosGastos.Name = "lbOtrosGastos"
        Me.lbOtrosGastos.Size = New System.Drawing.Size(205, 20)
        Me.lbOtrosGastos.Text = "Otros gastos"
        '
        'lblOtrosGastos
        '
        Me.lblOtrosGastos.Location = New System.Drawing.Point(214, 79)
        Me.lblOtrosGastos.Name = "lblOtrosGastos"
        Me.lblOtrosGastos.Size = New System.Drawing.Size(110, 20)
        Me.lblOtrosGastos.Text = "0.00"
        '
        'lbSubtotal
        '
        Me.lbSubtotal.Location = New System.Drawing.Point(6, 100)
        Me.lbSubtotal.Name = "lbSubtotal"
        Me.lbSubtotal.Size = New System.Drawing.Size(205, 20)
        Me.lbSubtotal.Text = "Subtotal"
        '
        'txtSubtotal
        '
        Me.txtSubtotal.Border.Class = "TextBoxBorder"
        Me.txtSubtotal.Location = New System.Drawing.Point(214, 100)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(110, 20)
        Me.txtSubtotal.TabIndex = 27
        '
        'lbIVA
        '
        Me.lbIVA.Location = New System.Drawing.Point(6, 121)
        Me.lbIVA.Name = "lbIVA"
        Me.lbIVA.Size = New System.Drawing.Size(205, 20)
        Me.lbIVA.Text = "IVA"
        '
        'txtImporteIVA
        '
        Me.txtImporteIVA.Border.Class = "TextBoxBorder"
        Me.txtImporteIVA.Location = New System.Drawing.Point(214, 121)
        Me.txtImporteIVA.Name = "txtImporteIVA"
        Me.txtImporteIVA.Size = New System.Drawing.Size(110, 20)
        Me.txtImporteIVA.TabIndex = 28
        '
        'lbTotal
        '
        Me.lbTotal.Location = New System.Drawing.Point(6, 142)
        Me.lbTotal.Name = "lbTotal"
        Me.lbTotal.Size = New System.Drawing.Size(205, 20)
        Me.lbTotal.Text = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.Border.Class = "TextBoxBorder"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Location = New System.Drawing.Point(214, 142)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(110, 20)
        Me.txtTotal.TabIndex = 29
        '
        'lbMenosDeducciones
        '
        Me.lbMenosDeducciones.Location = New System.Drawing.Point(6, 163)
        Me.lbMenosDeducciones.Name = "lbMenosDeducciones"
        Me.lbMenosDeducciones.Size = New System.Drawing.Size(205, 20)
        Me.lbMenosDeducciones.Text = "Menos deducciones"
        '
        'lblDeducciones
        '
        Me.lblDeducciones.Location = New System.Drawing.Point(214, 163)
        Me.lblDeducciones.Name = "lblDeducciones"
        Me.lblDeducciones.Size = New System.Drawing.Size(110, 20)
        Me.lblDeducciones.Text = "0.00"
        '
        'lbSaldoAPagar
        '
        Me.lbSaldoAPagar.Location = New System.Drawing.Point(6, 184)
        Me.lbSaldoAPagar.Name = "lbSaldoAPagar"
        Me.lbSaldoAPagar.Size = New System.Drawing.Size(205, 20)
        Me.lbSaldoAPagar.Text = "Saldo a pagar"
        '
        'lblSaldoAPagar
        '
        Me.lblSaldoAPagar.Location = New System.Drawing.Point(214, 184)
        Me.lblSaldoAPagar.Name = "lblSaldoAPagar"
        Me.lblSaldoAPagar.Size = New System.Drawing.Size(110, 20)
        Me.lblSaldoAPagar.Text = "0.00"
        '
        'chbIncluirDedSubtotal
        '
        Me.chbIncluirDedSubtotal.Location = New System.Drawing.Point(6, 205)
        Me.chbIncluirDedSubtotal.Name = "chbIncluirDedSubtotal"
        Me.chbIncluirDedSubtotal.Size = New System.Drawing.Size(205, 20)
        Me.chbIncluirDedSubtotal.TabIndex = 30
        Me.chbIncluirDedSubtotal.Text = "Deducciones en el subtotal"
        '
        'chbSubtotalPDF
        '
        Me.chbSubtotalPDF.Location = New System.Drawing.Point(214, 205)
        Me.chbSubtotalPDF.Name = "chbSubtotalPDF"
        Me.chbSubtotalPDF.Size = New System.Drawing.Size(170, 20)
        Me.chbSubtotalPDF.TabIndex = 31
        Me.chbSubtotalPDF.Text = "Subtotal en PDF"
        '
        'chbImprimir
        '
        Me.chbImprimir.Location = New System.Drawing.Point(8, 495)
        Me.chbImprimir.Name = "chbImprimir"
        Me.chbImprimir.Size = New System.Drawing.Size(80, 20)
        Me.chbImprimir.TabIndex = 32
        Me.chbImprimir.Text = "¿Imprimir?"
        '
        'cbxImpresora
        '
        Me.cbxImpresora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxImpresora.Enabled = False
        Me.cbxImpresora.Location = New System.Drawing.Point(90, 495)
        Me.cbxImpresora.Name = "cbxImpresora"
        Me.cbxImpresora.Size = New System.Drawing.Size(170, 22)
        Me.cbxImpresora.TabIndex = 33
        '
        'chbEnviarCorreoElectronico
        '
        Me.chbEnviarCorreoElectronico.Location = New System.Drawing.Point(266, 495)
        Me.chbEnviarCorreoElectronico.Name = "chbEnviarCorreoElectronico"
        Me.chbEnviarCorreoElectronico.Size = New System.Drawing.Size(140, 20)
        Me.chbEnviarCorreoElectronico.TabIndex = 34
        Me.chbEnviarCorreoElectronico.Text = "¿Enviar por correo?"
        '
        'btnPago
        '
        Me.btnPago.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPago.Location = New System.Drawing.Point(490, 495)
        Me.btnPago.Name = "btnPago"
        Me.btnPago.Size = New System.Drawing.Size(86, 23)
        Me.btnPago.TabIndex = 35
        Me.btnPago.Text = "Def. pago"
        '
        'btnVistaPreeliminar
        '
        Me.btnVistaPreeliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnVistaPreeliminar.Location = New System.Drawing.Point(580, 495)
        Me.btnVistaPreeliminar.Name = "btnVistaPreeliminar"
        Me.btnVistaPreeliminar.Size = New System.Drawing.Size(86, 23)
        Me.btnVistaPreeliminar.TabIndex = 36
        Me.btnVistaPreeliminar.Text = "Vista prev."
        '
        'saveButton
        '
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(670, 495)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(80, 23)
        Me.saveButton.TabIndex = 37
        Me.saveButton.Text = "&Generar"
        '
        'cancelButton
        '
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(754, 495)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(86, 23)
        Me.cancelButton.TabIndex = 38
        Me.cancelButton.Text = "&Cancelar"
        '
        'pbFactura
        '
        Me.pbFactura.Location = New System.Drawing.Point(8, 524)
        Me.pbFactura.Name = "pbFactura"
        Me.pbFactura.Size = New System.Drawing.Size(834, 18)
        Me.pbFactura.TabIndex = 39
        '
        'ConstructoresControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelEx1)
        Me.Name = "ConstructoresControl"
        Me.Size = New System.Drawing.Size(850, 550)
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOtrosGastos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.stcConstructores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stcConstructores.ResumeLayout(False)
        Me.gbxGeneral.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbxCalculo.ResumeLayout(False)
        Me.panelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
